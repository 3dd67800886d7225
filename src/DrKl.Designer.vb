<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrKl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "DrKl"
        Me.Size = New System.Drawing.Size(525,335)
        Me.ResumeLayout(False)
    End Sub
End Class
