Public Class Skill
    ' The character whose skills this window edits (set by Main).
    Public Character As String

    Private Sub Skill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetAllSkillNames()
        GetSkillClass()
        GetCharacterSkills(Character)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        GetArrayGetSkillName(ComboBox1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The chosen skill goes into the first empty slot.
        Dim n As Integer = Array.IndexOf(Skills, "FF")
        If n >= 0 Then Skills(n) = GetArrayGetSkillIDByName(ComboBox2.Text)
        GetArrayCharacterSkillsName()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ListBox1 lists only the slots that are not empty: its n-th line is the n-th such slot.
        Dim Line As Integer = ListBox1.SelectedIndex
        For n As Integer = 0 To 42
            If Skills(n) <> "FF" Then
                If Line = 0 Then Skills(n) = "FF"
                Line = Line - 1
            End If
        Next
        GetArrayCharacterSkillsName()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Each slot is written as its skill's byte followed by two zero bytes.
        ReSkill = "0x"
        For n As Integer = 0 To 42
            ReSkill = ReSkill & Skills(n) & "0000"
        Next
        UpdateSkillData(Character)
    End Sub
End Class
