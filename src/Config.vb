''' <summary>
''' Edits the two paths: Load shows them, and a confirmed save writes them to Config.ini, sets
''' IsFirstRun to 0 and updates the shared variables.
''' </summary>
Public Class Config

    Private Sub Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = MuOnlineDALBEREN
        TextBox2.Text = GameServerDALBEREN
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If MsgOk("Save changes on " & Me.Text & "?", My.Application.Info.Title) = False Then Exit Sub
        WritePrivateProfileString("Connection", "MuOnlineDALBEREN", TextBox1.Text, Path)
        WritePrivateProfileString("Connection", "GameServerDALBEREN", TextBox2.Text, Path)
        WritePrivateProfileString("Misc", "IsFirstRun", "0", Path)
        MuOnlineDALBEREN = TextBox1.Text
        GameServerDALBEREN = TextBox2.Text
        ' This must come after the new GameServerDALBEREN is set, since LoadSCFdbManagerIni reads
        ' the ini file under that path.
        LoadSCFdbManagerIni()
        Me.Close()
    End Sub
End Class
