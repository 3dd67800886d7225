<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RO
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "RO"
        Me.Size = New System.Drawing.Size(530,320)
        Me.ResumeLayout(False)
    End Sub
End Class
