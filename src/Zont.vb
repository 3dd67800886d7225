' Supply or exhaust shaft: from airflow L, section D or AxB and umbrella gap h/D, the velocity
' in the shaft, ζ of the head interpolated in the table and ΔP = ζ·Pd.
Public Class Zont
    ' справочные данные по зонтам вытяжных и приточных шахт.
    Private Shared HD() As Double = {0.1, 0.2, 0.3, 0.4, 0.5, 0.6, 0.8, 1.0}
    Private Shared Vyt() As Double = {4.0, 2.3, 1.6, 1.3, 1.15, 1.1, 1.0, 1.0}
    Private Shared Prit() As Double = {2.9, 1.9, 1.5, 1.3, 1.2, 1.15, 1.1, 1.1}

    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, RadioButton1.CheckedChanged
        Dim F, de As Double
        Try
            Dim L As Double = Airflow(TextBox1)
            Duct(TextBox2.Text, F, de)
            Dim h As Double = Num(TextBox3.Text)
            If h < 0.1 OrElse h > 1 Then Throw New ArgumentException(Proverte)
            Dim t() As Double = If(RadioButton1.Checked, Vyt, Prit)
            Dim i As Integer = 1
            Do While h > HD(i)
                i += 1
            Loop
            Dim z As Double = t(i - 1) + (t(i) - t(i - 1)) * (h - HD(i - 1)) / (HD(i) - HD(i - 1))
            Dim v As Double = Speed(L, F)
            Label4.Text = String.Format("ζ = {0:0.00}" & vbNewLine & "Скорость v = {1:0.00} м/с" & vbNewLine & "Потери ΔP = {2:0.0} Па", z, v, z * Pd(v))
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
