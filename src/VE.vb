Public Class VE
    Public Sub Starting()
    End Sub
End Class
