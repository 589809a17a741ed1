''' <summary>
''' The main window of the editor, from which every other screen is reached: most menu handlers open
''' one child form by passing this form and that child to ChildShow with False. ChildPoints and
''' ChildSkyLevels are used instead where one screen serves several menu items told apart by
''' numbers. On load it reads connection values and a first-run flag from the INI file at Path, runs
''' LoadSCFdbManagerIni, and opens the Config form when the flag is "1". Minimizing hides the window
''' behind a tray icon, and clicking that icon restores it maximized. The Skill Tree Fields item
''' calls SQLAdds directly and opens no form.
''' </summary>
Public Class Parent

    'File
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    'GameServer
    Private Sub ConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionToolStripMenuItem.Click
        ' Each GameServer handler makes the same call with the same arguments, Me and False, so
        ' only the child form differs between menu items.
        ChildShow(Me, Connect, False)
    End Sub
    Private Sub VipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VipToolStripMenuItem.Click
        ChildShow(Me, VIP, False)
    End Sub
    Private Sub CommonToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommonToolStripMenuItem2.Click
        ChildShow(Me, ResetCommon, False)
    End Sub
    Private Sub PointSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointSystemToolStripMenuItem.Click
        ChildShow(Me, SystemPoints, False)
    End Sub
    Private Sub NeedForResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeedForResetToolStripMenuItem.Click
        ChildShow(Me, Need4Reset, False)
    End Sub
    Private Sub AntiAFKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiAFKToolStripMenuItem.Click
        ChildShow(Me, AntiAFK, False)
    End Sub

    'Common
    Private Sub VersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionToolStripMenuItem.Click
        ChildShow(Me, Version, False)
    End Sub
    Private Sub FixsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixsToolStripMenuItem.Click
        ChildShow(Me, CommonFix, False)
    End Sub
    Private Sub MiscToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiscToolStripMenuItem.Click
        ChildShow(Me, MiscCommon, False)
    End Sub
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        ' Normal, MG, DL and Marlon Quest share ChildPoints and differ only in the two numbers
        ' passed: 0,0 here, then 3,0, 4,0 and 0,2, so Marlon Quest is the only one that sets the
        ' third argument.
        ChildPoints(Me, 0, 0)
    End Sub
    Private Sub MGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MGToolStripMenuItem.Click
        ChildPoints(Me, 3, 0)
    End Sub
    Private Sub DLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DLToolStripMenuItem.Click
        ChildPoints(Me, 4, 0)
    End Sub
    Private Sub MarlonQuestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarlonQuestToolStripMenuItem.Click
        ChildPoints(Me, 0, 2)
    End Sub
    Private Sub BlockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockToolStripMenuItem.Click
        ' The remaining Common items go back to ChildShow with one fixed form each, like the
        ' GameServer section.
        ChildShow(Me, Block, False)
    End Sub
    Private Sub DefenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefenseToolStripMenuItem.Click
        ChildShow(Me, Defense, False)
    End Sub
    Private Sub AttackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttackToolStripMenuItem.Click
        ChildShow(Me, Speed, False)
    End Sub
    Private Sub PartyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartyToolStripMenuItem.Click
        ChildShow(Me, Party, False)
    End Sub
    Private Sub LogsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogsToolStripMenuItem.Click
        ChildShow(Me, Log, False)
    End Sub

    'Season3
    Private Sub CommonToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommonToolStripMenuItem1.Click
        ' This is the only Season3 item, and it opens the Season3 form.
        ChildShow(Me, Season3, False)
    End Sub

    'Items
    Private Sub MiscToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiscToolStripMenuItem1.Click
        ' Every Items handler opens its own form through ChildShow with False.
        ChildShow(Me, ItemMisc, False)
    End Sub
    Private Sub DropToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropToolStripMenuItem.Click
        ChildShow(Me, Drop, False)
    End Sub
    Private Sub ChaosMachineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChaosMachineToolStripMenuItem.Click
        ChildShow(Me, ChaosMachine, False)
    End Sub
    Private Sub JewelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JewelsToolStripMenuItem.Click
        ChildShow(Me, Jewels, False)
    End Sub
    Private Sub PotionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PotionsToolStripMenuItem.Click
        ChildShow(Me, Potions, False)
    End Sub
    Private Sub RingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RingsToolStripMenuItem.Click
        ChildShow(Me, Rings, False)
    End Sub

    'Quests
    Private Sub PriestDevinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriestDevinToolStripMenuItem.Click
        ChildShow(Me, Devin, False)
    End Sub

    'Commands
    Private Sub ConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigToolStripMenuItem.Click
        ' The Config item under Commands opens the Commands form, not the Config form, which has
        ' its own handler further down.
        ChildShow(Me, Commands, False)
    End Sub

    'Skills
    Private Sub WizardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WizardToolStripMenuItem.Click
        ' Each character class has its own skills form, so adding a class means adding both a menu
        ' item and a handler like these.
        ChildShow(Me, WSkills, False)
    End Sub
    Private Sub KnightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KnightToolStripMenuItem.Click
        ChildShow(Me, KSkills, False)
    End Sub
    Private Sub ElfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElfToolStripMenuItem.Click
        ChildShow(Me, ESkills, False)
    End Sub
    Private Sub SummonerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummonerToolStripMenuItem.Click
        ChildShow(Me, SSkills, False)
    End Sub

    'Events
    Private Sub BloodCastleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BloodCastleToolStripMenuItem.Click
        ' The event handlers follow the same pattern, one child form per menu item.
        ChildShow(Me, BC, False)
    End Sub
    Private Sub ChaosCastleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChaosCastleToolStripMenuItem.Click
        ChildShow(Me, CC, False)
    End Sub
    Private Sub CryWolfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CryWolfToolStripMenuItem.Click
        ChildShow(Me, CW, False)
    End Sub
    Private Sub FireDragonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FireDragonToolStripMenuItem.Click
        ChildShow(Me, Fire, False)
    End Sub
    Private Sub RingEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RingEventToolStripMenuItem.Click
        ChildShow(Me, Ring, False)
    End Sub
    Private Sub IllusionTempleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IllusionTempleToolStripMenuItem.Click
        ChildShow(Me, IllusionTemple, False)
    End Sub
    Private Sub BlueEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueEventToolStripMenuItem.Click
        ChildShow(Me, BlueEvent, False)
    End Sub
    Private Sub HalloweenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HalloweenToolStripMenuItem.Click
        ChildShow(Me, Halloween, False)
    End Sub
    Private Sub HappyHourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HappyHourToolStripMenuItem.Click
        ChildShow(Me, HappyHour, False)
    End Sub

    'Sky Event
    Private Sub ConfigToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigToolStripMenuItem1.Click
        ' The Sky Event config opens one shared form, while the four level items below all go
        ' through ChildSkyLevels.
        ChildShow(Me, SkyCommon, False)
    End Sub
    Private Sub Level1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level1ToolStripMenuItem.Click
        ' The level items pass their own number, 1 to 4, as the second argument, so one routine
        ' serves all four levels.
        ChildSkyLevels(Me, 1)
    End Sub
    Private Sub Level2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level2ToolStripMenuItem.Click
        ChildSkyLevels(Me, 2)
    End Sub
    Private Sub Level3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level3ToolStripMenuItem.Click
        ChildSkyLevels(Me, 3)
    End Sub
    Private Sub Level4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level4ToolStripMenuItem.Click
        ChildSkyLevels(Me, 4)
    End Sub

    'Help
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim Msg As String
        Msg = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & vbCrLf & vbCrLf _
            & My.Application.Info.Copyright & vbCrLf & vbCrLf & "by [DALBEREN] Northwind Crew"
        ' OkOnly gives the box a single button, so it only informs and returns nothing the handler
        ' uses.
        MsgBox(Msg, MsgBoxStyle.OkOnly, "About")
    End Sub


    Private Sub ConfigToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigToolStripMenuItem2.Click
        ' This is the same Config form that Parent_Load opens on its own when IsFirstRun is "1".
        ChildShow(Me, Config, False)
    End Sub

    Private Sub Parent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Setting Cancel to False lets a normal window close go ahead. The Exit menu item uses
        ' End, which stops the process at once without raising this event.
        e.Cancel = False
    End Sub

    Private Sub Parent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Error Resume Next makes any failing ReadIni call, or a failing LoadSCFdbManagerIni,
        ' skip only that statement, so the form still opens.
        On Error Resume Next
        ' If the IsFirstRun read fails, IsFirstRun stays empty, which never equals "1", so setup
        ' does not open.
        Dim IsFirstRun As String = ""
        ' The two connection values are read into shared variables with an empty default passed,
        ' and the Connection section is read before the Misc flag and LoadSCFdbManagerIni.
        MuOnlineDALBEREN = ReadIni("Connection", "MuOnlineDALBEREN", "", Path)
        GameServerDALBEREN = ReadIni("Connection", "GameServerDALBEREN", "", Path)

        ' The default passed here is "0", so a missing IsFirstRun key also keeps the setup form
        ' closed.
        IsFirstRun = ReadIni("Misc", "IsFirstRun", "0", Path)
        LoadSCFdbManagerIni()
        ' This check comes after LoadSCFdbManagerIni, so Config opens only once both INI reads
        ' have been tried.
        If IsFirstRun = "1" Then ChildShow(Me, Config, False)
    End Sub

    Private Sub MuEditorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuEditorToolStripMenuItem1.Click
        ' The Main form is opened through the same ChildShow call as the other editors.
        ChildShow(Me, Main, False)
    End Sub

    'Minimize to System Tray
    Private Sub Parent_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize fires on every size change, but only the Minimized state hides the window;
        ' maximizing or dragging the edges does nothing here.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
            ' The tray icon becomes visible as the window hides, so the user has something to
            ' click to bring it back.
            NotifyIcon1.Visible = True
        End If
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' Show undoes the Hide from Parent_Resize, and the window comes back maximized whatever
        ' size it had before it was minimized.
        ShowInTaskbar = True
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
        ' The icon is hidden again so it appears only while the window is hidden.
        NotifyIcon1.Visible = False
    End Sub

    'SQL
    Private Sub SkillTreeFieldsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkillTreeFieldsToolStripMenuItem.Click
        ' This item runs SQLAdds directly instead of opening a child form.
        SQLAdds()
    End Sub
End Class
