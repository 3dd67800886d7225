<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VSN
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "VSN"
        Me.Size = New System.Drawing.Size(543,405)
        Me.ResumeLayout(False)
    End Sub
End Class
