''' <summary>
''' The Mu Editor run from Parent as a user runs it, against the SQL Server stand-in: MuEditor >
''' Mu Editor opens Main, whose buttons open the other windows.
''' </summary>
<TestFixture>
Public Class MuEditorTests
    Inherits SqlServerTests

    ''' <summary>
    ''' Set by Open to the window the menu click shows; every test then drives this form's controls.
    ''' </summary>
    Private Main As GalbeRex.Main

    ''' <summary>Opens the Mu Editor and chooses the account and character, if given.</summary>
    Private Function Open(Optional ByVal Account As String = Nothing, Optional ByVal Character As String = Nothing) As List(Of String)
        ' Parent is shown before its menu item is clicked; the texts returned are those of the
        ' boxes that click opens, such as the install notice on the first open.
        GalbeRex.My.Forms.Parent.Show()
        Dim Texts As List(Of String) = Click(GalbeRex.My.Forms.Parent.MuEditorToolStripMenuItem1)
        Main = GalbeRex.My.Forms.Main
        ' The account is chosen before the character because choosing it fills ComboBox2, and a
        ' Nothing argument leaves the box with no selection.
        Main.ComboBox1.SelectedItem = Account
        Main.ComboBox2.SelectedItem = Character
        Return Texts
    End Function

    ''' <summary>Clicks, answering OK to every question; the texts of the message boxes.</summary>
    Private Function Click(ByVal Item As Object) As List(Of String)
        ' Item is Object and late bound, so PerformClick works on a Button and on a
        ' ToolStripMenuItem alike.
        Return Dialogs.Answer(DialogResult.OK, Sub() Item.PerformClick())
    End Function

    ''' <summary>
    ''' Combo and list box items are plain values, while the text boxes are controls whose Text is
    ''' wanted, so one helper reads both kinds.
    ''' </summary>
    Private Shared Function Texts(ByVal Boxes As IEnumerable) As String()
        Return Boxes.Cast(Of Object).Select(Function(Box) If(TypeOf Box Is Control, CType(Box, Control).Text, Box.ToString())).ToArray()
    End Function

    <Test>
    Public Sub AccountsAndCharactersAreListed()
        ' The second Open at the end of this test shows that the install notice appears only once.
        Assert.AreEqual({"DALBEREN Mu Editor Installed"}, Open())
        Assert.AreEqual({"test1", "test2"}, Texts(Main.ComboBox1.Items))
        Main.ComboBox1.SelectedItem = "test1"
        Assert.AreEqual({"Knight1", "Wizard1"}, Texts(Main.ComboBox2.Items))
        Main.Close()
        Assert.IsEmpty(Open(), "installed once only")
    End Sub

    <Test>
    Public Sub ACharacterIsLoadedEditedAndSaved()
        Open("test1", "Wizard1")
        Assert.IsEmpty(Click(Main.Button4))
        Dim EditChr As GalbeRex.EditChr = GalbeRex.My.Forms.EditChr
        Dim Boxes As TextBox() = {EditChr.TextBox1, EditChr.TextBox2, EditChr.TextBox3, EditChr.TextBox4, EditChr.TextBox5, EditChr.TextBox6, EditChr.TextBox7, EditChr.TextBox8, EditChr.TextBox9, EditChr.TextBox10, EditChr.TextBox11, EditChr.TextBox12, EditChr.TextBox13, EditChr.TextBox14, EditChr.TextBox15, EditChr.TextBox16, EditChr.TextBox17, EditChr.TextBox18}
        Assert.AreEqual({"150", "5", "2500000", "30", "40", "50", "400", "0", "60", "60", "3", "0", "0", "3", "175", "110", "100000", "2"}, Texts(Boxes))
        Assert.IsTrue(EditChr.RadioButton6.Checked, "class 1, Soul Master")
        Assert.IsTrue(EditChr.RadioButton14.Checked, "CtlCode 0")
        Assert.AreEqual({"FE", "B0"}, {EditChr.ComboBox1.Text, EditChr.ComboBox2.Text})

        ' After saving, the window is closed and opened again, so the asserted values come back
        ' from the database and not from the form still on screen.
        EditChr.TextBox1.Text = "151"
        EditChr.TextBox14.Text = "7"
        EditChr.TextBox18.Text = "3"
        EditChr.RadioButton9.Checked = True
        EditChr.RadioButton18.Checked = True
        EditChr.ComboBox1.Text = "EA"
        EditChr.ComboBox2.Text = "BA"
        Assert.AreEqual({"Character Changed"}, Click(EditChr.Button1))
        EditChr.Close()
        Click(Main.Button4)
        ' Closing disposed the old window, and My.Forms hands out a new default instance, so the
        ' variable is fetched again.
        EditChr = GalbeRex.My.Forms.EditChr
        Assert.AreEqual({"151", "5", "2500000", "7", "3"}, {EditChr.TextBox1.Text, EditChr.TextBox2.Text, EditChr.TextBox3.Text, EditChr.TextBox14.Text, EditChr.TextBox18.Text})
        Assert.IsTrue(EditChr.RadioButton9.Checked, "class 2, Grand Master")
        Assert.IsTrue(EditChr.RadioButton18.Checked, "CtlCode 17")
        Assert.AreEqual({"EA", "BA"}, {EditChr.ComboBox1.Text, EditChr.ComboBox2.Text})

        ' A second save with only the face changed checks that a lone change is kept as well.
        EditChr.ComboBox2.Text = "B1"
        Click(EditChr.Button1)
        EditChr.Close()
        Click(Main.Button4)
        Assert.AreEqual("B1", GalbeRex.My.Forms.EditChr.ComboBox2.Text, "face 177")
    End Sub

    <Test>
    Public Sub EditCharacterWithNoCharacterChosenShowsAnEmptyWindow()
        Open("test1")
        Assert.IsEmpty(Click(Main.Button4))
        Dim EditChr As GalbeRex.EditChr = GalbeRex.My.Forms.EditChr
        Assert.IsTrue(EditChr.Visible)
        Assert.AreEqual("", EditChr.TextBox1.Text)
        Assert.IsTrue(EditChr.RadioButton1.Checked And EditChr.RadioButton14.Checked, "class 0 and CtlCode 0")
    End Sub

    <Test>
    Public Sub AnAccountIsAddedEditedAndDeleted()
        Open()
        Click(Main.Button1)
        Dim AddAccount As GalbeRex.AddAccount = GalbeRex.My.Forms.AddAccount
        AddAccount.TextBox1.Text = "new1"
        AddAccount.TextBox2.Text = "pw1"
        AddAccount.TextBox3.Text = "Newbie"
        AddAccount.TextBox4.Text = "new@mail"
        Assert.AreEqual({"Account Inserted"}, Click(AddAccount.Button1))
        Assert.AreEqual({"new1", "test1", "test2"}, Texts(Main.ComboBox1.Items))

        Main.ComboBox1.SelectedItem = "new1"
        Click(Main.Button2)
        AddAccount = GalbeRex.My.Forms.AddAccount
        Assert.AreEqual({"new1", "pw1", "Newbie", "new@mail"}, {AddAccount.TextBox1.Text, AddAccount.TextBox2.Text, AddAccount.TextBox3.Text, AddAccount.TextBox4.Text})
        AddAccount.TextBox3.Text = "Renamed"
        ' The password box is emptied, yet the query below still reads pw1, so an empty password
        ' leaves the stored one unchanged.
        AddAccount.TextBox2.Text = ""
        Assert.AreEqual({"Account Updated"}, Click(AddAccount.Button1))
        Assert.AreEqual({"Renamed pw1"}, Query("SELECT memb_name || ' ' || memb__pwd FROM MEMB_INFO WHERE memb___id = 'new1'"))

        Main.ComboBox1.SelectedItem = "new1"
        ' Answering Cancel shows only the question and deletes nothing; the next click, answered
        ' OK, shows the question and then the result.
        Assert.AreEqual({"Delete account new1?"}, Dialogs.Answer(DialogResult.Cancel, Sub() Main.Button3.PerformClick()))
        Assert.AreEqual({"Delete account new1?", "Account Deleted"}, Click(Main.Button3))
        Assert.AreEqual({"test1", "test2"}, Texts(Main.ComboBox1.Items))
    End Sub

    <Test>
    Public Sub ACharacterIsAddedAndDeleted()
        Open("test2")
        Main.TextBox1.Text = "Lord2"
        Main.ComboBox3.SelectedItem = "Dark Lord"
        Assert.AreEqual({"Player Added"}, Click(Main.Button6))
        Assert.AreEqual({"Elf1", "Lord2"}, Texts(Main.ComboBox2.Items))
        ' Read straight from the table: choosing Dark Lord stores Class 64.
        Assert.AreEqual({"64"}, Query("SELECT Class FROM Character WHERE Name = 'Lord2'"))
        Main.ComboBox2.SelectedItem = "Lord2"
        Assert.AreEqual({"Delete character Lord2?", "Character Deleted"}, Click(Main.Button5))
        Assert.AreEqual({"Elf1"}, Texts(Main.ComboBox2.Items))
    End Sub

    <Test>
    Public Sub FindListsCharactersAndAccountsByPrefix()
        Open()
        Click(Main.Button8)
        Dim Find As GalbeRex.Find = GalbeRex.My.Forms.Find
        Find.TextBox1.Text = "K"
        Click(Find.Button1)
        ' Prefix K in character mode finds only Knight1, listed with its account in the first
        ' column and the character in the second.
        Assert.AreEqual({"test1 Knight1"}, Find.ListView1.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text & " " & Item.SubItems(1).Text).ToArray())
        ' RadioButton2 switches the search to accounts, so the prefix test matches both accounts.
        Find.RadioButton2.Checked = True
        Find.TextBox1.Text = "test"
        Click(Find.Button1)
        Assert.AreEqual({"test1", "test2"}, Find.ListView1.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).ToArray())
    End Sub

    <Test>
    Public Sub SkillsAreListedAddedRemovedAndSaved()
        Open("test1", "Wizard1")
        Assert.IsEmpty(Click(Main.Button7))
        Dim Skill As GalbeRex.Skill = GalbeRex.My.Forms.Skill
        Assert.AreEqual({"Dark Wizard", "Dark Knight", "Fairy Elf", "Magic Gladiator", "Dark Lord", "Summoner"}, Texts(Skill.ComboBox1.Items))
        Assert.AreEqual({"Poison", "Lightning", "Energy Ball"}, Texts(Skill.ListBox1.Items))
        Skill.ComboBox1.SelectedItem = "Dark Lord"
        Assert.AreEqual({"Force", "Fire Burst", "Earthshake", "Summon", "Critical Damage Increase", "Electric Spike", "Fire Scream"}, Texts(Skill.ComboBox2.Items))
        Skill.ComboBox2.SelectedItem = "Fire Scream"
        ' Fire Scream is appended and then the entry at index 1, Lightning, is removed, which
        ' gives the list asserted next.
        Click(Skill.Button1)
        Skill.ListBox1.SelectedIndex = 1
        Click(Skill.Button2)
        Assert.AreEqual({"Poison", "Energy Ball", "Fire Scream"}, Texts(Skill.ListBox1.Items))
        Assert.AreEqual({"Skills Updated"}, Click(Skill.Button3))
        ' Reopening the skill window shows the list as the database now holds it; the last assert
        ' reads the saved skill data itself through the fixture's Skills.
        Click(Main.Button7)
        Assert.AreEqual({"Poison", "Energy Ball", "Fire Scream"}, Texts(GalbeRex.My.Forms.Skill.ListBox1.Items))
        Assert.AreEqual({"01", "FF", "11", "4E"}, Skills.Take(4).ToArray())
    End Sub
End Class
