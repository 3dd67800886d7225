Namespace My
    ' Start of the program: My.Application opens VC2 as the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Vent_Calc2.VC2
        End Sub
    End Class
End Namespace
