' Natural ventilation: the gravitational pressure Pe = 9.81·h·(ρн − ρв), ρ = 353/(273 + t), of a channel
' of height h, its velocity v = √(2·Pe/(ρв·Σζ)) and the airflow L = 3600·v·F of its section A×B.
Public Class VE
    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged
        Dim F, de As Double
        Try
            Dim h As Double = Num(TextBox1.Text)
            Dim rv As Double = 353 / (273 + Num(TextBox2.Text, False))
            Dim Pe As Double = 9.81 * h * (353 / (273 + Num(TextBox3.Text, False)) - rv)
            If Pe <= 0 Then Throw New ArgumentException(Proverte)
            Duct(TextBox4.Text, F, de)
            Dim v As Double = Math.Sqrt(2 * Pe / (rv * Num(TextBox5.Text)))
            Label6.Text = String.Format("Гравитационное давление Pe = {0:0.00} Па" & vbNewLine & "Скорость v = {1:0.00} м/с" & vbNewLine & "Расход воздуха L = {2:0} м³/ч", Pe, v, 3600 * v * F)
        Catch ex As ArgumentException
            Label6.Text = Proverte
        End Try
    End Sub
End Class
