Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports Xunit

' Starts the site as the README does, on 127.0.0.1, with a data file of the tests' own for the
' Cylaza.Mediware.CAS stand-in, and stops it after the tests.
Public Class Site
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public Shared ReadOnly LogFile As String = Path.Combine(Root, "src", "App_Data", "ErrorLog.txt")
    Private ReadOnly DataFile As String = Path.GetTempFileName()
    Private ReadOnly Server As Process

    Public Sub New()
        Dim start As New ProcessStartInfo("bash", Path.Combine(Root, "start.sh")) With {.UseShellExecute = False}
        start.EnvironmentVariables("CAS_DATA_FILE") = DataFile
        Server = Process.Start(start)
        For attempt As Integer = 1 To 300
            Try
                Using client As New HttpClient
                    If client.GetAsync(Url("Login.aspx")).Result.IsSuccessStatusCode Then Return
                End Using
            Catch ex As AggregateException
            End Try
            Threading.Thread.Sleep(1000)
        Next
        Throw New TimeoutException("The site did not start.")
    End Sub

    Public Shared Function Url(ByVal page As String) As String
        Return "http://127.0.0.1:8080/PP/" & page
    End Function

    ' The hospital's data that the site reads on its next request.
    Public Sub Serve(ParamArray rows() As XElement)
        Call <CasData><%= rows %></CasData>.Save(DataFile)
    End Sub

    ' A client that keeps the session's cookie.
    Public Shared Function Browser() As HttpClient
        Return New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    End Function

    ' Signs in through the sign-in stand-in; answers the page that it leads to.
    Public Shared Function SignIn(ByVal client As HttpClient, ByVal user As String) As String
        Dim form As New FormUrlEncodedContent({New KeyValuePair(Of String, String)("UserName", user)})
        Return client.PostAsync(Url("Login.aspx"), form).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The home page's HTML for a signed-in user.
    Public Shared Function Home(ByVal user As String, Optional ByVal query As String = "") As String
        Using client As HttpClient = Browser()
            SignIn(client, user)
            Return client.GetStringAsync(Url("Home.aspx" & query)).Result
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", Server.Id.ToString()).WaitForExit()
        Server.WaitForExit()
        File.Delete(DataFile)
    End Sub
End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class
