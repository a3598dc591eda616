Partial Public Class Experiences_By_Tag
End Class
