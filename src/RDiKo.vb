Public Class RDiKo
    Public Sub Starting()
    End Sub
End Class
