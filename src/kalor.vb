Public Class kalor
    Public Sub Starting()
    End Sub
End Class
