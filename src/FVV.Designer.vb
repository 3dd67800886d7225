<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVV
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Label
        Me.TextBox1 = New TextBox
        Me.Button1 = New Button
        Me.ListBox1 = New ListBox
        Me.Button2 = New Button
        Me.Label2 = New Label
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(10, 13)
        Me.Label1.Text = "Воздуховод D или AxB, мм"
        Me.TextBox1.Location = New Point(200, 10)
        Me.TextBox1.Size = New Size(120, 20)
        Me.Button1.Location = New Point(330, 8)
        Me.Button1.Size = New Size(90, 24)
        Me.Button1.Text = "Добавить"
        Me.ListBox1.Location = New Point(10, 40)
        Me.ListBox1.Size = New Size(310, 300)
        Me.Button2.Location = New Point(330, 40)
        Me.Button2.Size = New Size(90, 24)
        Me.Button2.Text = "Удалить"
        Me.Label2.Location = New Point(10, 350)
        Me.Label2.Size = New Size(400, 20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Name = "FVV"
        Me.Size = New Size(531, 392)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label2 As Label
End Class
