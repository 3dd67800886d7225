<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RDiKo
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "RDiKo"
        Me.Size = New System.Drawing.Size(526,354)
        Me.ResumeLayout(False)
    End Sub
End Class
