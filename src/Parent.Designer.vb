<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parent
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parent))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MuEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MuEditorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GameServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommonToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.PointSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.NeedForResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AntiAFKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FixsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MiscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MarlonQuestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttributesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AttackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Season3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommonToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebZenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BloodCastleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChaosCastleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CryWolfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.FireDragonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RingEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.SkyEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Level1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Level2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Level3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Level4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IllusionTempleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.BlueEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.HalloweenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HappyHourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MiscToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DropToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ChaosMachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.JewelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PotionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PriestDevinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SkillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KnightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SummonerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SQLAddsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.SkillTreeFieldsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MuEditorToolStripMenuItem, Me.GameServerToolStripMenuItem, Me.CommonToolStripMenuItem, Me.Season3ToolStripMenuItem, Me.EventsToolStripMenuItem, Me.ItemsToolStripMenuItem, Me.QuestsToolStripMenuItem, Me.CommandsToolStripMenuItem, Me.SkillsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(799, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigToolStripMenuItem2, Me.ToolStripSeparator16, Me.SQLAddsToolStripMenuItem, Me.ToolStripSeparator17, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ConfigToolStripMenuItem2
        '
        Me.ConfigToolStripMenuItem2.Name = "ConfigToolStripMenuItem2"
        Me.ConfigToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ConfigToolStripMenuItem2.Text = "&Config"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'MuEditorToolStripMenuItem
        '
        Me.MuEditorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MuEditorToolStripMenuItem1})
        Me.MuEditorToolStripMenuItem.Name = "MuEditorToolStripMenuItem"
        Me.MuEditorToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.MuEditorToolStripMenuItem.Text = "&MuEditor"
        '
        'MuEditorToolStripMenuItem1
        '
        Me.MuEditorToolStripMenuItem1.Name = "MuEditorToolStripMenuItem1"
        Me.MuEditorToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.MuEditorToolStripMenuItem1.Text = "&Mu Editor"
        '
        'GameServerToolStripMenuItem
        '
        Me.GameServerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionToolStripMenuItem, Me.VipToolStripMenuItem, Me.ResetToolStripMenuItem, Me.ToolStripSeparator1, Me.AntiAFKToolStripMenuItem})
        Me.GameServerToolStripMenuItem.Name = "GameServerToolStripMenuItem"
        Me.GameServerToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.GameServerToolStripMenuItem.Text = "&GameServer"
        '
        'ConnectionToolStripMenuItem
        '
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        Me.ConnectionToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ConnectionToolStripMenuItem.Text = "&Connection"
        '
        'VipToolStripMenuItem
        '
        Me.VipToolStripMenuItem.Name = "VipToolStripMenuItem"
        Me.VipToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.VipToolStripMenuItem.Text = "&Vip"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommonToolStripMenuItem2, Me.ToolStripSeparator14, Me.PointSystemToolStripMenuItem, Me.ToolStripSeparator15, Me.NeedForResetToolStripMenuItem})
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ResetToolStripMenuItem.Text = "&Reset"
        '
        'CommonToolStripMenuItem2
        '
        Me.CommonToolStripMenuItem2.Name = "CommonToolStripMenuItem2"
        Me.CommonToolStripMenuItem2.Size = New System.Drawing.Size(160, 22)
        Me.CommonToolStripMenuItem2.Text = "&Common"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(157, 6)
        '
        'PointSystemToolStripMenuItem
        '
        Me.PointSystemToolStripMenuItem.Name = "PointSystemToolStripMenuItem"
        Me.PointSystemToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PointSystemToolStripMenuItem.Text = "&Point System"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(157, 6)
        '
        'NeedForResetToolStripMenuItem
        '
        Me.NeedForResetToolStripMenuItem.Name = "NeedForResetToolStripMenuItem"
        Me.NeedForResetToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.NeedForResetToolStripMenuItem.Text = "&Need For Reset"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(136, 6)
        '
        'AntiAFKToolStripMenuItem
        '
        Me.AntiAFKToolStripMenuItem.Name = "AntiAFKToolStripMenuItem"
        Me.AntiAFKToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AntiAFKToolStripMenuItem.Text = "&AntiAFK"
        '
        'CommonToolStripMenuItem
        '
        Me.CommonToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionToolStripMenuItem, Me.FixsToolStripMenuItem, Me.MiscToolStripMenuItem, Me.ToolStripSeparator2, Me.PointsToolStripMenuItem, Me.AttributesToolStripMenuItem, Me.ToolStripSeparator4, Me.PartyToolStripMenuItem, Me.ToolStripSeparator6, Me.LogsToolStripMenuItem})
        Me.CommonToolStripMenuItem.Name = "CommonToolStripMenuItem"
        Me.CommonToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.CommonToolStripMenuItem.Text = "C&ommon"
        '
        'VersionToolStripMenuItem
        '
        Me.VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
        Me.VersionToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.VersionToolStripMenuItem.Text = "&Version"
        '
        'FixsToolStripMenuItem
        '
        Me.FixsToolStripMenuItem.Name = "FixsToolStripMenuItem"
        Me.FixsToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.FixsToolStripMenuItem.Text = "&Fixs"
        '
        'MiscToolStripMenuItem
        '
        Me.MiscToolStripMenuItem.Name = "MiscToolStripMenuItem"
        Me.MiscToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.MiscToolStripMenuItem.Text = "&Misc"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(130, 6)
        '
        'PointsToolStripMenuItem
        '
        Me.PointsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalToolStripMenuItem, Me.MGToolStripMenuItem, Me.DLToolStripMenuItem, Me.ToolStripSeparator3, Me.MarlonQuestToolStripMenuItem})
        Me.PointsToolStripMenuItem.Name = "PointsToolStripMenuItem"
        Me.PointsToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.PointsToolStripMenuItem.Text = "&Points"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'MGToolStripMenuItem
        '
        Me.MGToolStripMenuItem.Name = "MGToolStripMenuItem"
        Me.MGToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.MGToolStripMenuItem.Text = "MG"
        '
        'DLToolStripMenuItem
        '
        Me.DLToolStripMenuItem.Name = "DLToolStripMenuItem"
        Me.DLToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.DLToolStripMenuItem.Text = "DL"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(146, 6)
        '
        'MarlonQuestToolStripMenuItem
        '
        Me.MarlonQuestToolStripMenuItem.Name = "MarlonQuestToolStripMenuItem"
        Me.MarlonQuestToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.MarlonQuestToolStripMenuItem.Text = "Marlon Quest"
        '
        'AttributesToolStripMenuItem
        '
        Me.AttributesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlockToolStripMenuItem, Me.DefenseToolStripMenuItem, Me.ToolStripSeparator5, Me.AttackToolStripMenuItem})
        Me.AttributesToolStripMenuItem.Name = "AttributesToolStripMenuItem"
        Me.AttributesToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.AttributesToolStripMenuItem.Text = "&Attributes"
        '
        'BlockToolStripMenuItem
        '
        Me.BlockToolStripMenuItem.Name = "BlockToolStripMenuItem"
        Me.BlockToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.BlockToolStripMenuItem.Text = "&Block"
        '
        'DefenseToolStripMenuItem
        '
        Me.DefenseToolStripMenuItem.Name = "DefenseToolStripMenuItem"
        Me.DefenseToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.DefenseToolStripMenuItem.Text = "&Defense"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(146, 6)
        '
        'AttackToolStripMenuItem
        '
        Me.AttackToolStripMenuItem.Name = "AttackToolStripMenuItem"
        Me.AttackToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AttackToolStripMenuItem.Text = "&Attack Speed"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(130, 6)
        '
        'PartyToolStripMenuItem
        '
        Me.PartyToolStripMenuItem.Name = "PartyToolStripMenuItem"
        Me.PartyToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.PartyToolStripMenuItem.Text = "&Party"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(130, 6)
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogsToolStripMenuItem.Text = "&Logs"
        '
        'Season3ToolStripMenuItem
        '
        Me.Season3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommonToolStripMenuItem1})
        Me.Season3ToolStripMenuItem.Name = "Season3ToolStripMenuItem"
        Me.Season3ToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.Season3ToolStripMenuItem.Text = "&Season 3"
        '
        'CommonToolStripMenuItem1
        '
        Me.CommonToolStripMenuItem1.Name = "CommonToolStripMenuItem1"
        Me.CommonToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.CommonToolStripMenuItem1.Text = "&Common"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebZenToolStripMenuItem, Me.ToolStripSeparator9, Me.SkyEventToolStripMenuItem, Me.IllusionTempleToolStripMenuItem, Me.ToolStripSeparator10, Me.BlueEventToolStripMenuItem, Me.ToolStripSeparator11, Me.HalloweenToolStripMenuItem, Me.HappyHourToolStripMenuItem})
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.EventsToolStripMenuItem.Text = "&Events"
        '
        'WebZenToolStripMenuItem
        '
        Me.WebZenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BloodCastleToolStripMenuItem, Me.ChaosCastleToolStripMenuItem, Me.CryWolfToolStripMenuItem, Me.ToolStripSeparator12, Me.FireDragonToolStripMenuItem, Me.RingEventToolStripMenuItem})
        Me.WebZenToolStripMenuItem.Name = "WebZenToolStripMenuItem"
        Me.WebZenToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.WebZenToolStripMenuItem.Text = "&WebZen"
        '
        'BloodCastleToolStripMenuItem
        '
        Me.BloodCastleToolStripMenuItem.Name = "BloodCastleToolStripMenuItem"
        Me.BloodCastleToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.BloodCastleToolStripMenuItem.Text = "&Blood Castle"
        '
        'ChaosCastleToolStripMenuItem
        '
        Me.ChaosCastleToolStripMenuItem.Name = "ChaosCastleToolStripMenuItem"
        Me.ChaosCastleToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ChaosCastleToolStripMenuItem.Text = "&Chaos Castle"
        '
        'CryWolfToolStripMenuItem
        '
        Me.CryWolfToolStripMenuItem.Name = "CryWolfToolStripMenuItem"
        Me.CryWolfToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CryWolfToolStripMenuItem.Text = "&CryWolf"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(145, 6)
        '
        'FireDragonToolStripMenuItem
        '
        Me.FireDragonToolStripMenuItem.Name = "FireDragonToolStripMenuItem"
        Me.FireDragonToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FireDragonToolStripMenuItem.Text = "&Fire Dragon"
        '
        'RingEventToolStripMenuItem
        '
        Me.RingEventToolStripMenuItem.Name = "RingEventToolStripMenuItem"
        Me.RingEventToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.RingEventToolStripMenuItem.Text = "&Ring Event"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(152, 6)
        '
        'SkyEventToolStripMenuItem
        '
        Me.SkyEventToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigToolStripMenuItem1, Me.ToolStripSeparator13, Me.Level1ToolStripMenuItem, Me.Level2ToolStripMenuItem, Me.Level3ToolStripMenuItem, Me.Level4ToolStripMenuItem})
        Me.SkyEventToolStripMenuItem.Name = "SkyEventToolStripMenuItem"
        Me.SkyEventToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SkyEventToolStripMenuItem.Text = "&Sky Event"
        '
        'ConfigToolStripMenuItem1
        '
        Me.ConfigToolStripMenuItem1.Name = "ConfigToolStripMenuItem1"
        Me.ConfigToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.ConfigToolStripMenuItem1.Text = "&Config"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(116, 6)
        '
        'Level1ToolStripMenuItem
        '
        Me.Level1ToolStripMenuItem.Name = "Level1ToolStripMenuItem"
        Me.Level1ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Level1ToolStripMenuItem.Text = "Level 1"
        '
        'Level2ToolStripMenuItem
        '
        Me.Level2ToolStripMenuItem.Name = "Level2ToolStripMenuItem"
        Me.Level2ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Level2ToolStripMenuItem.Text = "Level 2"
        '
        'Level3ToolStripMenuItem
        '
        Me.Level3ToolStripMenuItem.Name = "Level3ToolStripMenuItem"
        Me.Level3ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Level3ToolStripMenuItem.Text = "Level 3"
        '
        'Level4ToolStripMenuItem
        '
        Me.Level4ToolStripMenuItem.Name = "Level4ToolStripMenuItem"
        Me.Level4ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Level4ToolStripMenuItem.Text = "Level 4"
        '
        'IllusionTempleToolStripMenuItem
        '
        Me.IllusionTempleToolStripMenuItem.Name = "IllusionTempleToolStripMenuItem"
        Me.IllusionTempleToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.IllusionTempleToolStripMenuItem.Text = "&Illusion Temple"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(152, 6)
        '
        'BlueEventToolStripMenuItem
        '
        Me.BlueEventToolStripMenuItem.Name = "BlueEventToolStripMenuItem"
        Me.BlueEventToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.BlueEventToolStripMenuItem.Text = "&Blue Event"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(152, 6)
        '
        'HalloweenToolStripMenuItem
        '
        Me.HalloweenToolStripMenuItem.Name = "HalloweenToolStripMenuItem"
        Me.HalloweenToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.HalloweenToolStripMenuItem.Text = "Hallow&een"
        '
        'HappyHourToolStripMenuItem
        '
        Me.HappyHourToolStripMenuItem.Name = "HappyHourToolStripMenuItem"
        Me.HappyHourToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.HappyHourToolStripMenuItem.Text = "&Happy Hour"
        '
        'ItemsToolStripMenuItem
        '
        Me.ItemsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MiscToolStripMenuItem1, Me.DropToolStripMenuItem, Me.ToolStripSeparator7, Me.ChaosMachineToolStripMenuItem, Me.ToolStripSeparator8, Me.JewelsToolStripMenuItem, Me.PotionsToolStripMenuItem, Me.RingsToolStripMenuItem})
        Me.ItemsToolStripMenuItem.Name = "ItemsToolStripMenuItem"
        Me.ItemsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ItemsToolStripMenuItem.Text = "&Items"
        '
        'MiscToolStripMenuItem1
        '
        Me.MiscToolStripMenuItem1.Name = "MiscToolStripMenuItem1"
        Me.MiscToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.MiscToolStripMenuItem1.Text = "M&isc"
        '
        'DropToolStripMenuItem
        '
        Me.DropToolStripMenuItem.Name = "DropToolStripMenuItem"
        Me.DropToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DropToolStripMenuItem.Text = "&Drop"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(154, 6)
        '
        'ChaosMachineToolStripMenuItem
        '
        Me.ChaosMachineToolStripMenuItem.Name = "ChaosMachineToolStripMenuItem"
        Me.ChaosMachineToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ChaosMachineToolStripMenuItem.Text = "Chaos &Machine"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(154, 6)
        '
        'JewelsToolStripMenuItem
        '
        Me.JewelsToolStripMenuItem.Name = "JewelsToolStripMenuItem"
        Me.JewelsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.JewelsToolStripMenuItem.Text = "&Jewels"
        '
        'PotionsToolStripMenuItem
        '
        Me.PotionsToolStripMenuItem.Name = "PotionsToolStripMenuItem"
        Me.PotionsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.PotionsToolStripMenuItem.Text = "&Potions"
        '
        'RingsToolStripMenuItem
        '
        Me.RingsToolStripMenuItem.Name = "RingsToolStripMenuItem"
        Me.RingsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RingsToolStripMenuItem.Text = "&Rings"
        '
        'QuestsToolStripMenuItem
        '
        Me.QuestsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PriestDevinToolStripMenuItem})
        Me.QuestsToolStripMenuItem.Name = "QuestsToolStripMenuItem"
        Me.QuestsToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.QuestsToolStripMenuItem.Text = "&Quests"
        '
        'PriestDevinToolStripMenuItem
        '
        Me.PriestDevinToolStripMenuItem.Name = "PriestDevinToolStripMenuItem"
        Me.PriestDevinToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PriestDevinToolStripMenuItem.Text = "&Priest Devin"
        '
        'CommandsToolStripMenuItem
        '
        Me.CommandsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigToolStripMenuItem})
        Me.CommandsToolStripMenuItem.Name = "CommandsToolStripMenuItem"
        Me.CommandsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.CommandsToolStripMenuItem.Text = "Co&mmands"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ConfigToolStripMenuItem.Text = "&Config"
        '
        'SkillsToolStripMenuItem
        '
        Me.SkillsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WizardToolStripMenuItem, Me.KnightToolStripMenuItem, Me.ElfToolStripMenuItem, Me.SummonerToolStripMenuItem})
        Me.SkillsToolStripMenuItem.Name = "SkillsToolStripMenuItem"
        Me.SkillsToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.SkillsToolStripMenuItem.Text = "Sk&ills"
        '
        'WizardToolStripMenuItem
        '
        Me.WizardToolStripMenuItem.Name = "WizardToolStripMenuItem"
        Me.WizardToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.WizardToolStripMenuItem.Text = "&Wizard"
        '
        'KnightToolStripMenuItem
        '
        Me.KnightToolStripMenuItem.Name = "KnightToolStripMenuItem"
        Me.KnightToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.KnightToolStripMenuItem.Text = "&Knight"
        '
        'ElfToolStripMenuItem
        '
        Me.ElfToolStripMenuItem.Name = "ElfToolStripMenuItem"
        Me.ElfToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ElfToolStripMenuItem.Text = "&Elf"
        '
        'SummonerToolStripMenuItem
        '
        Me.SummonerToolStripMenuItem.Name = "SummonerToolStripMenuItem"
        Me.SummonerToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SummonerToolStripMenuItem.Text = "&Summoner"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DALBEREN ConfigManager"
        '
        'SQLAddsToolStripMenuItem
        '
        Me.SQLAddsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SkillTreeFieldsToolStripMenuItem})
        Me.SQLAddsToolStripMenuItem.Name = "SQLAddsToolStripMenuItem"
        Me.SQLAddsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SQLAddsToolStripMenuItem.Text = "&SQL Adds"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(149, 6)
        '
        'SkillTreeFieldsToolStripMenuItem
        '
        Me.SkillTreeFieldsToolStripMenuItem.Name = "SkillTreeFieldsToolStripMenuItem"
        Me.SkillTreeFieldsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SkillTreeFieldsToolStripMenuItem.Text = "&Skill Tree Fields"
        '
        'Parent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 500)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Parent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DALBEREN ConfigManager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Season3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkillsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AntiAFKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PointsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarlonQuestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttributesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AttackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CommonToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DropToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChaosMachineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JewelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PotionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriestDevinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KnightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummonerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebZenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IllusionTempleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkyEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HappyHourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BloodCastleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChaosCastleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CryWolfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FireDragonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RingEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfigToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Level1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Level2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Level3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Level4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HalloweenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommonToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PointSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeedForResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MuEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuEditorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents SQLAddsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkillTreeFieldsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
End Class
