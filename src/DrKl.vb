' Butterfly valve: from airflow L, diameter D and blade angle 0–70° the coefficient ζ (table,
' linear between rows) and the loss ΔP = ζ·Pd at the duct velocity.
Public Class DrKl
    ' справочные данные для круглого дроссельного клапана, ζ через 10° от 0° до 70°
    Private Shared ReadOnly Zt() As Double = {0.04, 0.52, 1.54, 3.91, 10.8, 32.6, 118, 751}

    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim v As Double = Speed(L, Area(Num(TextBox2.Text)))
            Dim a As Double = Num(TextBox3.Text, False)
            If a < 0 OrElse a > 70 Then Throw New ArgumentException(Proverte)
            Dim i As Integer = Math.Min(Int(a / 10), 6)
            Dim z As Double = Zt(i) + (Zt(i + 1) - Zt(i)) * (a / 10 - i)
            Label4.Text = String.Format("Скорость v = {0:0.00} м/с" & vbNewLine & "ζ = {1:0.00}" & vbNewLine & "ΔP = {2:0.0} Па", v, z, z * Pd(v))
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
