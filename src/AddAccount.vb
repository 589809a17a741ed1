''' <summary>
''' Saves the account boxes through UpdateAccountData when Type is 1 and through InsertAccountData
''' otherwise, with the same argument order in both, then calls GetAccount and closes the window.
''' </summary>
Public Class AddAccount
    ' 1 when the window holds an existing account (set by GetAccountInfo).
    Public Type As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Type = 1 Then
            UpdateAccountData(TextBox1.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox2.Text)
        Else
            InsertAccountData(TextBox1.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox2.Text)
        End If
        GetAccount()
        Me.Close()
    End Sub
End Class
