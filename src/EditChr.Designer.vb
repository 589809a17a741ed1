<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditChr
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
        Me.Label7 = New Label
        Me.TextBox7 = New TextBox
        Me.Label8 = New Label
        Me.TextBox8 = New TextBox
        Me.Label9 = New Label
        Me.TextBox9 = New TextBox
        Me.Label10 = New Label
        Me.TextBox10 = New TextBox
        Me.Label11 = New Label
        Me.TextBox11 = New TextBox
        Me.Label12 = New Label
        Me.TextBox12 = New TextBox
        Me.Label13 = New Label
        Me.TextBox13 = New TextBox
        Me.Label14 = New Label
        Me.TextBox14 = New TextBox
        Me.Label15 = New Label
        Me.TextBox15 = New TextBox
        Me.Label16 = New Label
        Me.TextBox16 = New TextBox
        Me.Label17 = New Label
        Me.TextBox17 = New TextBox
        Me.Label18 = New Label
        Me.TextBox18 = New TextBox
        Me.GroupBox1 = New GroupBox
        Me.RadioButton1 = New RadioButton
        Me.RadioButton6 = New RadioButton
        Me.RadioButton9 = New RadioButton
        Me.RadioButton2 = New RadioButton
        Me.RadioButton7 = New RadioButton
        Me.RadioButton10 = New RadioButton
        Me.RadioButton3 = New RadioButton
        Me.RadioButton8 = New RadioButton
        Me.RadioButton11 = New RadioButton
        Me.RadioButton4 = New RadioButton
        Me.RadioButton12 = New RadioButton
        Me.RadioButton5 = New RadioButton
        Me.RadioButton13 = New RadioButton
        Me.RadioButton19 = New RadioButton
        Me.RadioButton20 = New RadioButton
        Me.RadioButton21 = New RadioButton
        Me.GroupBox2 = New GroupBox
        Me.RadioButton14 = New RadioButton
        Me.RadioButton17 = New RadioButton
        Me.RadioButton16 = New RadioButton
        Me.RadioButton18 = New RadioButton
        Me.RadioButton15 = New RadioButton
        Me.Label19 = New Label
        Me.ComboBox1 = New ComboBox
        Me.Label20 = New Label
        Me.ComboBox2 = New ComboBox
        Me.Button1 = New Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Text = "Level"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Point(102, 12)
        Me.TextBox1.Size = New Size(80, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(12, 41)
        Me.Label2.Text = "Level Up Points"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Point(102, 38)
        Me.TextBox2.Size = New Size(80, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(12, 67)
        Me.Label3.Text = "Experience"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Point(102, 64)
        Me.TextBox3.Size = New Size(80, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(12, 93)
        Me.Label4.Text = "Strength"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Point(102, 90)
        Me.TextBox4.Size = New Size(80, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New Point(12, 119)
        Me.Label5.Text = "Dexterity"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Point(102, 116)
        Me.TextBox5.Size = New Size(80, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New Point(12, 145)
        Me.Label6.Text = "Vitality"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Point(102, 142)
        Me.TextBox6.Size = New Size(80, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New Point(12, 171)
        Me.Label7.Text = "Energy"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Point(102, 168)
        Me.TextBox7.Size = New Size(80, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New Point(12, 197)
        Me.Label8.Text = "Command"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Point(102, 194)
        Me.TextBox8.Size = New Size(80, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New Point(12, 223)
        Me.Label9.Text = "Life"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Point(102, 220)
        Me.TextBox9.Size = New Size(80, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New Point(196, 15)
        Me.Label10.Text = "Mana"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Point(256, 12)
        Me.TextBox10.Size = New Size(80, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New Point(196, 41)
        Me.Label11.Text = "PK Level"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Point(256, 38)
        Me.TextBox11.Size = New Size(80, 20)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New Point(196, 67)
        Me.Label12.Text = "PK Count"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Point(256, 64)
        Me.TextBox12.Size = New Size(80, 20)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New Point(196, 93)
        Me.Label13.Text = "PK Time"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Point(256, 90)
        Me.TextBox13.Size = New Size(80, 20)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New Point(196, 119)
        Me.Label14.Text = "Map"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Point(256, 116)
        Me.TextBox14.Size = New Size(80, 20)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New Point(196, 145)
        Me.Label15.Text = "X"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Point(256, 142)
        Me.TextBox15.Size = New Size(80, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New Point(196, 171)
        Me.Label16.Text = "Y"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New Point(256, 168)
        Me.TextBox16.Size = New Size(80, 20)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New Point(196, 197)
        Me.Label17.Text = "Zen"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New Point(256, 194)
        Me.TextBox17.Size = New Size(80, 20)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New Point(196, 223)
        Me.Label18.Text = "Resets"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Point(256, 220)
        Me.TextBox18.Size = New Size(80, 20)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton12)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton13)
        Me.GroupBox1.Controls.Add(Me.RadioButton19)
        Me.GroupBox1.Controls.Add(Me.RadioButton20)
        Me.GroupBox1.Controls.Add(Me.RadioButton21)
        Me.GroupBox1.Location = New Point(350, 8)
        Me.GroupBox1.Size = New Size(420, 170)
        Me.GroupBox1.Text = "Class"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New Point(10, 20)
        Me.RadioButton1.Size = New Size(132, 20)
        Me.RadioButton1.Text = "Dark Wizard"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New Point(144, 20)
        Me.RadioButton6.Size = New Size(132, 20)
        Me.RadioButton6.Text = "Soul Master"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New Point(278, 20)
        Me.RadioButton9.Size = New Size(132, 20)
        Me.RadioButton9.Text = "Grand Master"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New Point(10, 44)
        Me.RadioButton2.Size = New Size(132, 20)
        Me.RadioButton2.Text = "Dark Knight"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New Point(144, 44)
        Me.RadioButton7.Size = New Size(132, 20)
        Me.RadioButton7.Text = "Blade Knight"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New Point(278, 44)
        Me.RadioButton10.Size = New Size(132, 20)
        Me.RadioButton10.Text = "Blade Master"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New Point(10, 68)
        Me.RadioButton3.Size = New Size(132, 20)
        Me.RadioButton3.Text = "Fairy Elf"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New Point(144, 68)
        Me.RadioButton8.Size = New Size(132, 20)
        Me.RadioButton8.Text = "Muse Elf"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New Point(278, 68)
        Me.RadioButton11.Size = New Size(132, 20)
        Me.RadioButton11.Text = "High Elf"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New Point(10, 92)
        Me.RadioButton4.Size = New Size(132, 20)
        Me.RadioButton4.Text = "Magic Gladiator"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New Point(144, 92)
        Me.RadioButton12.Size = New Size(132, 20)
        Me.RadioButton12.Text = "Duel Master"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New Point(10, 116)
        Me.RadioButton5.Size = New Size(132, 20)
        Me.RadioButton5.Text = "Dark Lord"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New Point(144, 116)
        Me.RadioButton13.Size = New Size(132, 20)
        Me.RadioButton13.Text = "Lord Emperor"
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New Point(10, 140)
        Me.RadioButton19.Size = New Size(132, 20)
        Me.RadioButton19.Text = "Summoner"
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New Point(144, 140)
        Me.RadioButton20.Size = New Size(132, 20)
        Me.RadioButton20.Text = "Bloody Summoner"
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New Point(278, 140)
        Me.RadioButton21.Size = New Size(132, 20)
        Me.RadioButton21.Text = "Dimension Master"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton17)
        Me.GroupBox2.Controls.Add(Me.RadioButton16)
        Me.GroupBox2.Controls.Add(Me.RadioButton18)
        Me.GroupBox2.Controls.Add(Me.RadioButton15)
        Me.GroupBox2.Location = New Point(350, 184)
        Me.GroupBox2.Size = New Size(420, 50)
        Me.GroupBox2.Text = "CtlCode"
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New Point(10, 20)
        Me.RadioButton14.Size = New Size(76, 20)
        Me.RadioButton14.Text = "0 Normal"
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New Point(88, 20)
        Me.RadioButton17.Size = New Size(80, 20)
        Me.RadioButton17.Text = "1 Blocked"
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New Point(170, 20)
        Me.RadioButton16.Size = New Size(40, 20)
        Me.RadioButton16.Text = "8"
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New Point(212, 20)
        Me.RadioButton18.Size = New Size(46, 20)
        Me.RadioButton18.Text = "17"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New Point(260, 20)
        Me.RadioButton15.Size = New Size(130, 20)
        Me.RadioButton15.Text = "32 Game Master"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New Point(350, 247)
        Me.Label19.Text = "Quest"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New Point(400, 244)
        Me.ComboBox1.Size = New Size(60, 21)
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"FF", "FE", "FA", "EA", "AA"})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New Point(470, 247)
        Me.Label20.Text = "Season 3 Quest"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New Point(560, 244)
        Me.ComboBox2.Size = New Size(60, 21)
        Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"FF", "B0", "B1", "B2", "B3", "B4", "B5", "BA"})
        '
        'Button1
        '
        Me.Button1.Location = New Point(695, 270)
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.Text = "&Save"
        '
        'EditChr
        '
        Me.ClientSize = New Size(782, 302)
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
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EditChr"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Edit Character"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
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
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton13 As RadioButton
    Friend WithEvents RadioButton19 As RadioButton
    Friend WithEvents RadioButton20 As RadioButton
    Friend WithEvents RadioButton21 As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton14 As RadioButton
    Friend WithEvents RadioButton17 As RadioButton
    Friend WithEvents RadioButton16 As RadioButton
    Friend WithEvents RadioButton18 As RadioButton
    Friend WithEvents RadioButton15 As RadioButton
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button1 As Button
End Class
