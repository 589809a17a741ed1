Public Class SkyLevels
    ' The Sky Event level of the menu item that opened this window (set by ChildSkyLevels).
    Public Level As Integer
End Class
