' Stand-in for the sign-in service, which is no part of this site: at the login URL of forms
' authentication it asks for a traveller name, signs that name in with no password and returns
' the traveller to the page asked for.
Public Class Login
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim travellerName As String = context.Request.Form("traveller_name")
        If String.IsNullOrEmpty(travellerName) Then
            context.Response.Write("<form method=""post""><label>Traveller name <input name=""traveller_name""></label> <input type=""submit"" value=""Sign in""></form>")
        Else
            FormsAuthentication.RedirectFromLoginPage(travellerName, False)
        End If
    End Sub

End Class
