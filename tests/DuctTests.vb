' FVV (the duct list) and RVV (duct calculation), with the shared free-version limit and message.
Public Class DuctTests
    <Fact> Public Sub DuctListAddsDeletesKeepsAndFeedsRvv()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Vent-Calc", "ducts", "")
        Using p As New FVV, again As New FVV, r As New RVV
            p.Starting()
            For Each s As String In {"200", "300x200", "abc"}
                p.TextBox1.Text = s
                p.Button1.PerformClick()
            Next
            Assert.Equal(Proverte, p.Label2.Text)   ' "abc" is not added
            p.ListBox1.SelectedIndex = 0
            p.Button2.PerformClick()
            again.Starting()
            r.Starting()
            Assert.Equal(New Object() {"300x200"}, again.ListBox1.Items.Cast(Of Object)().ToArray())
            Assert.Equal(New Object() {"300x200"}, r.ComboBox1.Items.Cast(Of Object)().ToArray())
        End Using
    End Sub

    ' L = 700, D = 200, l = 10: F = 0.031416 m², v = 700/(3600·F) = 6.19 m/s, Pd = 0.6·v² = 23.0 Pa,
    ' Re = v·0.2/15.1e-6 = 81979, λ = 0.11·(0.0005 + 68/Re)^0.25 = 0.0210, R = λ/0.2·Pd = 2.414 Pa/m.
    <Fact> Public Sub DuctCalculationGivesTheFormulasFigures()
        Using r As New RVV
            r.TextBox1.Text = "700"
            r.ComboBox1.Text = "200"
            r.TextBox2.Text = "10"
            Assert.Equal("Скорость v = 6.19 м/с" & vbNewLine & "Динамическое давление Pd = 23.0 Па" & vbNewLine & "Удельные потери R = 2.414 Па/м" & vbNewLine & "Потери на длине R·l = 24.1 Па", r.Label4.Text)
        End Using
    End Sub

    <Fact> Public Sub FreeVersionTakesAirflowAbove777As777()
        Using f As New VC2
            f.Show()
            Application.DoEvents()
            f.Rvv1.ComboBox1.Text = "200"
            f.Rvv1.TextBox2.Text = "1"
            f.Rvv1.TextBox1.Text = "1000"
            Assert.Equal("777", f.Rvv1.TextBox1.Text)
            Assert.StartsWith("Скорость v = 6.87 м/с", f.Rvv1.Label4.Text)   ' 777/(3600·0.031416)
        End Using
    End Sub

    <Fact> Public Sub WrongEntryGivesTheMessage()
        Using r As New RVV
            r.TextBox1.Text = "500"
            r.TextBox2.Text = "10"
            For Each size As String In {"", "abc", "0", "100x0", "100x200x300"}
                r.ComboBox1.Text = size
                Assert.Equal(Proverte, r.Label4.Text)
            Next
            r.ComboBox1.Text = "200"
            r.TextBox2.Text = ""
            Assert.Equal(Proverte, r.Label4.Text)
        End Using
    End Sub
End Class
