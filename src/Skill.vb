Public Class Skill

End Class
