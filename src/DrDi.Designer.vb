<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrDi
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "DrDi"
        Me.Size = New System.Drawing.Size(527,324)
        Me.ResumeLayout(False)
    End Sub
End Class
