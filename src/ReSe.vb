' Grille or mesh: from airflow L, size A×B and free-area fraction f, the velocity in the free
' section, ζ and ΔP = ζ·Pd; ζ (with its 1/f²) is referred to the velocity over the whole face A×B.
Public Class ReSe
    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, RadioButton1.CheckedChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim AB As Double = Num(TextBox2.Text) * Num(TextBox3.Text) / 1000000
            Dim f As Double = Num(TextBox4.Text)
            If f >= 1 Then Throw New ArgumentException(Proverte)
            Dim v As Double = Speed(L, AB)
            Dim z As Double = If(RadioButton1.Checked, ((0.707 * Math.Sqrt(1 - f) + 1 - f) / f) ^ 2, 1.3 * (1 - f) + (1 / f - 1) ^ 2)
            Label4.Text = String.Format("ζ = {0:0.00}" & vbNewLine & "Скорость в живом сечении {1:0.00} м/с, во фронте v = {2:0.00} м/с" & vbNewLine & "Потери ΔP = {3:0.0} Па", z, v / f, v, z * Pd(v))
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
