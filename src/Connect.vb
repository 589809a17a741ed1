''' <summary>
''' Edits the [SQL] section of DALBEREN_dbManager.ini under the GameServerDALBEREN path. Load fills
''' the boxes from that file, and a confirmed save writes every box back to it. The save then calls
''' LoadSCFdbManagerIni, so SCFSQLConnection holds the new values.
''' </summary>
Public Class Connect

    Private Sub Connect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failed read leaves its box unchanged and the rest still
        ' load; the text defaults match LoadSCFdbManagerIni's.
        On Error Resume Next
        TextBox1.Text = ReadIni("SQL", "dbHost", "(local)", GameServerDALBEREN & DALBEREN_dbManager)
        TextBox2.Text = ReadIni("SQL", "dbUser", "sa", GameServerDALBEREN & DALBEREN_dbManager)
        TextBox3.Text = ReadIni("SQL", "dbPassword", "", GameServerDALBEREN & DALBEREN_dbManager)
        TextBox4.Text = ReadIni("SQL", "dbMe", "MuOnline", GameServerDALBEREN & DALBEREN_dbManager)
        TextBox5.Text = ReadIni("SQL", "dbMu", "MuOnline", GameServerDALBEREN & DALBEREN_dbManager)
        TextBox6.Text = ReadIni("SQL", "dbReset", "Resets", GameServerDALBEREN & DALBEREN_dbManager)
        ' These two flags default to an empty string here, and Val("") is 0, so a missing key
        ' leaves the box unchecked, as the module's default of "0" does.
        CheckBox1.Checked = Val(ReadIni("SQL", "IsSQL2005", "", GameServerDALBEREN & DALBEREN_dbManager))
        CheckBox2.Checked = Val(ReadIni("SQL", "IsMD5", "", GameServerDALBEREN & DALBEREN_dbManager))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If MsgOk("Save changes on " & Me.Text & "?", My.Application.Info.Title) = False Then Exit Sub
        WritePrivateProfileString("SQL", "dbHost", TextBox1.Text, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "dbUser", TextBox2.Text, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "dbPassword", TextBox3.Text, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "dbMe", TextBox4.Text, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "dbMu", TextBox5.Text, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "dbReset", TextBox6.Text, GameServerDALBEREN & DALBEREN_dbManager)
        ' Val of a checked box's True gives -1, which Math.Abs turns into 1, and an unchecked box
        ' gives 0, so the file holds 1 or 0 for the loader's Val to read back.
        WritePrivateProfileString("SQL", "IsSQL2005", Math.Abs(Val(CheckBox1.Checked)).ToString, GameServerDALBEREN & DALBEREN_dbManager)
        WritePrivateProfileString("SQL", "IsMD5", Math.Abs(Val(CheckBox2.Checked)).ToString, GameServerDALBEREN & DALBEREN_dbManager)
        LoadSCFdbManagerIni()
        Me.Close()
    End Sub
End Class
