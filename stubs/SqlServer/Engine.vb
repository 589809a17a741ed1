''' <summary>
''' The SQL side of the SQL Server stand-in: carries out SQL Server's dialect, as far as the Mu
''' Editor uses it, on one SQLite database for all catalogs. Three-part names lose their catalog,
''' "alias = expr" in a select list, CONVERT and SUBSTRING are rewritten for SQLite, and DECLARE,
''' EXEC and CREATE PROCEDURE are carried out here, with procedures kept in the table
''' sys_procedures.
''' </summary>
Public Class Engine
    Public Class Result
        Public Columns As List(Of String)
        Public Rows As New List(Of String())
        Public Count As Integer = -1
        Public ErrorMessage As String
    End Class

    Private ReadOnly Db As SqliteConnection
    Private Shared ReadOnly Token As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|--[^\n]*|[@\w]+|\S", RegexOptions.Singleline)
    Private Shared ReadOnly Starters As String() = {"DECLARE", "EXEC", "EXECUTE", "INSERT", "UPDATE", "DELETE", "SELECT", "ALTER", "CREATE"}
    Private Const Options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    Public Sub New(ByVal DataFile As String, ByVal SchemaFile As String)
        Dim IsNew As Boolean = Not File.Exists(DataFile)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(DataFile)))
        SqliteFunction.RegisterFunction(GetType(ConvertFunction))
        Db = New SqliteConnection("Data Source=" & DataFile)
        Db.Open()
        If Not IsNew Then Return
        Execute("CREATE TABLE sys_procedures (Name TEXT COLLATE NOCASE PRIMARY KEY, Params TEXT, Body TEXT)", Nothing)
        For Each Script As String In Regex.Split(File.ReadAllText(SchemaFile), "^\s*GO\s*$", RegexOptions.Multiline)
            Dim Failed As Result = Execute(Script, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)).Find(Function(R) R.ErrorMessage IsNot Nothing)
            If Failed IsNot Nothing Then Throw New InvalidDataException(Failed.ErrorMessage)
        Next
    End Sub

    ''' <summary>
    ''' Runs a batch with the given variables, statement by statement, up to the first error,
    ''' which ends the list of results.
    ''' </summary>
    Public Function Execute(ByVal Sql As String, ByVal Vars As Dictionary(Of String, Object)) As List(Of Result)
        Dim Results As New List(Of Result)
        SyncLock Db
            Try
                If Regex.IsMatch(Sql, "^\s*CREATE\s+PROC", Options) Then
                    CreateProcedure(Sql)
                    Results.Add(New Result)
                Else
                    For Each Statement As String In SplitStatements(Sql)
                        Run(Statement, Vars, Results)
                    Next
                End If
            Catch ex As Exception
                Results.Add(New Result With {.ErrorMessage = Regex.Replace(ex.Message, "^SQLite error\s*", "")})
            End Try
        End SyncLock
        Return Results
    End Function

    ''' <summary>Splits a batch at semicolons and at the keywords that begin a statement.</summary>
    Private Function SplitStatements(ByVal Sql As String) As List(Of String)
        Dim Statements As New List(Of String)
        Dim Start As Integer = 0
        Dim Depth As Integer = 0
        Dim First As String = Nothing
        For Each M As Match In Token.Matches(Sql)
            Dim Word As String = M.Value.ToUpperInvariant()
            If Word = "(" Then Depth += 1
            If Word = ")" Then Depth -= 1
            If Depth = 0 AndAlso (Word = ";" OrElse (First IsNot Nothing AndAlso Array.IndexOf(Starters, Word) >= 0 AndAlso Not (Word = "SELECT" AndAlso First = "INSERT"))) Then
                Statements.Add(Sql.Substring(Start, M.Index - Start))
                Start = If(Word = ";", M.Index + 1, M.Index)
                First = Nothing
            End If
            If First Is Nothing AndAlso Word <> ";" AndAlso Not Word.StartsWith("--") Then First = Word
        Next
        Statements.Add(Sql.Substring(Start))
        Return Statements.FindAll(Function(S) Token.Matches(S).Cast(Of Match).Any(Function(T) Not T.Value.StartsWith("--")))
    End Function

    Private Sub Run(ByVal Statement As String, ByVal Vars As Dictionary(Of String, Object), ByVal Results As List(Of Result))
        Dim Word As String = Regex.Match(Statement, "\w+").Value.ToUpperInvariant()
        If Word = "DECLARE" Then
            For Each M As Match In Regex.Matches(Statement, "(@\w+)\s+\w+")
                ' Only the names are kept; the type and any initial value after = are dropped, so
                ' each variable starts as NULL even where SQL Server would give it that initial
                ' value.
                Vars(M.Groups(1).Value) = DBNull.Value
            Next
        ElseIf Word = "EXEC" OrElse Word = "EXECUTE" Then
            RunProcedure(Statement, Vars, Results)
        Else
            Results.Add(Query(Translate(Statement), Vars))
        End If
    End Sub

    Private Function Query(ByVal Sql As String, ByVal Vars As Dictionary(Of String, Object)) As Result
        Using Command As New SqliteCommand(Sql, Db)
            For Each Name As String In Regex.Matches(Regex.Replace(Sql, "'(?:[^']|'')*'", ""), "@\w+").Cast(Of Match).Select(Function(M) M.Value).Distinct(StringComparer.OrdinalIgnoreCase)
                If Vars Is Nothing OrElse Not Vars.ContainsKey(Name) Then Throw New ArgumentException("Must declare the scalar variable """ & Name & """.")
                Command.Parameters.AddWithValue(Name, Vars(Name))
            Next
            Using Reader As SqliteDataReader = Command.ExecuteReader()
                Dim Result As New Result With {.Count = Reader.RecordsAffected}
                If Reader.FieldCount = 0 Then Return Result
                Result.Columns = New List(Of String)
                For i As Integer = 0 To Reader.FieldCount - 1
                    Result.Columns.Add(Reader.GetName(i))
                Next
                While Reader.Read()
                    Dim Row(Reader.FieldCount - 1) As String
                    For i As Integer = 0 To Reader.FieldCount - 1
                        Row(i) = AsText(Reader.GetValue(i))
                    Next
                    Result.Rows.Add(Row)
                End While
                Return Result
            End Using
        End Using
    End Function

    ''' <summary>A value as SQL Server's client would print it: 12 not 12.0, bytes as 0x….</summary>
    Private Shared Function AsText(ByVal Value As Object) As String
        If Value Is DBNull.Value Then Return Nothing
        If TypeOf Value Is Byte() Then Return "0x" & BitConverter.ToString(CType(Value, Byte())).Replace("-", "")
        Return Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Rewrites one statement of SQL Server's dialect into SQLite's.</summary>
    Private Function Translate(ByVal Sql As String) As String
        Sql = SelectAliases(Sql)
        Dim Parts As String() = Regex.Split(Sql, "('(?:[^']|'')*')")
        For i As Integer = 0 To Parts.Length - 1 Step 2
            Dim Part As String = Parts(i)
            Part = Regex.Replace(Part, "\b\w+\.\w*\.(?=[\w\[])", "")
            Part = Regex.Replace(Part, "\b0x([0-9a-f]*)", Function(M) "X'" & If(M.Groups(1).Length Mod 2 = 1, "0", "") & M.Groups(1).Value & "'", RegexOptions.IgnoreCase)
            Part = Regex.Replace(Part, "\bCONVERT\s*\(\s*(\w+(?:\s*\(\s*\w+\s*\))?)\s*,", "mssql_convert('$1',", RegexOptions.IgnoreCase)
            Part = Regex.Replace(Part, "\bSUBSTRING\s*\(", "substr(", RegexOptions.IgnoreCase)
            Parts(i) = Part
        Next
        Return String.Concat(Parts)
    End Function

    ''' <summary>In a SELECT, each "alias = expr" of the select list becomes "expr AS alias".</summary>
    Private Function SelectAliases(ByVal Sql As String) As String
        Dim Tokens As List(Of Match) = Token.Matches(Sql).Cast(Of Match).ToList()
        If Tokens.Count = 0 OrElse Tokens(0).Value.ToUpperInvariant() <> "SELECT" Then Return Sql
        Dim Bounds As New List(Of Integer) From {Tokens(0).Index + 6}
        Dim Depth As Integer = 0
        For Each T As Match In Tokens.Skip(1)
            Dim Word As String = T.Value.ToUpperInvariant()
            If Word = "(" Then Depth += 1
            If Word = ")" Then Depth -= 1
            If Depth = 0 AndAlso (Word = "," OrElse Word = "FROM") Then Bounds.Add(T.Index)
            If Depth = 0 AndAlso Word = "FROM" Then Exit For
        Next
        If Bounds.Count = 1 Then Bounds.Add(Sql.Length)
        Dim Output As New StringBuilder(Sql.Substring(0, Bounds(0)))
        For i As Integer = 0 To Bounds.Count - 2
            Dim Item As String = Sql.Substring(Bounds(i), Bounds(i + 1) - Bounds(i))
            Dim M As Match = Regex.Match(Item, "^(,?\s*)(\w+|\[[^\]]*\])\s*=(?!=)(.*)$", RegexOptions.Singleline)
            Output.Append(If(M.Success, M.Groups(1).Value & M.Groups(3).Value.Trim() & " AS " & M.Groups(2).Value & " ", Item))
        Next
        Return Output.Append(Sql.Substring(Bounds(Bounds.Count - 1))).ToString()
    End Function

    ''' <summary>
    ''' CREATE PROCEDURE name @p TYPE, … AS [BEGIN] body [END]: kept in sys_procedures.
    ''' </summary>
    Private Sub CreateProcedure(ByVal Sql As String)
        Dim M As Match = Regex.Match(Sql, "^\s*CREATE\s+PROC(?:EDURE)?\s+([\w\.\[\]]+)\s*(.*?)\s+AS\s+(?:BEGIN\s+(.*)\s+END|(.*))\s*;?\s*$", Options)
        If Not M.Success Then Throw New ArgumentException("Incorrect syntax near 'PROCEDURE'.")
        Dim Name As String = BareName(M.Groups(1).Value)
        If Query("SELECT Name FROM sys_procedures WHERE Name = @Name", New Dictionary(Of String, Object) From {{"@Name", Name}}).Rows.Count > 0 Then
            Throw New ArgumentException("There is already an object named '" & Name & "' in the database.")
        End If
        ' The body is stored as text without being parsed, so a syntax error in it shows only when
        ' EXEC runs it, whereas SQL Server rejects it at CREATE.
        Query("INSERT INTO sys_procedures (Name, Params, Body) VALUES (@Name, @Params, @Body)", New Dictionary(Of String, Object) From {
            {"@Name", Name}, {"@Params", M.Groups(2).Value}, {"@Body", M.Groups(3).Value & M.Groups(4).Value}})
    End Sub

    ''' <summary>
    ''' EXEC name args: master..XP_MD5_EncodeKeyVal @value, @key, @out OUT is computed here; any
    ''' other name runs its stored body with the arguments bound to its parameters.
    ''' </summary>
    Private Sub RunProcedure(ByVal Statement As String, ByVal Vars As Dictionary(Of String, Object), ByVal Results As List(Of Result))
        Dim M As Match = Regex.Match(Statement, "^\s*EXEC(?:UTE)?\s+([\w\.\[\]]+)\s*(.*?)\s*$", Options)
        Dim Name As String = BareName(M.Groups(1).Value)
        Dim Args As List(Of String) = SplitArguments(M.Groups(2).Value)
        If Name.Equals("XP_MD5_EncodeKeyVal", StringComparison.OrdinalIgnoreCase) Then
            Dim Text As String = Convert.ToString(Evaluate(Args(1), Vars)) & Convert.ToString(Evaluate(Args(0), Vars))
            Vars(Regex.Match(Args(2), "@\w+").Value) = Security.Cryptography.MD5.Create().ComputeHash(Encoding.Default.GetBytes(Text))
            Return
        End If
        Dim Found As Result = Query("SELECT Params, Body FROM sys_procedures WHERE Name = @Name", New Dictionary(Of String, Object) From {{"@Name", Name}})
        If Found.Rows.Count = 0 Then Throw New ArgumentException("Could not find stored procedure '" & Name & "'.")
        Dim Locals As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim Params As MatchCollection = Regex.Matches(Found.Rows(0)(0), "(@\w+)\s+(\w+)(?:\s*\(\s*(\d+)\s*\))?")
        ' Arguments match parameters by position only, and any beyond the last parameter are
        ' ignored, where SQL Server reports too many arguments.
        For i As Integer = 0 To Params.Count - 1
            If i >= Args.Count Then Throw New ArgumentException("Procedure '" & Name & "' expects parameter '" & Params(i).Groups(1).Value & "', which was not supplied.")
            Dim Value As Object = Evaluate(Args(i), Vars)
            If Params(i).Groups(2).Value.ToUpperInvariant().EndsWith("CHAR") AndAlso Value IsNot DBNull.Value Then
                Value = Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
                If Params(i).Groups(3).Success AndAlso Value.Length > CInt(Params(i).Groups(3).Value) Then Value = Value.Substring(0, CInt(Params(i).Groups(3).Value))
            End If
            ' Only parameters whose type ends in CHAR are converted; a value for an INT or other
            ' parameter keeps the type its expression gave, where SQL Server converts it to the
            ' declared type.
            Locals(Params(i).Groups(1).Value) = Value
        Next
        ' The body runs on Locals, and nothing is copied back into Vars, so OUTPUT parameters of
        ' stored procedures do not reach the caller as they do in SQL Server.
        For Each Inner As String In SplitStatements(Found.Rows(0)(1))
            Run(Inner, Locals, Results)
        Next
    End Sub

    Private Function SplitArguments(ByVal Text As String) As List(Of String)
        Dim Args As New List(Of String)
        Dim Start As Integer = 0
        Dim Depth As Integer = 0
        For Each T As Match In Token.Matches(Text)
            If T.Value = "(" Then Depth += 1
            If T.Value = ")" Then Depth -= 1
            If T.Value = "," AndAlso Depth = 0 Then
                Args.Add(Text.Substring(Start, T.Index - Start).Trim())
                Start = T.Index + 1
            End If
        Next
        If Text.Trim() <> "" Then Args.Add(Text.Substring(Start).Trim())
        Return Args
    End Function

    Private Function Evaluate(ByVal Expression As String, ByVal Vars As Dictionary(Of String, Object)) As Object
        Expression = Regex.Replace(Expression, "\s+OUT(PUT)?$", "", RegexOptions.IgnoreCase)
        Using Command As New SqliteCommand(Translate("SELECT " & Expression), Db)
            For Each Pair As KeyValuePair(Of String, Object) In Vars
                If Regex.IsMatch(Expression, Regex.Escape(Pair.Key) & "\b", RegexOptions.IgnoreCase) Then Command.Parameters.AddWithValue(Pair.Key, Pair.Value)
            Next
            Return Command.ExecuteScalar()
        End Using
    End Function

    Private Shared Function BareName(ByVal Name As String) As String
        Return Name.Substring(Name.LastIndexOf("."c) + 1).Trim("["c, "]"c)
    End Function
End Class

''' <summary>
''' CONVERT(type, value) as SQL Server does it for the types the program uses: to an integer from
''' bytes (big-endian, empty gives 0) or text, and to binary from text (its characters' bytes)
''' or bytes, cut to the given length.
''' </summary>
<SqliteFunction(Name:="mssql_convert", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class ConvertFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(ByVal Args() As Object) As Object
        Dim Type As String = Convert.ToString(Args(0)).ToUpperInvariant()
        Dim Value As Object = Args(1)
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return DBNull.Value
        Dim Size As Match = Regex.Match(Type, "\((\d+)\)")
        If Type.Contains("INT") Then
            If TypeOf Value Is Byte() Then
                Dim Number As Long = 0
                For Each B As Byte In CType(Value, Byte())
                    Number = Number * 256 + B
                Next
                Return Number
            End If
            Dim Parsed As Long
            If Long.TryParse(Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture).Trim(), Parsed) Then Return Parsed
            ' Text that is not an integer, such as 'abc', gives NULL here, where SQL Server's
            ' CONVERT raises a conversion error.
            Return DBNull.Value
        ElseIf Type.Contains("BINARY") Then
            Dim Data As Byte() = If(TypeOf Value Is Byte(), CType(Value, Byte()), Encoding.Default.GetBytes(Convert.ToString(Value)))
            ' Data is only cut, never padded: for BINARY(n), SQL Server pads a shorter value with
            ' zero bytes up to n, while this returns it at its own length.
            If Size.Success AndAlso Data.Length > CInt(Size.Groups(1).Value) Then Array.Resize(Data, CInt(Size.Groups(1).Value))
            Return Data
        End If
        ' Any other type, such as VARCHAR, returns the value unchanged instead of converting it.
        Return Value
    End Function
End Class
