<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RVV
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "RVV"
        Me.Size = New System.Drawing.Size(445,425)
        Me.ResumeLayout(False)
    End Sub
End Class
