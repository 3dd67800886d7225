<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Logic
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "Logic"
        Me.Size = New System.Drawing.Size(527,385)
        Me.ResumeLayout(False)
    End Sub
End Class
