''' <summary>
''' The main window and its INI editors, run as a user runs them: Parent opens, a menu item opens
''' the child, and Apply is answered like the question it asks.
''' </summary>
<TestFixture>
Public Class ParentTests
    ''' <summary>
    ''' A fresh folder for each test, made unique by a Guid and deleted in Stop, holds the config
    ''' file and both game folders.
    ''' </summary>
    Private Folder As String
    Private MuOnline As String
    Private GameServer As String

    <SetUp>
    Public Sub Start()
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), "GalbeRex" & Guid.NewGuid().ToString("N"))
        MuOnline = IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "MuOnline")).FullName
        GameServer = IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "GameServer")).FullName
        ' Path is where Config.ini is written and what ReadIni is given in the asserts; it points
        ' at the temporary copy before any form opens.
        Path = Folder & "\Config.ini"
        ' IsFirstRun=0 with both folders set makes Parent open nothing; tests that need a first
        ' run write over this file.
        Write("Config.ini", "[Misc]", "IsFirstRun=0", "[Connection]", "MuOnlineDALBEREN=" & MuOnline, "GameServerDALBEREN=" & GameServer)
    End Sub

    <TearDown>
    Public Sub [Stop]()
        ' Clearing the default instance disposes Parent and its children, so the next test gets a
        ' new Parent and no windows left over from this one.
        GalbeRex.My.Forms.Parent = Nothing
        IO.Directory.Delete(Folder, True)
    End Sub

    Private Sub Write(ByVal Name As String, ByVal ParamArray Lines() As String)
        IO.File.WriteAllLines(IO.Path.Combine(Folder, Name), Lines)
    End Sub

    ''' <summary>
    ''' Returns the active MDI child, which is the window the click just opened.
    ''' </summary>
    Private Function Open(ByVal Item As ToolStripMenuItem) As Form
        GalbeRex.My.Forms.Parent.Show()
        Item.PerformClick()
        Return GalbeRex.My.Forms.Parent.ActiveMdiChild
    End Function

    <Test>
    Public Sub FirstRunOpensConfigOverParent()
        ' Only IsFirstRun=1 is written, with no folders, so Parent opens Config as its single
        ' child.
        Write("Config.ini", "[Misc]", "IsFirstRun=1")
        GalbeRex.My.Forms.Parent.Show()
        Assert.AreSame(GalbeRex.My.Forms.Config, GalbeRex.My.Forms.Parent.MdiChildren.Single())
        Assert.That(GalbeRex.My.Forms.Config.Visible)
    End Sub

    <Test>
    Public Sub LaterRunReadsTheFoldersAndOpensNothing()
        GalbeRex.My.Forms.Parent.Show()
        Assert.IsEmpty(GalbeRex.My.Forms.Parent.MdiChildren)
        Assert.AreEqual(MuOnline, MuOnlineDALBEREN)
        Assert.AreEqual(GameServer, GameServerDALBEREN)
    End Sub

    <Test>
    Public Sub ConfigWritesTheFoldersItShows()
        Write("Config.ini", "[Misc]", "IsFirstRun=1")
        ' A dbManager file in the game server folder lets the test check that saving the folders
        ' also reads its SQL host, giving dbHost dbserver.
        IO.File.WriteAllLines(IO.Path.Combine(GameServer, "DALBEREN_dbManager.ini"), {"[SQL]", "dbHost=dbserver"})
        GalbeRex.My.Forms.Parent.Show()
        GalbeRex.My.Forms.Config.TextBox1.Text = MuOnline
        GalbeRex.My.Forms.Config.TextBox2.Text = GameServer
        Dialogs.Answer(DialogResult.OK, Sub() GalbeRex.My.Forms.Config.Button1.PerformClick())
        Assert.AreEqual("0", ReadIni("Misc", "IsFirstRun", "", Path))
        Assert.AreEqual(MuOnline, ReadIni("Connection", "MuOnlineDALBEREN", "", Path))
        Assert.AreEqual(GameServer, ReadIni("Connection", "GameServerDALBEREN", "", Path))
        Assert.AreEqual(GameServer, GameServerDALBEREN)
        Assert.AreEqual("dbserver", SCFSQLConnection.dbHost)
        Assert.IsEmpty(GalbeRex.My.Forms.Parent.MdiChildren)
    End Sub

    <Test>
    Public Sub ConnectShowsAndWritesTheSqlSettings()
        IO.File.WriteAllLines(IO.Path.Combine(GameServer, "DALBEREN_dbManager.ini"), {"[SQL]", "dbHost=dbserver", "dbMu=Mu", "IsMD5=1"})
        Dim Connect As GalbeRex.Connect = Open(GalbeRex.My.Forms.Parent.ConnectionToolStripMenuItem)
        Assert.AreEqual("dbserver", Connect.TextBox1.Text)
        ' The file has no user key, so the form shows sa.
        Assert.AreEqual("sa", Connect.TextBox2.Text)
        Assert.AreEqual("Mu", Connect.TextBox5.Text)
        Assert.IsTrue(Connect.CheckBox2.Checked)
        Assert.IsFalse(Connect.CheckBox1.Checked)
        Connect.TextBox1.Text = "other"
        Connect.CheckBox2.Checked = False
        Dialogs.Answer(DialogResult.OK, Sub() Connect.Button1.PerformClick())
        Dim Ini As String = IO.File.ReadAllText(IO.Path.Combine(GameServer, "DALBEREN_dbManager.ini"))
        StringAssert.Contains("dbHost=other", Ini)
        StringAssert.Contains("IsMD5=0", Ini)
        ' dbReset was not in the file before; saving writes the keys the file lacked, with the
        ' values the form holds.
        StringAssert.Contains("dbReset=Resets", Ini)
        Assert.AreEqual("other", SCFSQLConnection.dbHost)
        Assert.IsTrue(Connect.IsDisposed)
    End Sub

    <Test>
    Public Sub CryWolfLoadsItsKeysAndWritesThemOnApply()
        ' The section and key names are in mixed case and are still found; the value 99 is above
        ' the third box's maximum.
        IO.File.WriteAllLines(IO.Path.Combine(MuOnline, "DALBEREN_WzEvents.ini"), {"[cRYwOLF]", "scfcwrewarditem1type=12", "SCFCWRewardItem1Index=150", "SCFCWRewardItem2Type=99"})
        Dim CW As GalbeRex.CW = Open(GalbeRex.My.Forms.Parent.CryWolfToolStripMenuItem)
        Assert.AreEqual(12, CW.NumericUpDown1.Value)
        Assert.AreEqual(150, CW.NumericUpDown2.Value)
        Assert.AreEqual(0, CW.NumericUpDown3.Value, "a value past the box's maximum is skipped")
        CW.NumericUpDown4.Value = 7
        Assert.AreEqual({"Save changes on CryWolf?"}, Dialogs.Answer(DialogResult.OK, Sub() CW.Button1.PerformClick()))
        Dim Ini As String() = IO.File.ReadAllLines(IO.Path.Combine(MuOnline, "DALBEREN_WzEvents.ini"))
        ' Keys come back in the program's own case, the missing Item2Index is added from the box
        ' set to 7, and the skipped 99 becomes the box's 0.
        Assert.AreEqual({"[cRYwOLF]", "SCFCWRewardItem1Type=12", "SCFCWRewardItem1Index=150", "SCFCWRewardItem2Type=0", "SCFCWRewardItem2Index=7"}, Ini)
    End Sub

    <Test>
    Public Sub CancelledApplyWritesNothing()
        Dim CW As GalbeRex.CW = Open(GalbeRex.My.Forms.Parent.CryWolfToolStripMenuItem)
        CW.NumericUpDown1.Value = 3
        Dialogs.Answer(DialogResult.Cancel, Sub() CW.Button1.PerformClick())
        ' No file existed before the test, so a Cancel answer leaves none and keeps the window
        ' open.
        Assert.IsFalse(IO.File.Exists(IO.Path.Combine(MuOnline, "DALBEREN_WzEvents.ini")))
        Assert.IsTrue(CW.Visible)
    End Sub

    <Test>
    Public Sub ResetCommonLoadsItsBoxesAndWritesThemOnApply()
        ' IsResetLog=x is not 1, so its box is unchecked; it is written back as 0, while
        ' ClearInventory, absent here, is written as 1 from CheckBox8.
        IO.File.WriteAllLines(IO.Path.Combine(GameServer, "DALBEREN_Vip.ini"), {"[Reset System]", "DALBERENIsReset=1", "DALBERENResetClearSkills=1", "DALBERENIsResetLog=x"})
        Dim Reset As GalbeRex.ResetCommon = Open(GalbeRex.My.Forms.Parent.CommonToolStripMenuItem2)
        Assert.AreEqual({True, False, False, False, False, False, True, False}, {Reset.CheckBox1.Checked, Reset.CheckBox2.Checked, Reset.CheckBox3.Checked, Reset.CheckBox4.Checked, Reset.CheckBox5.Checked, Reset.CheckBox6.Checked, Reset.CheckBox7.Checked, Reset.CheckBox8.Checked})
        Reset.CheckBox1.Checked = False
        Reset.CheckBox8.Checked = True
        Dialogs.Answer(DialogResult.OK, Sub() Reset.Button1.PerformClick())
        Dim File As String = GameServer & DALBEREN_Vip
        Assert.AreEqual("0", ReadIni("Reset System", "DALBERENIsReset", "", File))
        Assert.AreEqual("0", ReadIni("Reset System", "DALBERENIsResetLog", "", File))
        Assert.AreEqual("1", ReadIni("Reset System", "DALBERENResetClearSkills", "", File))
        Assert.AreEqual("1", ReadIni("Reset System", "DALBERENResetClearInventory", "", File))
    End Sub

    <Test>
    Public Sub EveryMenuItemOpensItsWindow()
        Dim Parent As GalbeRex.Parent = GalbeRex.My.Forms.Parent
        ' These four items are left out of the walk; the About item is tested on its own below.
        Dim Skipped As String() = {"ExitToolStripMenuItem", "AboutToolStripMenuItem", "SkillTreeFieldsToolStripMenuItem", "MuEditorToolStripMenuItem1"}
        Dim Items As New List(Of ToolStripMenuItem)
        Dim Walk As Action(Of ToolStripItemCollection) = Sub(List)
                                                               For Each Item As ToolStripMenuItem In List.OfType(Of ToolStripMenuItem)()
                                                                   ' Only leaf items are collected; Walk calls itself,
                                                                   ' which works because the variable already holds the
                                                                   ' lambda when Walk first runs.
                                                                   If Item.HasDropDownItems Then Walk(Item.DropDownItems) Else If Not Skipped.Contains(Item.Name) Then Items.Add(Item)
                                                               Next
                                                           End Sub
        Walk(Parent.MenuStrip1.Items)
        ' The count pins the menu, so an added or removed item fails here before any window opens.
        Assert.AreEqual(46, Items.Count)
        For Each Item As ToolStripMenuItem In Items
            Dim Child As Form = Open(Item)
            Dim Caption As String = Item.Text.Replace("&", "")
            ' Items under Points share one window titled Points, and Reset Common has a caption of
            ' its own.
            If Item.OwnerItem Is Parent.PointsToolStripMenuItem Then Caption = "Points"
            If Item Is Parent.CommonToolStripMenuItem2 Then Caption = "Reset Common Settings"
            Assert.AreEqual(Caption, Child.Text, Item.Name)
            Assert.AreSame(Parent, Child.MdiParent, Item.Name)
        Next
        ' The walk clicks items in menu order and reuses one default instance per form, so
        ' SkyLevels keeps the level set by the last of its items.
        Assert.AreEqual(4, GalbeRex.My.Forms.SkyLevels.Level)
        Open(Parent.MGToolStripMenuItem)
        Assert.AreEqual({3, 0}, {GalbeRex.My.Forms.Points.Clase, GalbeRex.My.Forms.Points.Quest})
    End Sub

    <Test>
    Public Sub AboutShowsTitleAndVersion()
        GalbeRex.My.Forms.Parent.Show()
        Dim Texts As List(Of String) = Dialogs.Answer(DialogResult.OK, Sub() GalbeRex.My.Forms.Parent.AboutToolStripMenuItem.PerformClick())
        ' The about box is a message box, so Dialogs.Answer both closes it and returns its text.
        StringAssert.StartsWith("GalbeRex" & vbCrLf & "Version 1.0", Texts.Single())
    End Sub
End Class
