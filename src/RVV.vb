' Duct calculation: from airflow L, a duct size out of the FVV list (or typed) and length l, the
' velocity, dynamic pressure and friction loss per metre and over the length.
Public Class RVV
    Public Sub Starting()
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(FVV.Sizes())
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, ComboBox1.TextChanged, TextBox2.TextChanged
        Dim F, de As Double
        Try
            Dim L As Double = Airflow(TextBox1)
            Duct(ComboBox1.Text, F, de)
            Dim l_ As Double = Num(TextBox2.Text)
            Dim v As Double = Speed(L, F)
            Dim R As Double = Friction(v, de)
            Label4.Text = String.Format("Скорость v = {0:0.00} м/с" & vbNewLine & "Динамическое давление Pd = {1:0.0} Па" & vbNewLine & "Удельные потери R = {2:0.000} Па/м" & vbNewLine & "Потери на длине R·l = {3:0.0} Па", v, Pd(v), R, R * l_)
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
