Public Class Zont
    Public Sub Starting()
    End Sub
End Class
