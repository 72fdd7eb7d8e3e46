''' <summary>
''' Stand-in for the sign-in page of the larger program, which is not part of this project. It asks for the
''' head office code, keeps it in Session("HoCode") and returns to the page that sent the user here.
''' </summary>
Public Class SignInStandIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request.QueryString("ReturnUrl"), "~/Laundry/UniformWashingVendorList.aspx")
        If context.Request.HttpMethod = "POST" Then
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Response.Redirect(returnUrl)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
            "<form method=""post""><label>Head office code <input name=""HoCode"" autofocus></label> " &
            "<input type=""submit"" value=""Sign in""></form></body></html>")
    End Sub
End Class
