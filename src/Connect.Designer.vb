<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Connect
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Label
        Me.TextBox1 = New TextBox
        Me.Label2 = New Label
        Me.TextBox2 = New TextBox
        Me.Label3 = New Label
        Me.TextBox3 = New TextBox
        Me.Label4 = New Label
        Me.TextBox4 = New TextBox
        Me.Label5 = New Label
        Me.TextBox5 = New TextBox
        Me.Label6 = New Label
        Me.TextBox6 = New TextBox
        Me.CheckBox1 = New CheckBox
        Me.CheckBox2 = New CheckBox
        Me.Button1 = New Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Text = "Host"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Point(134, 12)
        Me.TextBox1.Size = New Size(126, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(12, 41)
        Me.Label2.Text = "User"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Point(134, 38)
        Me.TextBox2.Size = New Size(126, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(12, 67)
        Me.Label3.Text = "Password"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Point(134, 64)
        Me.TextBox3.Size = New Size(126, 20)
        Me.TextBox3.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(12, 93)
        Me.Label4.Text = "MuOnline DB (dbMe)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Point(134, 90)
        Me.TextBox4.Size = New Size(126, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New Point(12, 119)
        Me.Label5.Text = "Character DB (dbMu)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Point(134, 116)
        Me.TextBox5.Size = New Size(126, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New Point(12, 145)
        Me.Label6.Text = "Reset Column"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Point(134, 142)
        Me.TextBox6.Size = New Size(126, 20)
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New Point(15, 170)
        Me.CheckBox1.Size = New Size(100, 20)
        Me.CheckBox1.Text = "SQL 2005"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New Point(124, 170)
        Me.CheckBox2.Size = New Size(120, 20)
        Me.CheckBox2.Text = "MD5 Passwords"
        '
        'Button1
        '
        Me.Button1.Location = New Point(98, 200)
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.Text = "&Apply"
        '
        'Connect
        '
        Me.ClientSize = New Size(272, 235)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Connect"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Connection"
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
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button1 As Button
End Class
