Public Class ReSe
    Public Sub Starting()
    End Sub
End Class
