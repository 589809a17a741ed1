<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' Answers the modal message boxes (MsgBox, MsgOk) that a job opens, and records their text.
''' </summary>
Public Module Dialogs
    ''' <summary>
    ''' Runs Job on this thread and returns, in order, the text of each message box it showed, each
    ''' closed by setting its DialogResult to Result.
    ''' </summary>
    Public Function Answer(ByVal Result As DialogResult, ByVal Job As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Answered As New HashSet(Of Form)
        ' A Windows Forms timer ticks through the modal box's own message loop, so it fires while
        ' Job is still blocked on the box.
        Dim Timer As New Timer With {.Interval = 20}
        AddHandler Timer.Tick, Sub()
                                   For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' Answered keeps a box that is still open on the next tick
                                       ' from being answered or recorded twice.
                                       If Box.GetType().Name = "MessageBoxForm" AndAlso Box.Visible AndAlso Answered.Add(Box) Then
                                           Texts.Add(CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                                           Box.DialogResult = Result
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            Job()
        Finally
            Timer.Dispose()
        End Try
        Return Texts
    End Function
End Module
