' Sign-in stand-in. Signing in belongs to another part of the hospital system, which is not here.
' This plain handler only puts the three session values the credit-note screen reads (UserCode,
' HoCode, IpCounter) into the session from its query string and sends the browser on to the screen.
' Asked without a UserCode (GenFunction.CheckSession sends session-less requests here), it shows a
' form that asks for the three values. It checks no password.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim query = context.Request.QueryString
        If String.IsNullOrEmpty(query("UserCode")) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><body><form method=""get"" action=""SignIn.ashx"">" &
                                   "<label>User code <input name=""UserCode"" /></label> " &
                                   "<label>Hospital code <input name=""HoCode"" /></label> " &
                                   "<label>Counter <input name=""IpCounter"" /></label> " &
                                   "<input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        context.Session("UserCode") = query("UserCode")
        context.Session("HoCode") = query("HoCode")
        context.Session("IpCounter") = query("IpCounter")
        context.Response.Redirect("~/IP/IPCreditNote.aspx")
    End Sub
End Class
