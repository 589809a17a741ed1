''' <summary>
''' Stand-in for Windows' kernel32 INI calls (GetPrivateProfileString and
''' WritePrivateProfileString), which Mono does not have. Compiled into the program. Sections and
''' keys are matched without regard to case; a missing file, section or key gives the default; a
''' write creates the file, the section or the key, or replaces the value.
''' </summary>
Module Kernel32
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Lines As List(Of String) = ReadLines(lpFileName)
        Dim Index As Integer = FindKey(Lines, lpAppName, lpKeyName, 0)
        Dim Value As String = If(lpDefault, "")
        If Index >= 0 Then Value = Lines(Index).Substring(Lines(Index).IndexOf("="c) + 1).Trim()
        If Value.Length > nSize - 1 Then Value = Value.Substring(0, nSize - 1)
        lpReturnedString.Length = 0
        lpReturnedString.Append(Value)
        Return Value.Length
    End Function

    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim Lines As List(Of String) = ReadLines(lpFileName)
        Dim SectionEnd As Integer
        Dim Index As Integer = FindKey(Lines, lpAppName, lpKeyName, SectionEnd)
        Dim Line As String = lpKeyName & "=" & lpString
        If Index >= 0 Then
            Lines(Index) = Line
        ElseIf SectionEnd >= 0 Then
            Lines.Insert(SectionEnd, Line)
        Else
            Lines.Add("[" & lpAppName & "]")
            Lines.Add(Line)
        End If
        IO.File.WriteAllLines(lpFileName, Lines)
        Return 1
    End Function

    Private Function ReadLines(ByVal FileName As String) As List(Of String)
        If IO.File.Exists(FileName) Then Return New List(Of String)(IO.File.ReadAllLines(FileName))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' The line of Key in Section, or -1. SectionEnd is where a new key of the section goes: after
    ''' its last line that is not blank, or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        Dim InSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To Lines.Count - 1
            Dim Line As String = Lines(i).Trim()
            If Line.StartsWith("[") Then
                InSection = String.Equals(Line.Trim("["c, "]"c).Trim(), Section, StringComparison.OrdinalIgnoreCase)
                If InSection Then SectionEnd = i + 1
            ElseIf InSection And Line <> "" Then
                SectionEnd = i + 1
                Dim Equals As Integer = Line.IndexOf("="c)
                If Equals > 0 AndAlso String.Equals(Line.Substring(0, Equals).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function
End Module
