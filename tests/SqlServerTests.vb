''' <summary>
''' Starts the SQL Server stand-in on a free port with a new database for each test, and points
''' SCFSQLConnection at it.
''' </summary>
Public MustInherit Class SqlServerTests
    Protected Folder As String
    Private Server As Diagnostics.Process

    <SetUp>
    Public Sub StartServer()
        ' Each test gets its own temporary folder, named with a GUID in "N" format, so that files
        ' and the database never leak between tests.
        Folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "GalbeRex" & Guid.NewGuid().ToString("N"))).FullName
        ' Binding port 0 makes the system choose a free loopback port. The listener is stopped
        ' right after so that the server process can bind that port.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        Path = Folder & "\Config.ini"
        ' "GameServerDALBEREN" tells the code under test where to find the folder;
        ' "localhost,Port" is SQL Server's host-and-port syntax.
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "Config.ini"), {"[Connection]", "GameServerDALBEREN=" & Folder})
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "DALBEREN_dbManager.ini"), {"[SQL]", "dbHost=localhost," & Port})
        GameServerDALBEREN = Folder
        ' This must run after both ini files are written and GameServerDALBEREN is set, so that
        ' the connection settings come from this test's folder.
        LoadSCFdbManagerIni()
        Server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", "SqlServer.exe " & Port & " " & IO.Path.Combine(Folder, "MuOnline.db")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' This blocks until the server writes its first line of output, so no test connects before
        ' the server is ready.
        Server.StandardOutput.ReadLine()
    End Sub

    <TearDown>
    Public Sub StopServer()
        Server.Kill()
        ' The test waits for the process to exit so that it releases the database file before the
        ' folder is deleted.
        Server.WaitForExit()
        ' The AddAccount form is read through My.Forms, so clearing this default form instance
        ' gives the next test a fresh one.
        GalbeRex.My.Forms.Parent = Nothing
        IO.Directory.Delete(Folder, True)
    End Sub

    ''' <summary>The first column of a query's rows, read straight from the stand-in.</summary>
    Protected Function Query(ByVal Sql As String) As List(Of String)
        Dim Values As New List(Of String)
        ' Each call opens its own connection to the MuOnline database, so it sees only what the
        ' code under test has already written. A NULL in the first column becomes Nothing.
        Using Connection As New Data.SqlClient.SqlConnection(MakeConnection("MuOnline"))
            Connection.Open()
            Using Reader As Data.SqlClient.SqlDataReader = New Data.SqlClient.SqlCommand(Sql, Connection).ExecuteReader()
                While Reader.Read()
                    Values.Add(If(Reader.IsDBNull(0), Nothing, Reader.GetString(0)))
                End While
            End Using
        End Using
        Return Values
    End Function
End Class

''' <summary>DALBERENEditor_Module's database jobs, called as the Mu Editor's windows call them.</summary>
<TestFixture>
Public Class ModuleTests
    Inherits SqlServerTests

    <Test>
    Public Sub DelCharacterClearsItsSlot()
        ' Dialogs.Answer runs the action, answering each dialog with OK, and returns the texts it
        ' shows, which are checked here.
        Assert.AreEqual({"Character Deleted"}, Dialogs.Answer(DialogResult.OK, Sub() DelCharacter("Knight1")))
        Assert.IsEmpty(Query("SELECT Name FROM Character WHERE Name = 'Knight1'"))
        ' "Wizard1," shows that slot 1 is kept and slot 2 is now empty or NULL.
        Assert.AreEqual({"Wizard1,"}, Query("SELECT GameID1 || ',' || IFNULL(GameID2, '') FROM AccountCharacter WHERE Id = 'test1'"))
    End Sub

    <Test>
    Public Sub DelAccountRemovesTheAccountAndItsRows()
        Dialogs.Answer(DialogResult.OK, Sub() DelAccount("test1"))
        ' Only test2's rows should survive, in every table that holds account data.
        Assert.AreEqual({"test2"}, Query("SELECT memb___id FROM MEMB_INFO"))
        Assert.AreEqual({"Elf1"}, Query("SELECT Name FROM Character"))
        Assert.AreEqual({"test2"}, Query("SELECT Id FROM AccountCharacter"))
        Assert.AreEqual({"test2"}, Query("SELECT AccountID FROM warehouse"))
    End Sub

    <Test>
    Public Sub PasswordsAreHashedWithMD5AndPlainWithout()
        Assert.AreEqual({"DALBEREN Mu Editor Installed"}, Dialogs.Answer(DialogResult.OK, AddressOf Install))
        Assert.AreEqual("1", ReadIni("Misc", "Installed", "", Path))
        SCFSQLConnection.IsMD5 = "1"
        Assert.AreEqual({"Account Inserted"}, Dialogs.Answer(DialogResult.OK, Sub() InsertAccountData("hashed", "Name", "mail", "question", "answer", "secret")))
        ' The stored hash covers the account id followed by the password, so "hashed" plus
        ' "secret" is hashed. Only the first 16 bytes of memb__pwd are compared.
        Assert.AreEqual({Md5("hashedsecret")}, Query("SELECT SUBSTRING(memb__pwd, 1, 16) FROM MEMB_INFO WHERE memb___id = 'hashed'"))
        Dialogs.Answer(DialogResult.OK, Sub() UpdateAccountData("test1", "Tester", "mail", "question", "answer", "longer than ten"))
        ' In this example, "longer than ten" is cut to "longer tha", and "test1" is put in front
        ' of it before hashing.
        Assert.AreEqual({Md5("test1longer tha")}, Query("SELECT SUBSTRING(memb__pwd, 1, 16) FROM MEMB_INFO WHERE memb___id = 'test1'"), "Encript's VARCHAR(10) cuts the password")

        SCFSQLConnection.IsMD5 = "0"
        Dialogs.Answer(DialogResult.OK, Sub() InsertAccountData("plain", "Name", "mail", "question", "answer", "secret"))
        Dialogs.Answer(DialogResult.OK, Sub() UpdateAccountData("test2", "Renamed", "new@mail", "q", "a", "changed"))
        ' ORDER BY memb___id puts "plain" before "test2", so the values come back as "secret" then
        ' "changed".
        Assert.AreEqual({"secret", "changed"}, Query("SELECT memb__pwd FROM MEMB_INFO WHERE memb___id IN ('plain', 'test2') ORDER BY memb___id"))
        ' GetAccountInfo fills the AddAccount form's text boxes, and it sets Type to 1 for an
        ' existing account.
        GetAccountInfo("test2")
        Dim AddAccount As GalbeRex.AddAccount = GalbeRex.My.Forms.AddAccount
        Assert.AreEqual({"test2", "changed", "Renamed", "new@mail", "q", "a"}, {AddAccount.TextBox1.Text, AddAccount.TextBox2.Text, AddAccount.TextBox3.Text, AddAccount.TextBox4.Text, AddAccount.TextBox5.Text, AddAccount.TextBox6.Text})
        Assert.AreEqual(1, AddAccount.Type)
    End Sub

    Private Shared Function Md5(ByVal Text As String) As String
        ' Each character becomes one byte through AscW, so CByte throws on characters above 255.
        ' The result is "0x" followed by uppercase hex, the same form as binary values read back
        ' as strings.
        Return "0x" & BitConverter.ToString(Security.Cryptography.MD5.Create().ComputeHash(Text.Select(Function(C) CByte(AscW(C))).ToArray())).Replace("-", "")
    End Function

    <Test>
    Public Sub AddCharacterCreatesItInTheFirstFreeSlot()
        Assert.AreEqual({"Player Added"}, Dialogs.Answer(DialogResult.OK, Sub() AddCharacter("test1", "Lord1", 64)))
        ' A new character starts at level 1 with class 64, and byte 50 of Quest holds 255.
        Assert.AreEqual({"1,64,255"}, Query("SELECT cLevel || ',' || Class || ',' || CONVERT(INT, SUBSTRING(Quest, 50, 1)) FROM Character WHERE Name = 'Lord1' AND AccountID = 'test1'"))
        ' test1 already uses GameID1 and GameID2, so GameID3 is the first free slot.
        Assert.AreEqual({"Lord1"}, Query("SELECT GameID3 FROM AccountCharacter WHERE Id = 'test1'"))
    End Sub

    <Test>
    Public Sub SkillSlotsAreReadNamedAndWritten()
        Assert.IsEmpty(Dialogs.Answer(DialogResult.OK, Sub()
                                                           GetAllSkillNames()
                                                           GetCharacterSkills("Wizard1")
                                                       End Sub))
        ' Each slot holds a two-hex-digit skill id, and "FF" marks an empty slot, which gets an
        ' empty name.
        Assert.AreEqual({"01", "03", "11", "FF"}, Skills.Take(4).ToArray())
        Assert.IsEmpty(Dialogs.Answer(DialogResult.OK, AddressOf GetCharacterSkillsName))
        Assert.AreEqual({"Poison", "Lightning", "Energy Ball", ""}, SkillsName.Take(4).ToArray())
        Skills(1) = "FF"
        Skills(42) = "2B"
        ' Every slot is written as its id followed by "0000", three bytes per slot. For example,
        ' slots 01 and FF give "0x010000FF0000".
        ReSkill = "0x" & String.Concat(Skills.Select(Function(Slot) Slot & "0000"))
        Assert.AreEqual({"Skills Updated"}, Dialogs.Answer(DialogResult.OK, Sub() UpdateSkillData("Wizard1")))
        GetCharacterSkills("Wizard1")
        Assert.AreEqual({"01", "FF", "11"}, Skills.Take(3).ToArray())
        Assert.AreEqual("2B", Skills(42))
    End Sub

    <Test>
    Public Sub SQLAddsAddsTheSkillTreeColumns()
        Assert.AreEqual({"Skill Tree Fields Added"}, Dialogs.Answer(DialogResult.OK, AddressOf SQLAdds))
        ' A sum of 0 shows that both new columns exist and start at zero.
        Assert.AreEqual({"0"}, Query("SELECT SCFMasterLevel + SCFMasterPoints FROM Character WHERE Name = 'Elf1'"))
    End Sub

    <Test>
    Public Sub AFailingStatementShowsTheError()
        ' An unknown column name makes GetCharacterData's statement fail. Single also checks that
        ' exactly one dialog appears.
        SCFSQLConnection.dbReset = "NoSuchColumn"
        Dim Texts As List(Of String) = Dialogs.Answer(DialogResult.OK, Sub() GetCharacterData("Wizard1"))
        StringAssert.StartsWith("Error: ", Texts.Single())
        StringAssert.Contains("NoSuchColumn", Texts.Single())
    End Sub
End Class
