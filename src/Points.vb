Public Class Points
    ' The class and quest of the Points menu item that opened this window (set by ChildPoints).
    Public Clase As Integer
    Public Quest As Integer
End Class
