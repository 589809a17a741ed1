Public Class AddAccount
    ' 1 when the window holds an existing account (set by GetAccountInfo).
    Public Type As Integer

End Class
