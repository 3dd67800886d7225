<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVV
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "FVV"
        Me.Size = New System.Drawing.Size(531,392)
        Me.ResumeLayout(False)
    End Sub
End Class
