' Quick network: n sections of l/n m along the main run, section i carrying L·(n − i + 1)/n, each in
' the least standard round duct with v ≤ vmax; friction plus a tee on passage per section, ΣΔP.
Public Class Logic
    ' справочные данные: стандартные диаметры круглых воздуховодов, мм.
    Private Shared ReadOnly Ds() As Double = {100, 125, 160, 200, 250, 315, 355, 400, 450, 500, 560, 630, 710, 800, 900, 1000, 1120, 1250}
    Const TeePassage As Double = 0.35 ' тройник на проход, справочное значение

    Public Sub Starting()
    End Sub

    Private Sub Raschet(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        Try
            Dim L As Double = Airflow(TextBox1)
            Dim n As Double = Num(TextBox2.Text)
            If n <> Int(n) Then Throw New ArgumentException(Proverte)
            Dim l_ As Double = Num(TextBox3.Text) / n
            Dim vmax As Double = Num(TextBox4.Text)
            Dim s As String = "", sum, D As Double
            For i As Integer = 1 To n
                Dim Li As Double = L * (n - i + 1) / n
                For Each D In Ds
                    If Speed(Li, Area(D)) <= vmax Then Exit For
                Next
                Dim v As Double = Speed(Li, Area(D))
                Dim dP As Double = Friction(v, D / 1000) * l_ + TeePassage * Pd(v)
                sum += dP
                s &= String.Format("{0}: L = {1:0} м³/ч, D = {2} мм, v = {3:0.00} м/с, ΔP = {4:0.0} Па", i, Li, D, v, dP) & vbNewLine
            Next
            Label5.Text = s & String.Format("Сопротивление сети ΣΔP = {0:0.0} Па", sum)
        Catch ex As ArgumentException
            Label5.Text = Proverte
        End Try
    End Sub
End Class
