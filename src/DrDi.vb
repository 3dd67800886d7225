Public Class DrDi
    Public Sub Starting()
    End Sub
End Class
