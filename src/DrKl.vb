Public Class DrKl
    Public Sub Starting()
    End Sub
End Class
