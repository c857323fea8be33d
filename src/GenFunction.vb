Imports System.IO
Imports System.Web

' The portal's own helpers for its pages.
Public Class GenFunction

    ' Sends the browser to the portal's sign-in page, and ends the request, when the portal
    ' session has no signed-in user.
    Public Sub CheckPotalSession()
        Dim context As HttpContext = HttpContext.Current
        If Convert.ToString(context.Session("PortalUserCode")) = "" Then
            context.Response.Redirect("~/PP/Login.aspx", True)
        End If
    End Sub

    ' Appends one entry to the log file App_Data/ErrorLog.txt: the time, the message, the two
    ' strings as given, and the exception's type, message and stack trace.
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
        Dim folder As String = HttpContext.Current.Server.MapPath("~/App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                           String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} | {2} | {3}{4}{5}{4}{4}", Now, message, source, detail, Environment.NewLine, ex))
    End Sub

End Class
