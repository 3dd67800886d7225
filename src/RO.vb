Public Class RO
    Public Sub Starting()
    End Sub
End Class
