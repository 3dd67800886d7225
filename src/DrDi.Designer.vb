<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrDi
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Label
        Me.TextBox1 = New TextBox
        Me.Label2 = New Label
        Me.TextBox2 = New TextBox
        Me.Label3 = New Label
        Me.TextBox3 = New TextBox
        Me.Label4 = New Label
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(10, 13)
        Me.Label1.Text = "Расход воздуха L, м³/ч"
        Me.TextBox1.Location = New Point(240, 10)
        Me.TextBox1.Size = New Size(120, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(10, 43)
        Me.Label2.Text = "Диаметр воздуховода D, мм"
        Me.TextBox2.Location = New Point(240, 40)
        Me.TextBox2.Size = New Size(120, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(10, 73)
        Me.Label3.Text = "Дросселируемое давление ΔP, Па"
        Me.TextBox3.Location = New Point(240, 70)
        Me.TextBox3.Size = New Size(120, 20)
        Me.Label4.Location = New Point(10, 110)
        Me.Label4.Size = New Size(420, 100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label4)
        Me.Name = "DrDi"
        Me.Size = New Size(527, 324)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label4 As Label
End Class
