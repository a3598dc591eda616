''' <summary>
''' Page code-behind; its Load handler is empty and does nothing.
''' </summary>
Public Class Experiences_All
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
