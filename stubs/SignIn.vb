' Stand-in for the larger program's sign-in page, which is not part of this project.
' It checks no password: it puts the user code and HO code it is given into the session
' and returns to ReturnUrl. Without a user code it shows a form asking for them.
Imports System.Web.SessionState

Namespace Stubs

    Public Class SignIn
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim returnUrl As String = context.Request("ReturnUrl")
            If context.Request("UserCode") <> "" Then
                context.Session("UserCode") = context.Request("UserCode")
                If context.Request("HoCode") <> "" Then context.Session("HoCode") = context.Request("HoCode")
                context.Response.Redirect(If(returnUrl <> "", returnUrl, "CallingPage.html"), False)
                Return
            End If
            context.Response.ContentType = "text/html"
            context.Response.Write("<html><head><title>Sign in (stand-in)</title></head><body><form method=""post"">" _
                + "User code <input name=""UserCode"" /> HO code <input name=""HoCode"" /> " _
                + "<input type=""hidden"" name=""ReturnUrl"" value=""" + HttpUtility.HtmlAttributeEncode(returnUrl) + """ />" _
                + "<input type=""submit"" id=""btnSignIn"" value=""Sign in"" /></form></body></html>")
        End Sub

    End Class

End Namespace
