''' <summary>
''' Loads eight on/off reset options from the "Reset System" section of the INI file at
''' GameServerDALBEREN &amp; DALBEREN_Vip into checkboxes when the form opens. Saving writes them
''' back to the same keys. Load and save map each key to the same checkbox, so settings round-trip
''' unchanged.
''' </summary>
Public Class ResetCommon

    Private Sub ResetCommon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If a read fails, that checkbox keeps its designer state and loading moves on to the next
        ' line.
        On Error Resume Next
        ' Val turns the stored text into a number, and a nonzero number checks the box. Zero or
        ' non-numeric text clears it.
        CheckBox1.Checked = Val(ReadIni("Reset System", "DALBERENIsReset", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox2.Checked = Val(ReadIni("Reset System", "DALBERENIsResetLog", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox3.Checked = Val(ReadIni("Reset System", "DALBERENResetClearStats", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox4.Checked = Val(ReadIni("Reset System", "DALBERENResetClearQuests", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox5.Checked = Val(ReadIni("Reset System", "DALBERENResetClearSevinaQuest", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox6.Checked = Val(ReadIni("Reset System", "DALBERENResetClearEvolutions", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox7.Checked = Val(ReadIni("Reset System", "DALBERENResetClearSkills", "", GameServerDALBEREN & DALBEREN_Vip))
        CheckBox8.Checked = Val(ReadIni("Reset System", "DALBERENResetClearInventory", "", GameServerDALBEREN & DALBEREN_Vip))

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A failed write is skipped, the remaining keys are still written, and the form still
        ' closes.
        On Error Resume Next
        ' Nothing is written unless the user confirms. If they decline, the form stays open.
        If MsgOk("Save changes on " & Me.Text & "?", My.Application.Info.Title) = True Then
            ' Val(True) gives -1, and Math.Abs turns it into 1. So a checked box writes "1" and an
            ' unchecked box writes "0".
            WritePrivateProfileString("Reset System", "DALBERENIsReset", Math.Abs(Val(CheckBox1.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENIsResetLog", Math.Abs(Val(CheckBox2.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearStats", Math.Abs(Val(CheckBox3.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearQuests", Math.Abs(Val(CheckBox4.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearSevinaQuest", Math.Abs(Val(CheckBox5.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearEvolutions", Math.Abs(Val(CheckBox6.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearSkills", Math.Abs(Val(CheckBox7.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            WritePrivateProfileString("Reset System", "DALBERENResetClearInventory", Math.Abs(Val(CheckBox8.Checked)).ToString, GameServerDALBEREN & DALBEREN_Vip)
            Me.Close()
        End If
    End Sub
End Class
