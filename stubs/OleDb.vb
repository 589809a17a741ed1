''' <summary>
''' Stand-in for the Jet OLE DB provider, which Mono does not have: the three OleDb classes that
''' DALBERENEditor_Module uses, with only the members it calls. Compiled into the program in its
''' root namespace, so the module finds them before System.Data.OleDb. The work goes to SQLite:
''' the connection string's Data source is opened as an SQLite file.
''' </summary>
Public Class OleDbConnection
    Implements IDisposable
    Friend ReadOnly Connection As Mono.Data.Sqlite.SqliteConnection

    Public Sub New(ByVal ConnectionString As String)
        Dim Source As String = Text.RegularExpressions.Regex.Match(ConnectionString, "Data source\s*=\s*([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        Connection = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Source.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Sub

    Public Sub Open()
        Connection.Open()
    End Sub

    Public Sub Close()
        Connection.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Connection.Dispose()
    End Sub
End Class

Public Class OleDbCommand
    Private ReadOnly Command As Mono.Data.Sqlite.SqliteCommand

    Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
        Command = New Mono.Data.Sqlite.SqliteCommand(CommandText, Connection.Connection)
    End Sub

    Public Function ExecuteScalar() As Object
        Return Command.ExecuteScalar()
    End Function

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(Command.ExecuteReader())
    End Function
End Class

Public Class OleDbDataReader
    Private ReadOnly Reader As Mono.Data.Sqlite.SqliteDataReader

    Friend Sub New(ByVal Reader As Mono.Data.Sqlite.SqliteDataReader)
        Me.Reader = Reader
    End Sub

    Public Function Read() As Boolean
        Return Reader.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Object
        Get
            Return Reader.GetValue(Index)
        End Get
    End Property

    Public Sub Close()
        Reader.Close()
    End Sub
End Class
