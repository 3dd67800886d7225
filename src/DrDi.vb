' Throttling diaphragm: from airflow L, duct diameter D and the pressure ΔP to throttle, the opening
' d0 with ζ·Pd = ΔP, ζ = ((1 + 0.707·√(1 − f) − f)/f)², f = (d0/D)², found by bisection.
Public Class DrDi
    Public Sub Starting()
    End Sub

    Private Shared Function Zeta(ByVal f As Double) As Double
        Return ((1 + 0.707 * Math.Sqrt(1 - f) - f) / f) ^ 2
    End Function

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim D As Double = Num(TextBox2.Text)
            Dim v As Double = Speed(L, Area(D))
            Dim z As Double = Num(TextBox3.Text) / Pd(v)
            Dim lo As Double = 0, hi As Double = 1, f As Double
            For i As Integer = 1 To 60
                f = (lo + hi) / 2
                If Zeta(f) > z Then lo = f Else hi = f
            Next
            Label4.Text = String.Format("Отверстие d0 = {0:0} мм" & vbNewLine & "f = {1:0.000}" & vbNewLine & "ζ = {2:0.00}" & vbNewLine & "Скорость в воздуховоде v = {3:0.00} м/с", D * Math.Sqrt(f), f, z, v)
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
