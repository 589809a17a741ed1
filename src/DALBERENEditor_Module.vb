' Reads and writes game account and character rows in SQL Server for a Windows Forms editor,
' moving values between database columns and controls on the forms Main, EditChr, AddAccount, Find
' and Skill. Each SQL method builds its connection string through MakeConnection, opens its own
' SqlConnection inside Using, and shows any exception in a message box instead of rethrowing it.
' Skills come from two sources: the character's MagicList bytes in SQL Server, and a Skills table
' in a local Jet database that GetAllSkillNames caches into SkillsMDB, so the GetArray helpers can
' turn IDs into names without another query. Writes use the module fields PJ and ReSkill, which
' the caller must fill before calling SetCharacterData or UpdateSkillData.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Globalization
Module DALBERENEditor_Module
    ''' <summary>
    ''' Holds one character's editable values in the form SetCharacterData writes them. That method
    ''' reads every field except Life and Mana, so values put there are never stored.
    ''' </summary>
    Structure DataChar
        Dim Level As Integer
        Dim LevelUpPoint As Integer
        Dim Experience As Integer
        Dim Strength As Integer
        Dim Dexterity As Integer
        Dim Energy As Integer
        Dim Vitality As Integer
        Dim Leadership As Integer
        Dim Life As Single
        Dim Mana As Single
        Dim Clase As Integer
        Dim CtlCode As Integer
        Dim PKLevel As Integer
        Dim PKCount As Integer
        Dim PKTime As Integer
        Dim Map As Integer
        Dim X As Integer
        Dim Y As Integer
        ''' <summary>
        ''' Quest and QuestS3 hold hex text, not numbers. SetCharacterData joins Quest, then
        ''' QuestS3, then a run of F digits, and parses the result as bytes, so each needs exactly
        ''' two hex digits to land in bytes 1 and 2 of the Quest column.
        ''' </summary>
        Dim Quest As String
        Dim QuestS3 As String
        Dim Resets As Integer
        Dim Zen As Integer
    End Structure

    ''' <summary>
    ''' One row of the local Skills table as GetAllSkillNames caches it. ID is compared as text
    ''' against the two-digit uppercase hex strings in Skills, so the table's IDs must use that same
    ''' form or no lookup matches.
    ''' </summary>
    Structure MagicsMDB
        <VBFixedString(2)> Dim ID As String
        <VBFixedString(255)> Dim Name As String
        <VBFixedString(255)> Dim Clase As String
    End Structure

    ''' <summary>
    ''' The staging record that SetCharacterData reads. No method in this module fills it, so the
    ''' caller must copy the form values into it first.
    ''' </summary>
    Public PJ As DataChar
    ''' <summary>
    ''' Hex text that UpdateSkillData converts byte for byte into the new MagicList value. The
    ''' caller builds it.
    ''' </summary>
    <VBFixedString(182)> Public ReSkill As String
    ''' <summary>
    ''' Holds 43 skill slots, indexes 0–42, each stored as two uppercase hex digits by
    ''' GetCharacterSkills. An empty slot reads "FF": GetArrayCharacterSkillsName checks for the
    ''' text "FF" and GetCharacterSkillsName checks for the value 255.
    ''' </summary>
    <VBFixedString(2)> Public Skills(42) As String
    ''' <summary>
    ''' Runs parallel to Skills by index. GetCharacterSkillsName fills it, with "" for empty slots.
    ''' </summary>
    Public SkillsName(42) As String
    ''' <summary>
    ''' In-memory copy of the local Skills table. Only entries below MagicsCount come from the last
    ''' load.
    ''' </summary>
    Public SkillsMDB(255) As MagicsMDB
    ''' <summary>
    ''' Reset to 0 at the start of each GetAllSkillNames run and raised by one per row read. It is
    ''' both the row count and the next free index in SkillsMDB.
    ''' </summary>
    Public MagicsCount As Integer

    ''' <summary>
    ''' Database becomes the connection's default database, which decides where unqualified
    ''' names such as Encript and character resolve.
    ''' </summary>
    Public Function MakeConnection(ByVal Database As String) As String
        ' IsSQL2005 is compared as text, so any value other than "1", including an empty string,
        ' picks the first format. The second format forces TCP/IP through the DBMSSOCN library and
        ' turns pooling off, so each Using block opens and closes a real connection.
        If SCFSQLConnection.IsSQL2005 <> "1" Then
            MakeConnection = "data source = " & SCFSQLConnection.dbHost & "; initial catalog = " & Database & "; user id = " & SCFSQLConnection.dbUser & " ; password = " & SCFSQLConnection.dbPassword
        Else
            MakeConnection = "Network Library=DBMSSOCN ; Server = " & SCFSQLConnection.dbHost & "; Database = " & Database & "; user id = " & SCFSQLConnection.dbUser & " ; password = " & SCFSQLConnection.dbPassword & " ; Integrated Security=True; pooling=false"
        End If
    End Function

    ''' <summary>
    ''' Replaces the items in Main.ComboBox1 with every account ID in MEMB_INFO, in sorted order.
    ''' The list is cleared before the query runs, so after a failed connection it stays empty
    ''' rather than showing old IDs.
    ''' </summary>
    Public Sub GetAccount()
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMe)
        Using conntemp As New SqlConnection(connectionString)
            Try
                Main.ComboBox1.Items.Clear()
                Dim querytemp As New SqlCommand("SELECT memb___id FROM " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO ORDER BY memb___id", conntemp)
                Dim readertemp As SqlDataReader
                conntemp.Open()
                readertemp = querytemp.ExecuteReader()
                Do While readertemp.Read
                    Main.ComboBox1.Items.Add(readertemp.Item(0).ToString)
                Loop
                readertemp.Close()
                conntemp.Close()
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the items in Main.ComboBox2 with the names of one account's characters. As in the
    ''' other methods here, a Nothing ID is sent as "", so it only matches rows whose AccountID is
    ''' empty.
    ''' </summary>
    Public Sub GetCharacters(ByVal AccountID As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conntemp As New SqlConnection(connectionString)
            Try
                Main.ComboBox2.Items.Clear()
                Dim querytemp As New SqlCommand("SELECT Name FROM " & SCFSQLConnection.dbMu & ".dbo.Character WHERE AccountID = @AccountID ORDER BY Name", conntemp)
                querytemp.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim readertemp As SqlDataReader
                conntemp.Open()
                readertemp = querytemp.ExecuteReader()
                Do While readertemp.Read
                    Main.ComboBox2.Items.Add(readertemp.Item(0).ToString)
                Loop
                readertemp.Close()
                conntemp.Close()
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Loads one character into the EditChr form. If no row matches, the loop body never runs, so
    ''' the text boxes keep their old values and the locals stay 0. CtlCode 0 then checks
    ''' RadioButton14 and Class 0 checks RadioButton1, while Quest and QuestS3 0 match no case and
    ''' leave both combo boxes as they were. If several rows match, the last one wins.
    ''' </summary>
    Public Sub GetCharacterData(ByVal Name As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                ' Column order is load-bearing. Items 0–15 fill TextBox1–16 in order, 16–19 go to
                ' the four locals below, and 20–21 (Money and the reset column) fill TextBox17–18.
                ' Both Quest aliases return a single byte as an INT in 0–255: byte 2 feeds
                ' QuestS3 and byte 1 feeds Quest.
                Dim query As New SqlCommand("SELECT cLevel,LevelUpPoint,Experience,Strength,Dexterity,Vitality,Energy,Leadership,Life,Mana,PkLevel,PkCount,PkTime,MapNumber,MapPosX,MapPosY,CtlCode,Quest=CONVERT(INT,SUBSTRING(Quest,2,1)),Class,Quest=CONVERT(INT,SUBSTRING(Quest,1,1)), Money, " & SCFSQLConnection.dbReset & " FROM " & SCFSQLConnection.dbMu & ".dbo.Character WHERE Name = @Name", conn)
                query.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim reader As SqlDataReader
                Dim CtlCode As Integer
                Dim QuestS3 As Integer
                Dim Quest As Integer
                Dim [Class] As Integer
                conn.Open()
                reader = query.ExecuteReader()
                While reader.Read
                    With EditChr
                        .TextBox1.Text = reader.Item(0).ToString
                        .TextBox2.Text = reader.Item(1).ToString
                        .TextBox3.Text = reader.Item(2).ToString
                        .TextBox4.Text = reader.Item(3).ToString
                        .TextBox5.Text = reader.Item(4).ToString
                        .TextBox6.Text = reader.Item(5).ToString
                        .TextBox7.Text = reader.Item(6).ToString
                        .TextBox8.Text = reader.Item(7).ToString
                        .TextBox9.Text = reader.Item(8).ToString
                        .TextBox10.Text = reader.Item(9).ToString
                        .TextBox11.Text = reader.Item(10).ToString
                        .TextBox12.Text = reader.Item(11).ToString
                        .TextBox13.Text = reader.Item(12).ToString
                        .TextBox14.Text = reader.Item(13).ToString
                        .TextBox15.Text = reader.Item(14).ToString
                        .TextBox16.Text = reader.Item(15).ToString
                    End With
                    ' The Select Case on CtlCode below picks one of the CtlCode radio buttons. A
                    ' NULL in any of columns 16–19 makes ToString return "", and Int("") throws,
                    ' so the catch runs with the text boxes already filled.
                    CtlCode = Int(reader.Item(16).ToString)
                    QuestS3 = Int(reader.Item(17).ToString)
                    [Class] = Int(reader.Item(18).ToString)
                    Quest = Int(reader.Item(19).ToString)
                    ' Columns 20 and 21 go straight to text without being parsed, so a NULL there
                    ' shows as a blank box rather than raising an error.
                    EditChr.TextBox17.Text = reader.Item(20).ToString
                    EditChr.TextBox18.Text = reader.Item(21).ToString
                End While
                reader.Close()
                conn.Close()
                ' A CtlCode other than 0, 1, 8, 17 or 32 checks no button, so whichever button was
                ' checked for an earlier character stays checked.
                Select Case CtlCode
                    Case 0
                        EditChr.RadioButton14.Checked = True
                    Case 1
                        EditChr.RadioButton17.Checked = True
                    Case 8
                        EditChr.RadioButton16.Checked = True
                    Case 17
                        EditChr.RadioButton18.Checked = True
                    Case 32
                        EditChr.RadioButton15.Checked = True
                End Select

                ' The Select below has no case for 186, so index 7 set here survives. This check
                ' and the Select can run in either order.
                If QuestS3 = 186 Then
                    EditChr.ComboBox2.SelectedIndex = 7
                End If

                ' Values 176 to 181 map in order to indexes 1 to 6 (value minus 175; for example
                ' 178 gives 3), and 255 maps to 0. Any other value leaves the earlier selection in
                ' place.
                Select Case QuestS3
                    Case 176
                        EditChr.ComboBox2.SelectedIndex = 1
                    Case 177
                        EditChr.ComboBox2.SelectedIndex = 2
                    Case 178
                        EditChr.ComboBox2.SelectedIndex = 3
                    Case 179
                        EditChr.ComboBox2.SelectedIndex = 4
                    Case 180
                        EditChr.ComboBox2.SelectedIndex = 5
                    Case 181
                        EditChr.ComboBox2.SelectedIndex = 6
                    Case 255
                        EditChr.ComboBox2.SelectedIndex = 0

                End Select


                ' Each listed class code checks exactly one radio button. A code not listed checks
                ' none, so the previous character's class can still appear selected.
                Select Case [Class]
                    Case 0
                        EditChr.RadioButton1.Checked = True
                    Case 1
                        EditChr.RadioButton6.Checked = True
                    Case 2
                        EditChr.RadioButton9.Checked = True
                    Case 16
                        EditChr.RadioButton2.Checked = True
                    Case 17
                        EditChr.RadioButton7.Checked = True
                    Case 18
                        EditChr.RadioButton10.Checked = True
                    Case 32
                        EditChr.RadioButton3.Checked = True
                    Case 33
                        EditChr.RadioButton8.Checked = True
                    Case 34
                        EditChr.RadioButton11.Checked = True
                    Case 48
                        EditChr.RadioButton4.Checked = True
                    Case 50
                        EditChr.RadioButton12.Checked = True
                    Case 64
                        EditChr.RadioButton5.Checked = True
                    Case 66
                        EditChr.RadioButton13.Checked = True
                    Case 80
                        EditChr.RadioButton19.Checked = True
                    Case 81
                        EditChr.RadioButton20.Checked = True
                    Case 82
                        EditChr.RadioButton21.Checked = True
                End Select

                ' The first Quest byte maps 254, 250, 234 and 170 to indexes 1 to 4, and 255 to 0.
                ' Other values leave ComboBox1 unchanged.
                Select Case Quest
                    Case 254
                        EditChr.ComboBox1.SelectedIndex = 1
                    Case 250
                        EditChr.ComboBox1.SelectedIndex = 2
                    Case 234
                        EditChr.ComboBox1.SelectedIndex = 3
                    Case 170
                        EditChr.ComboBox1.SelectedIndex = 4
                    Case 255
                        EditChr.ComboBox1.SelectedIndex = 0

                End Select

                If QuestS3 = 177 Then
                    EditChr.ComboBox2.SelectedIndex = 2
                End If

            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Writes the PJ fields to the named character. Numbers are formatted into the SQL text, while
    ''' only Quest and Name are passed as parameters. The whole Quest column is replaced: with Quest
    ''' "FE" and QuestS3 "B0" the bytes become FE B0 FF FF …, and reading them back in
    ''' GetCharacterData gives 254 (ComboBox1 index 1) and 176 (ComboBox2 index 1). The success
    ''' message appears even when no row matched, because the affected-row count is not checked.
    ''' </summary>
    Public Sub SetCharacterData(ByVal Name As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.Character SET cLevel = " & PJ.Level & ", LevelUpPoint = " & PJ.LevelUpPoint & ", Experience = " & PJ.Experience & ", Strength = " & PJ.Strength & ",Dexterity = " & PJ.Dexterity & ",Vitality = " & PJ.Vitality & ",Energy = " & PJ.Energy & ",Leadership = " & PJ.Leadership & ",PkLevel = " & PJ.PKLevel & ",PkCount = " & PJ.PKCount & ",PkTime = " & PJ.PKTime & ",MapNumber = " & PJ.Map & ",MapPosX = " & PJ.X & ",MapPosY = " & PJ.Y & ",CtlCode = " & PJ.CtlCode & ",Quest = @Quest" & ",Class = " & PJ.Clase & " ,Money = " & PJ.Zen & " ," & SCFSQLConnection.dbReset & " = " & PJ.Resets & " WHERE Name = @Name", conn)
                ' The parameter is typed VarBinary explicitly, so the bytes are sent as binary
                ' data rather than as text.
                query.Parameters.Add("@Quest", System.Data.SqlDbType.VarBinary).Value = HexToBytes(PJ.Quest & PJ.QuestS3 & "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF")
                query.Parameters.AddWithValue("@Name", If(Name, ""))
                conn.Open()
                query.ExecuteNonQuery()
                conn.Close()
                MsgBox("Character Changed", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The connection's default database is dbMu, but the first DELETE names dbMe in full, so all
    ''' four tables are reached over one connection. The deletes run in order with no transaction.
    ''' If one fails, the later ones are skipped, the earlier ones stay committed, and no success
    ''' message appears.
    ''' </summary>
    Public Sub DelAccount(ByVal AccountID As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query1 As New SqlCommand("DELETE FROM " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO Where memb___id = @AccountID", conn)
                query1.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim query2 As New SqlCommand("DELETE FROM " & SCFSQLConnection.dbMu & ".dbo.Character Where AccountID = @AccountID", conn)
                query2.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim query3 As New SqlCommand("DELETE FROM " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter Where Id = @AccountID", conn)
                query3.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim query4 As New SqlCommand("DELETE FROM " & SCFSQLConnection.dbMu & ".dbo.warehouse Where AccountID = @AccountID", conn)
                query4.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                conn.Open()
                query1.ExecuteNonQuery()
                query2.ExecuteNonQuery()
                query3.ExecuteNonQuery()
                query4.ExecuteNonQuery()
                conn.Close()
                MsgBox("Account Deleted", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the character row, then clears its name from whichever of the six AccountCharacter
    ''' slots (GameID1–GameID5, GameIDC) holds it. Each UPDATE only touches rows where that slot
    ''' equals the name, so the caller does not need to know which slot was used. As with
    ''' DelAccount, a failure part way leaves the earlier statements applied.
    ''' </summary>
    Public Sub DelCharacter(ByVal Name As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query1 As New SqlCommand("DELETE FROM " & SCFSQLConnection.dbMu & ".dbo.Character Where Name = @Name", conn)
                query1.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query2 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameID1=NULL Where GameID1 = @Name", conn)
                query2.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query3 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameID2=NULL Where GameID2 = @Name", conn)
                query3.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query4 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameID3=NULL Where GameID3 = @Name", conn)
                query4.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query5 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameID4=NULL Where GameID4 = @Name", conn)
                query5.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query6 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameID5=NULL Where GameID5 = @Name", conn)
                query6.Parameters.AddWithValue("@Name", If(Name, ""))
                Dim query7 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.AccountCharacter SET GameIDC=NULL Where GameIDC = @Name", conn)
                query7.Parameters.AddWithValue("@Name", If(Name, ""))
                conn.Open()
                query1.ExecuteNonQuery()
                query2.ExecuteNonQuery()
                query3.ExecuteNonQuery()
                query4.ExecuteNonQuery()
                query5.ExecuteNonQuery()
                query6.ExecuteNonQuery()
                query7.ExecuteNonQuery()
                conn.Close()
                MsgBox("Character Deleted", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Creates the Encript procedure in dbMe, the connection's default database, which is where
    ''' UpdateAccountData and InsertAccountData later call it. Encript passes the password and the
    ''' account ID to master..XP_MD5_EncodeKeyVal and stores the output in memb__pwd for that
    ''' account. Because of On Error Resume Next, any failure (including a procedure that already
    ''' exists) is skipped, and the Installed flag and the success message still follow.
    ''' </summary>
    Public Sub Install()
        On Error Resume Next
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMe)
        Using conn As New SqlConnection(connectionString)
            Dim query1 As New SqlCommand("CREATE PROCEDURE Encript @btInStr VARCHAR(10), @btInStrIndex VARCHAR(10) AS BEGIN DECLARE @btOutVal BINARY(16) EXEC master..XP_MD5_EncodeKeyVal @btInStr, @btInStrIndex, @btOutVal OUT UPDATE MEMB_INFO SET memb__pwd = @btOutVal WHERE memb___id = @btInStrIndex END", conn)
            conn.Open()
            query1.ExecuteNonQuery()
            conn.Close()

            ' Uses the Windows profile API to write Installed=1 under the [Misc] section of the
            ' file named by Path.
            WritePrivateProfileString("Misc", "Installed", "1", Path)
            MsgBox("DALBEREN Mu Editor Installed", , "DALBEREN Mu Character Editor")
        End Using
    End Sub

    ''' <summary>
    ''' Adds two INT columns with a default of 0 to Character. On a second run the first ALTER fails
    ''' because the column already exists, and the second ALTER is never tried.
    ''' </summary>
    Public Sub SQLAdds()
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                ' The skill tree's columns, one ALTER TABLE each.
                Dim query1 As New SqlCommand("ALTER TABLE " & SCFSQLConnection.dbMu & ".dbo.Character ADD SCFMasterLevel INT NOT NULL DEFAULT 0", conn)
                Dim query2 As New SqlCommand("ALTER TABLE " & SCFSQLConnection.dbMu & ".dbo.Character ADD SCFMasterPoints INT NOT NULL DEFAULT 0", conn)
                conn.Open()
                query1.ExecuteNonQuery()
                query2.ExecuteNonQuery()
                conn.Close()
                MsgBox("Skill Tree Fields Added", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Fills the AddAccount form from MEMB_INFO. The password box is filled only when IsMD5
    ''' converts to 0; otherwise TextBox2 keeps whatever it held. If IsMD5 is not numeric text,
    ''' Convert.ToInt32 throws inside the loop and the catch runs.
    ''' </summary>
    Public Sub GetAccountInfo(ByVal AccountID As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMe)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query As New SqlCommand("SELECT memb_name, mail_addr, fpas_ques, fpas_answ,memb__pwd FROM " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO WHERE memb___id = @AccountID", conn)
                query.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim reader As SqlDataReader
                conn.Open()
                reader = query.ExecuteReader()

                While reader.Read
                    With AddAccount
                        .TextBox3.Text = reader.Item(0).ToString
                        .TextBox4.Text = reader.Item(1).ToString
                        .TextBox5.Text = reader.Item(2).ToString
                        .TextBox6.Text = reader.Item(3).ToString
                        If Convert.ToInt32(SCFSQLConnection.IsMD5) = 0 Then .TextBox2.Text = reader.Item(4).ToString
                    End With
                End While

                ' The ID box is set even when no row matched, because this runs after the loop
                ' whatever it found.
                AddAccount.TextBox1.Text = AccountID
                reader.Close()
                conn.Close()
                ' Type is set only when the whole read finished without an exception. Finding sets
                ' it as well.
                AddAccount.Type = 1
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Always rewrites the four profile fields. The password changes only when Pass is non-empty.
    ''' In VB, Nothing compares equal to "", so a Nothing Pass also keeps the old password.
    ''' </summary>
    Public Sub UpdateAccountData(ByVal AccountID As String, ByVal memb_name As String, ByVal mail_addr As String, ByVal fpas_ques As String, ByVal fpas_answ As String, ByVal Pass As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMe)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query1 As New SqlCommand("UPDATE " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO SET memb_name = @memb_name, mail_addr = @mail_addr, fpas_ques = @fpas_ques, fpas_answ = @fpas_answ WHERE memb___id = @AccountID", conn)
                query1.Parameters.AddWithValue("@memb_name", If(memb_name, ""))
                query1.Parameters.AddWithValue("@mail_addr", If(mail_addr, ""))
                query1.Parameters.AddWithValue("@fpas_ques", If(fpas_ques, ""))
                query1.Parameters.AddWithValue("@fpas_answ", If(fpas_answ, ""))
                query1.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                Dim query2 As SqlCommand
                conn.Open()
                query1.ExecuteNonQuery()

                ' With IsMD5 at 0 the password is stored as given. Otherwise Encript hashes it
                ' together with the account ID and updates the existing row.
                If Pass <> "" Then
                    If Convert.ToInt32(SCFSQLConnection.IsMD5) = 0 Then
                        query2 = New SqlCommand("UPDATE " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO SET memb__pwd = @Pass WHERE memb___id = @AccountID", conn)
                    Else
                        ' The unqualified name Encript resolves in dbMe, the connection's default
                        ' database, where Install created it.
                        query2 = New SqlCommand("exec Encript @Pass, @AccountID", conn)
                    End If
                    query2.Parameters.AddWithValue("@Pass", Pass)
                    query2.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                    query2.ExecuteNonQuery()
                End If
                conn.Close()
                MsgBox("Account Updated", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    Public Sub InsertAccountData(ByVal AccountID As String, ByVal memb_name As String, ByVal mail_addr As String, ByVal fpas_ques As String, ByVal fpas_answ As String, ByVal Pass As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMe)
        Using conn As New SqlConnection(connectionString)
            Try
                conn.Open()

                ' An empty password inserts no row at all, and no success message appears.
                If Pass <> "" Then
                    ' In the hashed branch the row must exist before Encript runs, because Encript
                    ' only UPDATEs by account ID. That is why query1 inserts a placeholder
                    ' memb__pwd and executes before query2. The other columns receive fixed
                    ' literals in both branches.
                    If Convert.ToInt32(SCFSQLConnection.IsMD5) = 0 Then
                        Dim query As New SqlCommand("INSERT INTO " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO (memb___id,memb__pwd,memb_name,sno__numb,mail_addr,fpas_ques,fpas_answ,appl_days,modi_days,out__days,true_days,mail_chek,bloc_code,ctl1_code) VALUES (@AccountID,@Pass,@memb_name,'1',@mail_addr,@fpas_ques,@fpas_answ,'20080101','20080101','20080101','20080101','1','0','0')", conn)
                        query.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                        query.Parameters.AddWithValue("@Pass", Pass)
                        query.Parameters.AddWithValue("@memb_name", If(memb_name, ""))
                        query.Parameters.AddWithValue("@mail_addr", If(mail_addr, ""))
                        query.Parameters.AddWithValue("@fpas_ques", If(fpas_ques, ""))
                        query.Parameters.AddWithValue("@fpas_answ", If(fpas_answ, ""))
                        query.ExecuteNonQuery()
                    Else
                        Dim query1 As New SqlCommand("INSERT INTO " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO (memb___id,memb__pwd,memb_name,sno__numb,mail_addr,fpas_ques,fpas_answ,appl_days,modi_days,out__days,true_days,mail_chek,bloc_code,ctl1_code) VALUES (@AccountID,CONVERT(varbinary(16),'0x00'),@memb_name,'1',@mail_addr,@fpas_ques,@fpas_answ,'20080101','20080101','20080101','20080101','1','0','0')", conn)
                        query1.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                        query1.Parameters.AddWithValue("@memb_name", If(memb_name, ""))
                        query1.Parameters.AddWithValue("@mail_addr", If(mail_addr, ""))
                        query1.Parameters.AddWithValue("@fpas_ques", If(fpas_ques, ""))
                        query1.Parameters.AddWithValue("@fpas_answ", If(fpas_answ, ""))
                        Dim query2 As New SqlCommand("exec Encript @Pass, @AccountID", conn)
                        query2.Parameters.AddWithValue("@Pass", Pass)
                        query2.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                        query1.ExecuteNonQuery()
                        query2.ExecuteNonQuery()
                    End If
                End If

                ' The success message uses the same Pass test as the insert, so it appears only
                ' when a row was actually attempted.
                conn.Close()
                If Pass <> "" Then MsgBox("Account Inserted", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs the WZ_CreateCharacter procedure with the account and name as parameters and the class
    ''' code formatted into the text as an integer. The message appears whenever the call does not
    ''' throw; any status the procedure returns is not read.
    ''' </summary>
    Public Sub AddCharacter(ByVal AccountID As String, ByVal Name As String, ByVal Clase As Integer)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query1 As New SqlCommand("exec WZ_CreateCharacter @AccountID, @Name, " & Clase, conn)
                query1.Parameters.AddWithValue("@AccountID", If(AccountID, ""))
                query1.Parameters.AddWithValue("@Name", If(Name, ""))
                conn.Open()
                query1.ExecuteNonQuery()
                conn.Close()
                MsgBox("Player Added", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Does a prefix search. Tipo 0 searches character names and adds the account ID with the name
    ''' as a subitem; any other Tipo searches account IDs. A % or _ inside Parametro still acts as a
    ''' LIKE wildcard, and a Nothing Parametro becomes "%", which matches every row. ListView1 is
    ''' not cleared, so each search adds to the earlier results.
    ''' </summary>
    Public Sub Finding(ByVal Parametro As String, ByVal Tipo As Integer)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conntemp As New SqlConnection(connectionString)
            Try
                Dim querytemp As SqlCommand
                If Tipo = 0 Then
                    querytemp = New SqlCommand("SELECT AccountID,Name FROM " & SCFSQLConnection.dbMu & ".dbo.Character WHERE Name Like @Parametro ORDER BY Name", conntemp)
                Else
                    querytemp = New SqlCommand("SELECT memb___id FROM " & SCFSQLConnection.dbMe & ".dbo.MEMB_INFO WHERE memb___id Like @Parametro ORDER BY memb___id", conntemp)
                End If
                querytemp.Parameters.AddWithValue("@Parametro", Parametro & "%")
                Dim readertemp As SqlDataReader
                conntemp.Open()
                readertemp = querytemp.ExecuteReader()
                If Tipo = 0 Then
                    Do While readertemp.Read
                        Find.ListView1.Items.Add(readertemp.Item(0).ToString).SubItems.Add(readertemp.Item(1).ToString)
                    Loop
                Else
                    Do While readertemp.Read
                        Find.ListView1.Items.Add(readertemp.Item(0).ToString)
                    Loop
                End If
                readertemp.Close()
                conntemp.Close()
                AddAccount.Type = 1
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads the 43 skill slots of one character into Skills, one scalar query per slot, and then
    ''' lists their names. The name list depends on SkillsMDB already being loaded by
    ''' GetAllSkillNames. With MagicsCount at 0, every slot that is not FF is listed as "NONE".
    ''' </summary>
    Public Sub GetCharacterSkills(ByVal Name As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query As SqlCommand
                conn.Open()
                Dim Offset As Integer = 1
                Dim n As Integer = 0
                Do
                    ' One query per slot reads a single byte at offsets 1, 4, 7 … 127 (Offset =
                    ' 1 + 3n), stepping over the two bytes between slots. With no matching row,
                    ' ExecuteScalar returns Nothing and the ToString call throws into the catch.
                    query = New SqlCommand("select magiclist=CONVERT(int,SUBSTRING(magiclist," & Offset & ",1)) from character where name  = @Name", conn)
                    query.Parameters.AddWithValue("@Name", If(Name, ""))
                    ' If MagicList is NULL, ExecuteScalar returns DBNull, its text is "", and
                    ' Long.Parse throws. The slots read so far stay updated and the rest keep
                    ' their old values.
                    Dim skillvalor As Long = Long.Parse(query.ExecuteScalar().ToString(), NumberStyles.Integer)
                    ' Pads to two hex digits, so 10 becomes "0A" and 255 becomes "FF". A single
                    ' byte is at most 255, so the result never exceeds two digits.
                    If skillvalor.ToString("X").Length = 1 Then
                        Skills(n) = "0" & skillvalor.ToString("X")
                    Else
                        Skills(n) = skillvalor.ToString("X")
                    End If
                    Offset = Offset + 3
                    n = n + 1

                Loop Until n = 43
                conn.Close()

                ' Names come from the SkillsMDB cache here, not from GetCharacterSkillsName, so
                ' SkillsName is not refreshed by this call.
                GetArrayCharacterSkillsName()

            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Looks up each non-empty slot's name in the local Skills table and stores it in SkillsName.
    ''' The ID is matched as text, so it must be stored exactly as the two-digit uppercase form. If
    ''' an ID is not in the table, ExecuteScalar returns Nothing, ToString throws, and the later
    ''' slots are left as they were.
    ''' </summary>
    Public Sub GetCharacterSkillsName()
        ' The ".\" path is resolved against the process's current directory, which may differ from
        ' the executable's folder.
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=.\DALBERENEditor.mdb"
        Using conn As New OleDbConnection(connectionString)
            Try
                conn.Open()
                Dim n As Integer = 0
                Do
                    If Convert.ToInt32(Skills(n), 16) <> 255 Then
                        Dim query As New OleDbCommand("select Name from Skills where ID  = '" & Skills(n) & "'", conn)
                        SkillsName(n) = query.ExecuteScalar().ToString()
                    Else
                        SkillsName(n) = ""
                    End If

                    n = n + 1
                Loop Until n = 43
                conn.Close()
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Adds every distinct class from the local Skills table to Skill.ComboBox1. The box is not
    ''' cleared, so each call adds another copy of the classes.
    ''' </summary>
    Public Sub GetSkillClass()
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=.\DALBERENEditor.mdb"
        Using conn As New OleDbConnection(connectionString)
            Try
                Dim query1 As New OleDbCommand("SELECT DISTINCT CLASS FROM SKILLS", conn)
                Dim reader1 As OleDbDataReader
                conn.Open()
                reader1 = query1.ExecuteReader()
                Do While reader1.Read
                    Skill.ComboBox1.Items.Add(reader1.Item(0).ToString)
                Loop
                reader1.Close()
                conn.Close()
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the skill cache in class order. If the table has more than 256 rows, writing index
    ''' 256 throws, the catch shows the error, and the cache keeps the first 256 entries with
    ''' MagicsCount at 256.
    ''' </summary>
    Public Sub GetAllSkillNames()
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data source=.\DALBERENEditor.mdb"
        Using conn As New OleDbConnection(connectionString)
            Try
                Dim query1 As New OleDbCommand("SELECT ID,Name,Class FROM SKILLS ORDER BY Class", conn)
                Dim reader1 As OleDbDataReader
                MagicsCount = 0
                conn.Open()
                reader1 = query1.ExecuteReader()
                Do While reader1.Read
                    SkillsMDB(MagicsCount).ID = reader1.Item(0).ToString
                    SkillsMDB(MagicsCount).Name = reader1.Item(1).ToString
                    SkillsMDB(MagicsCount).Clase = reader1.Item(2).ToString
                    MagicsCount = MagicsCount + 1
                Loop
                reader1.Close()
                conn.Close()
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the items in Skill.ComboBox2 with the cached skill names whose class text equals
    ''' Clase exactly.
    ''' </summary>
    Public Sub GetArrayGetSkillName(ByVal Clase As String)
        Skill.ComboBox2.Items.Clear()
        Dim i As Integer = 0
        For i = 0 To MagicsCount
            If Clase = SkillsMDB(i).Clase Then
                Skill.ComboBox2.Items.Add(SkillsMDB(i).Name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the name of the first cached entry with this ID, or "NONE" if there is none. It also
    ''' clears Skill.ComboBox2, so GetArrayCharacterSkillsName, which calls it for each slot,
    ''' empties that box whenever it rebuilds the list.
    ''' </summary>
    Public Function GetArrayGetSkillNamebyID(ByVal ID As String) As String
        Skill.ComboBox2.Items.Clear()
        Dim i As Integer = 0
        For i = 0 To MagicsCount
            If ID = SkillsMDB(i).ID Then
                Return SkillsMDB(i).Name
            End If
        Next
        Return "NONE"
    End Function

    ''' <summary>
    ''' Lists names in slot order and skips "FF" slots, so a ListBox index matches the slot index
    ''' only when no empty slot comes before it.
    ''' </summary>
    Public Sub GetArrayCharacterSkillsName()
        Skill.ListBox1.Items.Clear()
        Dim i As Integer = 0
        For i = 0 To 42
            If Skills(i) <> "FF" Then
                Skill.ListBox1.Items.Add(GetArrayGetSkillNamebyID(Skills(i)))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Does the reverse lookup. With duplicate names, the entry that comes first in class order
    ''' wins. Like the ID lookup, it clears Skill.ComboBox2.
    ''' </summary>
    Public Function GetArrayGetSkillIDByName(ByVal Name As String) As String
        Skill.ComboBox2.Items.Clear()
        Dim i As Integer = 0
        For i = 0 To MagicsCount
            If Name = SkillsMDB(i).Name Then
                Return SkillsMDB(i).ID
            End If
        Next
        Return "NONE"
    End Function

    ''' <summary>
    ''' Replaces MagicList as a whole with the bytes from ReSkill. To read back correctly, ReSkill
    ''' must place slot n's ID byte at byte 1 + 3n, the offsets GetCharacterSkills reads.
    ''' </summary>
    Public Sub UpdateSkillData(ByVal Name As String)
        Dim connectionString As String = MakeConnection(SCFSQLConnection.dbMu)
        Using conn As New SqlConnection(connectionString)
            Try
                Dim query As New SqlCommand("UPDATE " & SCFSQLConnection.dbMu & ".dbo.Character SET MagicList = @MagicList  WHERE Name = @Name", conn)
                query.Parameters.Add("@MagicList", System.Data.SqlDbType.VarBinary).Value = HexToBytes(ReSkill)
                query.Parameters.AddWithValue("@Name", If(Name, ""))
                conn.Open()
                query.ExecuteNonQuery()
                conn.Close()
                MsgBox("Skills Updated", , "DALBEREN Mu Character Editor")
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Converts hex text to bytes. It trims spaces, strips a leading 0x in any case, and adds a
    ''' leading 0 when the digit count is odd; for example "0xABC" becomes "0ABC" and then bytes 0A
    ''' and BC. A non-hex character, including a space inside the text, makes Byte.Parse throw, and
    ''' the exception reaches the caller's catch.
    ''' </summary>
    Private Function HexToBytes(ByVal hex As String) As Byte()
        Dim digits As String = If(hex, "").Trim()
        If digits.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then digits = digits.Substring(2)
        If digits.Length Mod 2 = 1 Then digits = "0" & digits
        ' Nothing or an empty string gives an upper bound of -1 and so an empty array.
        Dim result(digits.Length \ 2 - 1) As Byte
        For i As Integer = 0 To result.Length - 1
            result(i) = Byte.Parse(digits.Substring(i * 2, 2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture)
        Next
        Return result
    End Function

End Module
