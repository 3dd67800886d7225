<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zont
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "Zont"
        Me.Size = New System.Drawing.Size(525,377)
        Me.ResumeLayout(False)
    End Sub
End Class
