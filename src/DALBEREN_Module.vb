''' <summary>
''' Settings and helpers shared by every window: the program's own Config.ini, the game server's
''' folders, the SQL connection settings and the way child windows are opened.
''' </summary>
Module DALBEREN_Module
    ''' <summary>
    ''' SQL connection settings, read from [SQL] of GameServerDALBEREN &amp; DALBEREN_dbManager.
    ''' </summary>
    Structure DataSQL
        Dim dbHost As String
        Dim dbUser As String
        Dim dbPassword As String
        Dim dbMe As String
        Dim dbMu As String
        Dim dbReset As String
        Dim IsSQL2005 As String
        Dim IsMD5 As String
    End Structure

    Public Path As String = Application.StartupPath & "\Config.ini"
    Public MuOnlineDALBEREN As String
    Public GameServerDALBEREN As String
    Public SCFSQLConnection As DataSQL

    Public Const DALBEREN_WzEvents As String = "\DALBEREN_WzEvents.ini"
    Public Const DALBEREN_Vip As String = "\DALBEREN_Vip.ini"
    Public Const DALBEREN_dbManager As String = "\DALBEREN_dbManager.ini"

    Public Sub LoadSCFdbManagerIni()
        Dim File As String = GameServerDALBEREN & DALBEREN_dbManager
        SCFSQLConnection.dbHost = ReadIni("SQL", "dbHost", "(local)", File)
        SCFSQLConnection.dbUser = ReadIni("SQL", "dbUser", "sa", File)
        SCFSQLConnection.dbPassword = ReadIni("SQL", "dbPassword", "", File)
        SCFSQLConnection.dbMe = ReadIni("SQL", "dbMe", "MuOnline", File)
        SCFSQLConnection.dbMu = ReadIni("SQL", "dbMu", "MuOnline", File)
        SCFSQLConnection.dbReset = ReadIni("SQL", "dbReset", "Resets", File)
        SCFSQLConnection.IsSQL2005 = ReadIni("SQL", "IsSQL2005", "0", File)
        SCFSQLConnection.IsMD5 = ReadIni("SQL", "IsMD5", "0", File)
    End Sub

    Public Function ReadIni(ByVal Section As String, ByVal Key As String, ByVal [Default] As String, ByVal File As String) As String
        Dim Buffer As New System.Text.StringBuilder(255)
        Dim Length As Integer = GetPrivateProfileString(Section, Key, [Default], Buffer, Buffer.Capacity, File)
        Return Buffer.ToString(0, Length)
    End Function

    ''' <summary>
    ''' An OK/Cancel question; True when OK is chosen.
    ''' </summary>
    Public Function MsgOk(ByVal Prompt As String, ByVal Title As String) As Boolean
        Return MsgBox(Prompt, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Title) = MsgBoxResult.Ok
    End Function

    ''' <summary>
    ''' Opens Child as an MDI child of Parent, brought to the front when it is open already, or
    ''' with Modal as a dialog.
    ''' </summary>
    Public Sub ChildShow(ByVal Parent As Form, ByVal Child As Form, ByVal Modal As Boolean)
        If Modal Then
            Child.ShowDialog(Parent)
        Else
            Child.MdiParent = Parent
            Child.Show()
            Child.Activate()
        End If
    End Sub

    Public Sub ChildPoints(ByVal Parent As Form, ByVal Clase As Integer, ByVal Quest As Integer)
        Points.Clase = Clase
        Points.Quest = Quest
        ChildShow(Parent, Points, False)
    End Sub

    Public Sub ChildSkyLevels(ByVal Parent As Form, ByVal Level As Integer)
        SkyLevels.Level = Level
        SkyLevels.Text = "Level " & Level
        ChildShow(Parent, SkyLevels, False)
    End Sub
End Module
