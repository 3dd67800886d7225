Public Class RVV
    Public Sub Starting()
    End Sub
End Class
