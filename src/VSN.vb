' Unified round duct part chosen in the list: from airflow L and diameter D, the velocity
' and the loss ΔP = ζ·Pd.
Public Class VSN
    ' справочные данные по унифицированным деталям.
    Private Shared Parts() As String = {"отвод 90° R/D=1", "отвод 90° R/D=1.5", "отвод 60°", "отвод 45°", "отвод 30°", "переход конфузорный", "переход диффузорный", "тройник на проход", "тройник на ответвление", "крестовина на ответвление"}
    Private Shared Zeta() As Double = {0.21, 0.17, 0.15, 0.12, 0.08, 0.1, 0.2, 0.35, 1.1, 1.3}

    Public Sub Starting()
        If ComboBox1.Items.Count = 0 Then ComboBox1.Items.AddRange(Parts)
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, ComboBox1.SelectedIndexChanged
        Try
            Dim v As Double = Speed(Airflow(TextBox1), Area(Num(TextBox2.Text)))
            Dim i As Integer = ComboBox1.SelectedIndex
            If i < 0 Then Throw New ArgumentException(Proverte)
            Label4.Text = String.Format("ζ = {0:0.00}" & vbNewLine & "Скорость v = {1:0.00} м/с" & vbNewLine & "Потери ΔP = {2:0.0} Па", Zeta(i), v, Zeta(i) * Pd(v))
        Catch ex As ArgumentException
            Label4.Text = Proverte
        End Try
    End Sub
End Class
