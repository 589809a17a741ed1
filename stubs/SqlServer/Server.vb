''' <summary>
''' Stand-in for Microsoft SQL Server, which these machines do not have: a small TDS server for
''' the Mu Editor. It listens on 127.0.0.1 at the port given first on its command line (1433 by
''' default) and answers PRELOGIN (no encryption), LOGIN7 (the user is not checked: sign-in is not
''' rebuilt), SQL batches and sp_executesql calls. Engine carries every statement out on SQLite.
''' Usage: SqlServer.exe [port] [data file]; a new data file is made from Schema.sql beside it.
''' </summary>
Module Server
    Private Const PacketSize As Integer = 4096

    Sub Main(ByVal Args() As String)
        ' A port given on the command line is the only one listened on, and only on loopback.
        Dim Port As Integer = If(Args.Length > 0, CInt(Args(0)), 1433)
        Dim Here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim DataFile As String = If(Args.Length > 1, Args(1), Path.Combine(Here, "data", "MuOnline.db"))
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, Port)
        Listener.Start()
        Dim Db As New Engine(DataFile, Path.Combine(Here, "Schema.sql"))
        Console.WriteLine("SQL Server stand-in listening on port " & Port & ", data in " & DataFile)
        Do
            Dim Client As Net.Sockets.TcpClient = Listener.AcceptTcpClient()
            Dim Worker As New Threading.Thread(Sub() Serve(Client, Db))
            Worker.IsBackground = True
            Worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal Client As Net.Sockets.TcpClient, ByVal Db As Engine)
        Using Client
            Dim Stream As Net.Sockets.NetworkStream = Client.GetStream()
            Try
                Do
                    Dim Type As Byte
                    Dim Message As Byte() = ReadMessage(Stream, Type)
                    If Message Is Nothing Then Exit Do
                    Dim Reply As New MemoryStream
                    Select Case Type
                        Case &H12 : PreLogin(Reply)
                        Case &H10 : Login(Message, Reply)
                        Case &H1 : Batch(Message, Reply, Db)
                        Case &H3 : Rpc(Message, Reply, Db)
                        Case &H6 : Done(Reply, &HFD, &H20, 0)
                        Case Else : Exit Do
                    End Select
                    Send(Stream, Reply.ToArray())
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    Private Function ReadMessage(ByVal Stream As Stream, ByRef Type As Byte) As Byte()
        Dim Body As New MemoryStream
        Do
            Dim Header As Byte() = ReadExact(Stream, 8)
            If Header Is Nothing Then Return Nothing
            Type = Header(0)
            Dim Data As Byte() = ReadExact(Stream, Header(2) * 256 + Header(3) - 8)
            If Data Is Nothing Then Return Nothing
            Body.Write(Data, 0, Data.Length)
            If (Header(1) And 1) = 1 Then Return Body.ToArray()
        Loop
    End Function

    Private Function ReadExact(ByVal Stream As Stream, ByVal Count As Integer) As Byte()
        Dim Buffer(Count - 1) As Byte
        Dim Done As Integer = 0
        While Done < Count
            Dim Got As Integer = Stream.Read(Buffer, Done, Count - Done)
            If Got = 0 Then Return Nothing
            Done += Got
        End While
        Return Buffer
    End Function

    ''' <summary>Sends a reply as tabular-result packets of at most PacketSize bytes.</summary>
    Private Sub Send(ByVal Stream As Stream, ByVal Data As Byte())
        Dim Offset As Integer = 0
        Dim Id As Byte = 1
        Do
            Dim Length As Integer = Math.Min(PacketSize - 8, Data.Length - Offset)
            Dim Last As Boolean = Offset + Length = Data.Length
            Dim Packet(Length + 7) As Byte
            Packet(0) = 4
            Packet(1) = If(Last, 1, 0)
            Packet(2) = CByte((Length + 8) >> 8)
            Packet(3) = CByte((Length + 8) And 255)
            Packet(6) = Id
            Array.Copy(Data, Offset, Packet, 8, Length)
            Stream.Write(Packet, 0, Packet.Length)
            Offset += Length
            Id = CByte((Id + 1) And 255)
            If Last Then Exit Do
        Loop
    End Sub

    Private Sub PreLogin(ByVal Reply As MemoryStream)
        ' VERSION, ENCRYPTION (not supported), INSTOPT, THREADID and MARS, then their data.
        Dim Options As Byte()() = {New Byte() {10, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim Offset As Integer = Options.Length * 5 + 1
        For i As Integer = 0 To Options.Length - 1
            Reply.Write(New Byte() {CByte(i), 0, CByte(Offset), 0, CByte(Options(i).Length)}, 0, 5)
            Offset += Options(i).Length
        Next
        Reply.WriteByte(&HFF)
        For Each Data As Byte() In Options
            Reply.Write(Data, 0, Data.Length)
        Next
    End Sub

    Private Sub Login(ByVal Message As Byte(), ByVal Reply As MemoryStream)
        ' The database name comes from the LOGIN7 database offset and length, and any name is
        ' accepted; an empty one becomes master in this stub, where SQL Server would use the
        ' login's default database.
        Dim Database As String = Encoding.Unicode.GetString(Message, BitConverter.ToUInt16(Message, 68), BitConverter.ToUInt16(Message, 70) * 2)
        If Database = "" Then Database = "master"
        Dim Token As New MemoryStream
        Token.WriteByte(1)
        BVarChar(Token, Database)
        BVarChar(Token, "master")
        WriteToken(Reply, &HE3, Token)
        Token = New MemoryStream
        Token.Write(New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0}, 0, 8)
        WriteToken(Reply, &HE3, Token)
        Token = New MemoryStream
        Token.WriteByte(4)
        ' The packet size reported, as both the new and the old value, is always this fixed 4096;
        ' SQL Server instead settles on the size the client asks for in LOGIN7.
        BVarChar(Token, PacketSize.ToString)
        BVarChar(Token, PacketSize.ToString)
        WriteToken(Reply, &HE3, Token)
        Token = New MemoryStream
        Token.Write(New Byte() {1, &H74, 0, 0, 4}, 0, 5)
        BVarChar(Token, "SqlServer stand-in")
        Token.Write(New Byte() {10, 0, 0, 0}, 0, 4)
        WriteToken(Reply, &HAD, Token)
        Done(Reply, &HFD, 0, 0)
    End Sub

    Private Sub Batch(ByVal Message As Byte(), ByVal Reply As MemoryStream, ByVal Db As Engine)
        Dim Headers As Integer = BitConverter.ToInt32(Message, 0)
        Dim Sql As String = Encoding.Unicode.GetString(Message, Headers, Message.Length - Headers)
        WriteResults(Reply, Db.Execute(Sql, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)), &HFD)
    End Sub

    ''' <summary>
    ''' sp_executesql: the statement, the parameter declarations, then the parameters, which
    ''' become the statement's variables.
    ''' </summary>
    Private Sub Rpc(ByVal Message As Byte(), ByVal Reply As MemoryStream, ByVal Db As Engine)
        Dim Reader As New BinaryReader(New MemoryStream(Message), Encoding.Unicode)
        ' The procedure name or id is read and dropped, so every RPC is run as if it were
        ' sp_executesql, whereas SQL Server runs the procedure the request names.
        Reader.ReadBytes(Reader.ReadInt32() - 4)
        Dim NameLength As Integer = Reader.ReadUInt16()
        If NameLength = &HFFFF Then Reader.ReadUInt16() Else Reader.ReadChars(NameLength)
        Reader.ReadUInt16()
        Dim Values As New List(Of Object)
        Dim Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        While Reader.BaseStream.Position < Message.Length
            Dim Name As New String(Reader.ReadChars(Reader.ReadByte()))
            Reader.ReadByte()
            Dim Value As Object = ReadValue(Reader)
            Values.Add(Value)
            If Values.Count > 2 Then Vars(Name) = Value
        End While
        Dim Results As List(Of Engine.Result) = Db.Execute(CStr(Values(0)), Vars)
        WriteResults(Reply, Results, &HFF)
        Reply.Write(New Byte() {&H79, 0, 0, 0, 0}, 0, 5)
        Done(Reply, &HFE, If(Results.Count > 0 AndAlso Results(Results.Count - 1).ErrorMessage IsNot Nothing, 2, 0), 0)
    End Sub

    ''' <summary>A parameter value: nvarchar, varchar, varbinary (PLP when MAX) or an integer.</summary>
    Private Function ReadValue(ByVal Reader As BinaryReader) As Object
        Dim Type As Byte = Reader.ReadByte()
        Select Case Type
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD
                Dim MaxLength As Integer = Reader.ReadUInt16()
                If Type <> &HA5 AndAlso Type <> &HAD Then Reader.ReadBytes(5)
                Dim Data As Byte()
                If MaxLength = &HFFFF Then
                    If Reader.ReadUInt64() = UInt64.MaxValue Then Return DBNull.Value
                    Dim Plp As New MemoryStream
                    Do
                        Dim Chunk As Integer = Reader.ReadInt32()
                        If Chunk = 0 Then Exit Do
                        Plp.Write(Reader.ReadBytes(Chunk), 0, Chunk)
                    Loop
                    Data = Plp.ToArray()
                Else
                    Dim Length As Integer = Reader.ReadUInt16()
                    If Length = &HFFFF Then Return DBNull.Value
                    Data = Reader.ReadBytes(Length)
                End If
                If Type = &HA5 OrElse Type = &HAD Then Return Data
                If Type = &HE7 OrElse Type = &HEF Then Return Encoding.Unicode.GetString(Data)
                Return Encoding.Default.GetString(Data)
            Case &H26
                Reader.ReadByte()
                Select Case Reader.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return CLng(Reader.ReadByte())
                    Case 2 : Return CLng(Reader.ReadInt16())
                    Case 4 : Return CLng(Reader.ReadInt32())
                    Case Else : Return Reader.ReadInt64()
                End Select
            Case Else
                ' The thrown IOException ends the whole connection, because Serve leaves its loop
                ' on it, where SQL Server accepts these other parameter types.
                Throw New IOException("Parameter type " & Type & " is not supported")
        End Select
    End Function

    ''' <summary>
    ''' Each statement's result set (every column as nvarchar) and DONE, or an ERROR token whose
    ''' message SqlClient throws.
    ''' </summary>
    Private Sub WriteResults(ByVal Reply As MemoryStream, ByVal Results As List(Of Engine.Result), ByVal DoneToken As Byte)
        For i As Integer = 0 To Results.Count - 1
            Dim Result As Engine.Result = Results(i)
            Dim More As Integer = If(i < Results.Count - 1, 1, 0)
            If Result.ErrorMessage IsNot Nothing Then
                Dim Token As New MemoryStream
                Dim Writer As New BinaryWriter(Token, Encoding.Unicode)
                ' Every error goes out as number 50000, state 1, severity 16, whatever failed,
                ' unlike SQL Server, which reports each error's own number and severity.
                Writer.Write(50000)
                Writer.Write(New Byte() {1, 16})
                Writer.Write(CUShort(Result.ErrorMessage.Length))
                Writer.Write(Result.ErrorMessage.ToCharArray())
                Writer.Write(New Byte() {0, 0})
                Writer.Write(1)
                WriteToken(Reply, &HAA, Token)
                Done(Reply, DoneToken, 2 Or More, 0)
            ElseIf Result.Columns IsNot Nothing Then
                Dim Writer As New BinaryWriter(Reply, Encoding.Unicode)
                Writer.Write(CByte(&H81))
                Writer.Write(CUShort(Result.Columns.Count))
                For Each Column As String In Result.Columns
                    Writer.Write(0)
                    Writer.Write(CUShort(1))
                    Writer.Write(New Byte() {&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})
                    BVarChar(Reply, Column)
                Next
                For Each Row As String() In Result.Rows
                    Writer.Write(CByte(&HD1))
                    For Each Value As String In Row
                        If Value Is Nothing Then
                            Writer.Write(CUShort(&HFFFF))
                        Else
                            Writer.Write(CUShort(Value.Length * 2))
                            Writer.Write(Value.ToCharArray())
                        End If
                    Next
                Next
                Done(Reply, DoneToken, &H10 Or More, Result.Rows.Count)
            Else
                Done(Reply, DoneToken, If(Result.Count >= 0, &H10, 0) Or More, Math.Max(Result.Count, 0))
            End If
        Next
        If Results.Count = 0 Then Done(Reply, DoneToken, 0, 0)
    End Sub

    Private Sub Done(ByVal Reply As MemoryStream, ByVal Token As Byte, ByVal Status As Integer, ByVal Count As Long)
        Dim Writer As New BinaryWriter(Reply)
        Writer.Write(Token)
        Writer.Write(CUShort(Status))
        Writer.Write(CUShort(0))
        Writer.Write(Count)
    End Sub

    Private Sub WriteToken(ByVal Reply As MemoryStream, ByVal Type As Byte, ByVal Token As MemoryStream)
        Reply.WriteByte(Type)
        Reply.Write(BitConverter.GetBytes(CUShort(Token.Length)), 0, 2)
        Token.WriteTo(Reply)
    End Sub

    Private Sub BVarChar(ByVal Stream As MemoryStream, ByVal Text As String)
        Stream.WriteByte(CByte(Text.Length))
        Dim Data As Byte() = Encoding.Unicode.GetBytes(Text)
        Stream.Write(Data, 0, Data.Length)
    End Sub
End Module
