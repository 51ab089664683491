Imports System.Web
Imports System.Web.SessionState

' Stand-in for the hospital system's sign-in page (Login.aspx), which this project does not hold:
' a plain form that keeps what the user enters (user, store counter, hospital code) in the session
' as Session("UserID"), Session("StoreCounter") and Session("HoCode"), and goes on to the Common
' Transaction Search page. It checks no password and no user.
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If context.Request.HttpMethod = "POST" Then
            context.Session("UserID") = context.Request.Form("user")
            context.Session("StoreCounter") = context.Request.Form("counter")
            context.Session("HoCode") = context.Request.Form("hocode")
            context.Response.Redirect("~/PharmacyStore/CommonGRNSearch.aspx", False)
        Else
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
                "<p>User <input name=""user"" /></p><p>Store counter <input name=""counter"" /></p>" &
                "<p>Hospital code <input name=""hocode"" /></p><p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
        End If
    End Sub
End Class
