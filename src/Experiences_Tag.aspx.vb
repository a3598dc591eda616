''' <summary>
''' ASP.NET page class; its Load handler does nothing, adding no server-side logic.
''' </summary>
Public Class Experiences_Tag
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
