<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kalor
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "kalor"
        Me.Size = New System.Drawing.Size(490,300)
        Me.ResumeLayout(False)
    End Sub
End Class
