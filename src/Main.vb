''' <summary>
''' On load it calls Install unless Config.ini's Installed key is "1", then calls GetAccount, and
''' choosing an account calls GetCharacters for it. The buttons open AddAccount, EditChr, Skill and
''' Find as children of Main's own MDI parent, or add and delete accounts and characters and then
''' reload the lists from the combo boxes' current text.
''' </summary>
Public Class Main

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first time the editor opens, Install creates what it needs in the database.
        If ReadIni("Misc", "Installed", "0", Path) <> "1" Then Install()
        ' Selecting the first class up front keeps Button6's class code at 0 or above; with no
        ' selection, SelectedIndex -1 would give -16.
        ComboBox3.SelectedIndex = 0
        GetAccount()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        GetCharacters(ComboBox1.Text)
    End Sub

    'Accounts
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A new AddAccount window opens empty, with Type 0.
        My.Forms.AddAccount = Nothing
        ChildShow(MdiParent, AddAccount, False)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Forms.AddAccount = Nothing
        ChildShow(MdiParent, AddAccount, False)
        ' The fresh window is shown first and then filled by GetAccountInfo for the chosen
        ' account.
        GetAccountInfo(ComboBox1.Text)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgOk("Delete account " & ComboBox1.Text & "?", My.Application.Info.Title) = False Then Exit Sub
        DelAccount(ComboBox1.Text)
        GetAccount()
        GetCharacters(ComboBox1.Text)
    End Sub

    'Characters
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' EditChr is not reset, so an open editor is reused and brought to the front before its
        ' Character and data are replaced.
        ChildShow(MdiParent, EditChr, False)
        EditChr.Character = ComboBox2.Text
        GetCharacterData(ComboBox2.Text)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgOk("Delete character " & ComboBox2.Text & "?", My.Application.Info.Title) = False Then Exit Sub
        DelCharacter(ComboBox2.Text)
        GetCharacters(ComboBox1.Text)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The classes are listed in the order of their codes: 0, 16, 32, 48, 64, 80.
        AddCharacter(ComboBox1.Text, TextBox1.Text, ComboBox3.SelectedIndex * 16)
        GetCharacters(ComboBox1.Text)
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Skill loads its character's skills when it opens, so a new window opens each time.
        My.Forms.Skill = Nothing
        ' Character is set before ChildShow because showing the new window runs Skill_Load, which
        ' reads it.
        Skill.Character = ComboBox2.Text
        ChildShow(MdiParent, Skill, False)
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ChildShow(MdiParent, Find, False)
    End Sub
End Class
