' Bend: from airflow L, diameter D, angle θ and R/D the coefficient ζ = A1·B1 and the loss
' ΔP = ζ·Pd at the duct velocity.
Public Class RO
    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim v As Double = Speed(L, Area(Num(TextBox2.Text)))
            Dim t As Double = Num(TextBox3.Text)
            Dim r As Double = Num(TextBox4.Text)
            ' справочные формулы для отводов: A1 по углу, B1 по R/D
            Dim A1 As Double = 1
            If t <= 70 Then A1 = 0.9 * Math.Sin(t * Math.PI / 180)
            If t >= 100 Then A1 = 0.7 + 0.35 * t / 90
            Dim z As Double = A1 * 0.21 / If(r <= 1, r ^ 2.5, Math.Sqrt(r))
            Label5.Text = String.Format("Скорость v = {0:0.00} м/с" & vbNewLine & "ζ = {1:0.000}" & vbNewLine & "ΔP = {2:0.0} Па", v, z, z * Pd(v))
        Catch ex As ArgumentException
            Label5.Text = Proverte
        End Try
    End Sub
End Class
