<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Label
        Me.ComboBox1 = New ComboBox
        Me.Button1 = New Button
        Me.Button2 = New Button
        Me.Button3 = New Button
        Me.Label2 = New Label
        Me.ComboBox2 = New ComboBox
        Me.Button7 = New Button
        Me.Button4 = New Button
        Me.Button5 = New Button
        Me.Label3 = New Label
        Me.TextBox1 = New TextBox
        Me.ComboBox3 = New ComboBox
        Me.Button6 = New Button
        Me.Button8 = New Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Text = "Account"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New Point(80, 12)
        Me.ComboBox1.Size = New Size(226, 21)
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New Point(316, 10)
        Me.Button1.Size = New Size(120, 23)
        Me.Button1.Text = "New Account"
        '
        'Button2
        '
        Me.Button2.Location = New Point(80, 39)
        Me.Button2.Size = New Size(110, 23)
        Me.Button2.Text = "Edit Account"
        '
        'Button3
        '
        Me.Button3.Location = New Point(196, 39)
        Me.Button3.Size = New Size(110, 23)
        Me.Button3.Text = "Delete Account"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(12, 73)
        Me.Label2.Text = "Character"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New Point(80, 70)
        Me.ComboBox2.Size = New Size(226, 21)
        Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        '
        'Button7
        '
        Me.Button7.Location = New Point(316, 68)
        Me.Button7.Size = New Size(120, 23)
        Me.Button7.Text = "Skills"
        '
        'Button4
        '
        Me.Button4.Location = New Point(80, 97)
        Me.Button4.Size = New Size(110, 23)
        Me.Button4.Text = "Edit Character"
        '
        'Button5
        '
        Me.Button5.Location = New Point(196, 97)
        Me.Button5.Size = New Size(110, 23)
        Me.Button5.Text = "Delete Character"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(12, 135)
        Me.Label3.Text = "New"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Point(80, 132)
        Me.TextBox1.Size = New Size(110, 20)
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New Point(196, 131)
        Me.ComboBox3.Size = New Size(110, 21)
        Me.ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Dark Wizard", "Dark Knight", "Fairy Elf", "Magic Gladiator", "Dark Lord", "Summoner"})
        '
        'Button6
        '
        Me.Button6.Location = New Point(316, 130)
        Me.Button6.Size = New Size(120, 23)
        Me.Button6.Text = "Add Character"
        '
        'Button8
        '
        Me.Button8.Location = New Point(316, 39)
        Me.Button8.Size = New Size(120, 23)
        Me.Button8.Text = "Find"
        '
        'Main
        '
        Me.ClientSize = New Size(448, 166)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button8)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Mu Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button7 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Button6 As Button
    Friend WithEvents Button8 As Button
End Class
