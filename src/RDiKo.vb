' Confuser / diffuser: from airflow L, diameters D1, D2 and angle α the coefficient ζ, referred to
' the velocity in the narrow section (diffuser inlet, confuser outlet), and the loss ΔP = ζ·Pd.
Public Class RDiKo
    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim D1 As Double = Num(TextBox2.Text)
            Dim D2 As Double = Num(TextBox3.Text)
            Dim a As Double = Num(TextBox4.Text) * Math.PI / 180
            Dim v As Double = Speed(L, Area(Math.Min(D1, D2)))
            Dim z As Double = 0
            If D2 > D1 Then
                Dim k As Double = (1 - (D1 / D2) ^ 2) ^ 2
                z = Math.Min(3.2 * Math.Tan(a / 2) ^ 1.25 * k, k)
            ElseIf D2 < D1 Then
                ' справочная аппроксимация для конфузоров, n = F2/F1
                Dim n As Double = (D2 / D1) ^ 2
                z = (-0.0125 * n ^ 4 + 0.0224 * n ^ 3 - 0.00723 * n ^ 2 + 0.00444 * n - 0.00745) * (a ^ 3 - 2 * Math.PI * a ^ 2 - 10 * a)
            End If
            Label5.Text = String.Format("Скорость в узком сечении v = {0:0.00} м/с" & vbNewLine & "ζ = {1:0.000}" & vbNewLine & "ΔP = {2:0.0} Па", v, z, z * Pd(v))
        Catch ex As ArgumentException
            Label5.Text = Proverte
        End Try
    End Sub
End Class
