''' <summary>
''' Page code-behind whose Load handler performs no work at all.
''' </summary>
Public Class Experiences
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
