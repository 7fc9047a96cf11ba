' Stand-in for the hospital system's sign-in service, which is not part of this program. It signs
' nobody in for real: it puts the four values the sign-in gives the pharmacy pages (UserCode,
' UserName, HoCode, StoreCounter) into the session for the user and store it is given, then sends
' the browser to ReturnUrl or to the Store Issue screen. Without values it shows a form for them.

''' <summary>Stand-in sign-in, served at ~/SignIn.aspx.</summary>
Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim returnUrl As String = request("ReturnUrl")
        If String.IsNullOrEmpty(returnUrl) OrElse Not returnUrl.StartsWith("/") Then returnUrl = "PharmacyStore/StoreIssueNew.aspx"
        If Not String.IsNullOrEmpty(request("UserCode")) Then
            For Each key As String In New String() {"UserCode", "UserName", "HoCode", "StoreCounter"}
                context.Session(key) = request(key)
            Next
            context.Response.Redirect(returnUrl)
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<html><head><title>Sign in (stand-in)</title></head><body><h3>Sign in (stand-in)</h3><form method='get'>" &
            "<input type='hidden' name='ReturnUrl' value='" & HttpUtility.HtmlAttributeEncode(returnUrl) & "'/>" &
            "<p>User code <input name='UserCode' value='ADMIN'/></p><p>User name <input name='UserName' value='Administrator'/></p>" &
            "<p>Hospital <input name='HoCode' value='H1'/></p><p>Store counter <input name='StoreCounter' value='ST1'/></p>" &
            "<p><input type='submit' id='btnSignIn' value='Sign in'/></p></form></body></html>")
    End Sub

End Class
