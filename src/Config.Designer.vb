<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Label
        Me.TextBox1 = New TextBox
        Me.Label2 = New Label
        Me.TextBox2 = New TextBox
        Me.Button1 = New Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Text = "MuOnline Folder"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Point(126, 12)
        Me.TextBox1.Size = New Size(228, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(12, 41)
        Me.Label2.Text = "GameServer Folder"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Point(126, 38)
        Me.TextBox2.Size = New Size(228, 20)
        '
        'Button1
        '
        Me.Button1.Location = New Point(143, 70)
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.Text = "&Apply"
        '
        'Config
        '
        Me.ClientSize = New Size(366, 103)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Config"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Config"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Button1 As Button
End Class
