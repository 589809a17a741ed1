Public Class EditChr

End Class
