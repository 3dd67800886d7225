' Heater load: from airflow L and air temperatures before and after the heater t1, t2, the air
' mass flow G = L·ρ, ρ = 353/(273 + t1), and the heat Q = 0.278·G·c·(t2 − t1), c = 1.005 kJ/(kg·K).
Public Class kalor
    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim t1 As Double = Num(TextBox2.Text, False)
            Dim t2 As Double = Num(TextBox3.Text, False)
            Dim G As Double = L * 353 / (273 + t1)
            Label4.Text = String.Format("Массовый расход воздуха G = {0:0} кг/ч" & vbNewLine & "Тепловая нагрузка Q = {1:0.00} кВт", G, 0.278 * G * 1.005 * (t2 - t1) / 1000)
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
