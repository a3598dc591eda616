Partial Public Class Experiences_Tag
End Class
