' Stand-in for the portal's sign-in service (see README): no password. A login name found among
' the portal users sets the session values that the portal's pages read.
Imports System.Web
Imports System.Web.SessionState
Imports Cylaza.Mediware.CAS.Core

Namespace Global.SignIn

    ' Serves ~/PP/Login.aspx (mapped in Web.config): GET shows the form, POST signs in.
    Public Class LoginHandler
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim message As String = ""
            If context.Request.HttpMethod = "POST" Then
                Dim name As String = Convert.ToString(context.Request.Form("UserName")).Trim()
                Dim user As DataRow = (From row As DataRow In New PortalUserBLL().GetAllPortalUsers().Rows
                                       Where name <> "" AndAlso String.Equals(row("PUC_LOGINNAME").ToString(), name, StringComparison.OrdinalIgnoreCase)).FirstOrDefault()
                If user IsNot Nothing Then
                    context.Session("PortalUserCode") = user("PUN_SLNO")
                    context.Session("PortalUserName") = user("PUC_LOGINNAME")
                    context.Session("PortalDispName") = user("PUC_DISPLAYNAME").ToString()
                    context.Session("PortalPatient") = user("PUC_PATIENTNO").ToString()
                    context.Session("HoCode") = user("PUC_HOCODE").ToString()
                    context.Response.Redirect("~/PP/Home.aspx", False)
                    Return
                End If
                message = "<p>Unknown user name.</p>"
            End If
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" & message &
                                   "<label>User name <input name=""UserName"" /></label> <button type=""submit"">Sign in</button></form></body></html>")
        End Sub
    End Class

End Namespace
