' Stand-in for the program's sign-in screen, which is not part of this project: a plain form, with no
' password, that puts the typed HoCode, UserCode, UserName and StoreCounter in the session and returns
' to the page that sent the user here (ReturnUrl), or to the quotation list.
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly Fields As String() = {"HoCode", "UserCode", "UserName", "StoreCounter"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request.QueryString("ReturnUrl"), "~/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx")
        If context.Request.HttpMethod = "POST" Then
            For Each name As String In Fields
                context.Session(name) = context.Request.Form(name)
            Next
            context.Response.Redirect(returnUrl)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post""><h3>Sign in (stand-in)</h3>")
        For Each name As String In Fields
            context.Response.Write($"<p><label>{name} <input type=""text"" name=""{name}"" /></label></p>")
        Next
        context.Response.Write("<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
