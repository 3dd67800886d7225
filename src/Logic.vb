Public Class Logic
    Public Sub Starting()
    End Sub
End Class
