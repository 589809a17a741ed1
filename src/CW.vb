''' <summary>
''' Edits two CryWolf reward items, each stored as a type and an index in the INI file at
''' MuOnlineDALBEREN &amp; DALBEREN_WzEvents. Loading fills the four spinners from those keys, and
''' Button1 writes them back after a confirmation, then closes the form.
''' </summary>
Public Class CW

    Private Sub CW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An out-of-range value (type above 15, index above 511) throws from Value; Resume Next
        ' skips that key, leaving it 0, and loads the rest. A missing key reads as "", which Val
        ' turns into 0.
        On Error Resume Next
        NumericUpDown1.Value = Val(ReadIni("CryWolf", "SCFCWRewardItem1Type", "", MuOnlineDALBEREN & DALBEREN_WzEvents))
        NumericUpDown2.Value = Val(ReadIni("CryWolf", "SCFCWRewardItem1Index", "", MuOnlineDALBEREN & DALBEREN_WzEvents))
        NumericUpDown3.Value = Val(ReadIni("CryWolf", "SCFCWRewardItem2Type", "", MuOnlineDALBEREN & DALBEREN_WzEvents))
        NumericUpDown4.Value = Val(ReadIni("CryWolf", "SCFCWRewardItem2Index", "", MuOnlineDALBEREN & DALBEREN_WzEvents))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Declining leaves both the file and the form as they were.
        If MsgOk("Save changes on " & Me.Text & "?", My.Application.Info.Title) = False Then Exit Sub
        ' Under Resume Next, a failed write does not stop the remaining writes or the close. Each
        ' value goes out as decimal text, which Val reads back on the next load.
        WritePrivateProfileString("CryWolf", "SCFCWRewardItem1Type", CStr(NumericUpDown1.Value), MuOnlineDALBEREN & DALBEREN_WzEvents)
        WritePrivateProfileString("CryWolf", "SCFCWRewardItem1Index", CStr(NumericUpDown2.Value), MuOnlineDALBEREN & DALBEREN_WzEvents)
        WritePrivateProfileString("CryWolf", "SCFCWRewardItem2Type", CStr(NumericUpDown3.Value), MuOnlineDALBEREN & DALBEREN_WzEvents)
        WritePrivateProfileString("CryWolf", "SCFCWRewardItem2Index", CStr(NumericUpDown4.Value), MuOnlineDALBEREN & DALBEREN_WzEvents)
        Me.Close()
    End Sub
End Class
