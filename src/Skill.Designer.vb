<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Skill
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox1 = New ComboBox
        Me.ComboBox2 = New ComboBox
        Me.Button1 = New Button
        Me.ListBox1 = New ListBox
        Me.Button2 = New Button
        Me.Button3 = New Button
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New Point(12, 12)
        Me.ComboBox1.Size = New Size(170, 21)
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New Point(12, 39)
        Me.ComboBox2.Size = New Size(170, 21)
        Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New Point(12, 66)
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.Text = "&Add"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New Point(198, 12)
        Me.ListBox1.Size = New Size(170, 186)
        '
        'Button2
        '
        Me.Button2.Location = New Point(198, 205)
        Me.Button2.Size = New Size(75, 23)
        Me.Button2.Text = "&Remove"
        '
        'Button3
        '
        Me.Button3.Location = New Point(293, 205)
        Me.Button3.Size = New Size(75, 23)
        Me.Button3.Text = "&Save"
        '
        'Skill
        '
        Me.ClientSize = New Size(380, 240)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Skill"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Skills"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
End Class
