Option Strict On
Option Explicit On


Partial Public Class Experiences
End Class
