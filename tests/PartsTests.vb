' The VSN, Zont and ReSe panels through their own controls.
Public Class PartsTests
    ' F = π·0.2²/4 = 0.03142 м², v = 360/3600/F = 3.18 м/с, Pd = 0.6·v² = 6.08 Па, ζ = 1.3, ΔP = 7.9 Па.
    <Fact> Public Sub VsnGivesLossOfChosenPart()
        Using p As New VSN
            p.Starting()
            p.TextBox1.Text = "360"
            p.TextBox2.Text = "200"
            p.ComboBox1.SelectedIndex = 9
            Assert.Contains("v = 3.18 м/с", p.Label4.Text)
            Assert.Contains("ΔP = 7.9 Па", p.Label4.Text)
        End Using
    End Sub

    <Fact> Public Sub VsnWithoutPartAsksToCheck()
        Using p As New VSN
            p.Starting()
            p.TextBox1.Text = "360"
            p.TextBox2.Text = "200"
            Assert.Equal(Proverte, p.Label4.Text)
        End Using
    End Sub

    ' 300x200: v = 720/3600/0.06 = 3.33 м/с, Pd = 6.667 Па; h/D = 0.35 is halfway 0.3–0.4:
    ' exhaust ζ = (1.6 + 1.3)/2 = 1.45, ΔP = 9.7 Па; supply ζ = (1.5 + 1.3)/2 = 1.40, ΔP = 9.3 Па.
    <Fact> Public Sub ZontExhaustSupplyAndGapOutsideTable()
        Using p As New Zont
            p.TextBox1.Text = "720"
            p.TextBox2.Text = "300x200"
            p.TextBox3.Text = "0.35"
            Assert.Contains("ζ = 1.45", p.Label4.Text)
            Assert.Contains("v = 3.33 м/с", p.Label4.Text)
            Assert.Contains("ΔP = 9.7 Па", p.Label4.Text)
            p.RadioButton2.Checked = True
            Assert.Contains("ζ = 1.40", p.Label4.Text)
            Assert.Contains("ΔP = 9.3 Па", p.Label4.Text)
            p.TextBox3.Text = "1.2"
            Assert.Equal(Proverte, p.Label4.Text)
        End Using
    End Sub

    ' 500×400, f = 0.5: face v = 720/3600/0.2 = 1.00 м/с, free section 2.00 м/с, Pd = 0.6 Па.
    ' Grille: ζ = ((0.707·0.7071 + 0.5)/0.5)² = 4.00, ΔP = 2.4 Па; mesh: ζ = 1.3·0.5 + (2 − 1)² = 1.65, ΔP = 1.0 Па.
    <Fact> Public Sub ReSeGrilleAndMesh()
        Using p As New ReSe
            p.TextBox1.Text = "720"
            p.TextBox2.Text = "500"
            p.TextBox3.Text = "400"
            p.TextBox4.Text = "0.5"
            Assert.Contains("сечении 2.00 м/с, во фронте v = 1.00 м/с", p.Label4.Text)
            Assert.Contains("ΔP = 2.4 Па", p.Label4.Text)
            p.RadioButton2.Checked = True
            Assert.Contains("ζ = 1.65", p.Label4.Text)
            Assert.Contains("ΔP = 1.0 Па", p.Label4.Text)
        End Using
    End Sub
End Class
