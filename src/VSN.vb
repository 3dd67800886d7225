Public Class VSN
    Public Sub Starting()
    End Sub
End Class
