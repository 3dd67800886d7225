<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReSe
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "ReSe"
        Me.Size = New System.Drawing.Size(524,344)
        Me.ResumeLayout(False)
    End Sub
End Class
