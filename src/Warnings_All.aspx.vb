''' <summary>
''' Page code-behind inheriting Page, with a Load handler that performs no work.
''' </summary>
Public Class Warnings_All
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
