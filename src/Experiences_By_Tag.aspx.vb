''' <summary>
''' ASP.NET page code-behind whose Load handler runs no code on any request.
''' </summary>
Public Class Experiences_By_Tag
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
