<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VE
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "VE"
        Me.Size = New System.Drawing.Size(533,381)
        Me.ResumeLayout(False)
    End Sub
End Class
