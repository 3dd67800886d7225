' The heater, natural ventilation and quick network panels through their own controls.
Public Class NetworkTests
    ' ρ = 353/253 = 1.3953, G = 500·ρ = 697.6 кг/ч, Q = 0.278·697.6·1.005·40 = 7796 Вт.
    <Fact> Public Sub HeaterGivesMassFlowAndLoad()
        Using p As New kalor
            p.TextBox1.Text = "500"
            p.TextBox2.Text = "-20"
            p.TextBox3.Text = "20"
            Assert.Contains("G = 698 кг/ч", p.Label4.Text)
            Assert.Contains("Q = 7.80 кВт", p.Label4.Text)
        End Using
    End Sub

    ' ρн = 353/278 = 1.2698, ρв = 353/293 = 1.2048, Pe = 9.81·3·0.0650 = 1.913 Па,
    ' v = √(2·1.913/(1.2048·2)) = 1.260 м/с, L = 3600·1.260·0.04 = 181.5 м³/ч.
    <Fact> Public Sub NaturalDraughtGivesPressureVelocityAndAirflow()
        Using p As New VE
            p.TextBox1.Text = "3"
            p.TextBox2.Text = "20"
            p.TextBox4.Text = "200x200"
            p.TextBox5.Text = "2"
            Assert.Contains("Pe = 1.91 Па", p.Label6.Text)
            Assert.Contains("v = 1.26 м/с", p.Label6.Text)
            Assert.Contains("L = 181 м³/ч", p.Label6.Text)
        End Using
    End Sub

    <Fact> Public Sub NaturalDraughtNeedsWarmerInside()
        Using p As New VE
            p.TextBox1.Text = "3"
            p.TextBox2.Text = "5"
            p.TextBox4.Text = "200x200"
            p.TextBox5.Text = "2"
            Assert.Equal(Proverte, p.Label6.Text)
        End Using
    End Sub

    ' 700 м³/ч: Ø200 6.19 > 5, Ø250 3.96 м/с; Pd 9.41, R 0.807, ΔP = 0.807·5 + 0.35·9.41 = 7.3 Па.
    ' 350 м³/ч: Ø125 7.92 > 5, Ø160 4.84 м/с; Pd 14.03, R 2.027, ΔP = 10.14 + 4.91 = 15.0 Па.
    ' n = 1: 700 м³/ч over 10 м, ΔP = 8.07 + 3.30 = 11.4 Па.
    <Fact> Public Sub NetworkSizesSectionsByAirflow()
        Using p As New Logic
            p.TextBox1.Text = "700"
            p.TextBox2.Text = "2"
            p.TextBox3.Text = "10"
            p.TextBox4.Text = "5"
            Assert.Contains("1: L = 700 м³/ч, D = 250 мм, v = 3.96 м/с, ΔP = 7.3 Па", p.Label5.Text)
            Assert.Contains("2: L = 350 м³/ч, D = 160 мм, v = 4.84 м/с, ΔP = 15.0 Па", p.Label5.Text)
            Assert.Contains("ΣΔP = 22.4 Па", p.Label5.Text)
            p.TextBox2.Text = "1"
            Assert.Contains("ΔP = 11.4 Па", p.Label5.Text)
            Assert.DoesNotContain("2:", p.Label5.Text)
        End Using
    End Sub
End Class
