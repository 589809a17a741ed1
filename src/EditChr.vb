''' <summary>
''' Saves the character editor's values. The button builds a new DataChar in PJ from the boxes and
''' the checked radio buttons, then passes the name that Main stored in Character to
''' SetCharacterData.
''' </summary>
Public Class EditChr
    ' The character loaded into this window (set by Main).
    Public Character As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The boxes follow GetCharacterData's columns; the radio buttons and combo boxes are the
        ' reverse of its Select Case blocks.
        Dim Classes As RadioButton() = {RadioButton1, RadioButton6, RadioButton9, RadioButton2, RadioButton7, RadioButton10, RadioButton3, RadioButton8, RadioButton11, RadioButton4, RadioButton12, RadioButton5, RadioButton13, RadioButton19, RadioButton20, RadioButton21}
        ' ClassCodes pairs with Classes by index: for example the fourth button, RadioButton2,
        ' gives 16. If several are checked, the last one in the array wins, and if none is, Clase
        ' is not set.
        Dim ClassCodes As Integer() = {0, 1, 2, 16, 17, 18, 32, 33, 34, 48, 50, 64, 66, 80, 81, 82}
        Dim CtlCodes As RadioButton() = {RadioButton14, RadioButton17, RadioButton16, RadioButton18, RadioButton15}
        Dim CtlCodeValues As Integer() = {0, 1, 8, 17, 32}
        PJ = New DataChar
        ' Val reads the leading number and ignores the rest, so "12abc" gives 12 and an empty box
        ' gives 0.
        PJ.Level = Val(TextBox1.Text)
        PJ.LevelUpPoint = Val(TextBox2.Text)
        PJ.Experience = Val(TextBox3.Text)
        PJ.Strength = Val(TextBox4.Text)
        PJ.Dexterity = Val(TextBox5.Text)
        PJ.Vitality = Val(TextBox6.Text)
        PJ.Energy = Val(TextBox7.Text)
        PJ.Leadership = Val(TextBox8.Text)
        PJ.Life = Val(TextBox9.Text)
        PJ.Mana = Val(TextBox10.Text)
        PJ.PKLevel = Val(TextBox11.Text)
        PJ.PKCount = Val(TextBox12.Text)
        PJ.PKTime = Val(TextBox13.Text)
        PJ.Map = Val(TextBox14.Text)
        PJ.X = Val(TextBox15.Text)
        PJ.Y = Val(TextBox16.Text)
        PJ.Zen = Val(TextBox17.Text)
        PJ.Resets = Val(TextBox18.Text)
        For i As Integer = 0 To Classes.Length - 1
            If Classes(i).Checked Then PJ.Clase = ClassCodes(i)
        Next
        For i As Integer = 0 To CtlCodes.Length - 1
            If CtlCodes(i).Checked Then PJ.CtlCode = CtlCodeValues(i)
        Next
        ' The quest fields take the combo boxes' text, not their selected index.
        PJ.Quest = ComboBox1.Text
        PJ.QuestS3 = ComboBox2.Text
        SetCharacterData(Character)
    End Sub
End Class
