Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

' What the patient home page does, tested through the running site.
<Collection("Site")>
Public Class PortalTests
    ''' <summary>
    ''' The one site process that xUnit shares among the tests of the "Site" collection; those tests
    ''' never run in parallel with each other. Each Serve call rewrites the data file that the next
    ''' request reads, so a test sees only the rows it served last.
    ''' </summary>
    Private ReadOnly Site As Site

    ' The result and treatment flags, each with the menu item that it hides.
    Private Shared ReadOnly Flags As String() = {"PSC_ENABLELABRESULT", "PSC_ENABLETABULARVIEW", "PSC_ENABLEPFILEATTACHMENTS", "PSC_ENABLERADRESULT", "PSC_ENABLETREATMENTVIEW"}
    ''' <summary>
    ''' Items(i) is the menu item that Flags(i) set to "N" hides, so the two arrays must stay in the
    ''' same order. The markup around each name keeps "/&gt;Lab Result View&lt;" from matching
    ''' inside "/&gt;Tabular Lab Result View&lt;".
    ''' </summary>
    Private Shared ReadOnly Items As String() = {"/>Lab Result View<", "/>Tabular Lab Result View<", "/>Attachments<", "/>Radiology Result View<", "/>Consultation View<"}

    ''' <summary>
    ''' xUnit passes in the collection fixture, the same Site for every test of the collection.
    ''' </summary>
    Public Sub New(ByVal site As Site)
        Me.Site = site
    End Sub

    Private Shared Function Hospital(Optional ByVal central As String = "N") As XElement
        Return <Hospital><HoCode>H1</HoCode><HospitalName>CITY GENERAL</HospitalName><CentralHospital><%= central %></CentralHospital><WebImagePath>images/web</WebImagePath></Hospital>
    End Function

    ' A settings row of hospital H1 with every flag "Y" but those named, which are "N".
    Private Shared Function Settings(ByVal defaultHospital As String, ParamArray off() As String) As XElement
        Dim row As XElement = <PortalSettings><PSC_HOCODE>H1</PSC_HOCODE><PSC_DEFAULTHOSPITAL><%= defaultHospital %></PSC_DEFAULTHOSPITAL></PortalSettings>
        ' This makes seven flags: the five of Flags plus blood donor and package booking. A name
        ' in off that is not among them changes nothing, and Settings("Y") gives a row with every
        ' flag "Y".
        For Each flag As String In Flags.Concat({"PSC_ENABLEBBDONAR", "PSC_ENABLEPACKAGEBOOKING"})
            row.Add(New XElement(flag, If(off.Contains(flag), "N", "Y")))
        Next
        Return row
    End Function

    Private Shared Function User(ByVal number As Integer, ByVal login As String, Optional ByVal patient As String = Nothing, Optional ByVal doctor As String = Nothing) As XElement
        Return <PortalUser>
                   <PUN_SLNO><%= number %></PUN_SLNO>
                   <PUC_LOGINNAME><%= login %></PUC_LOGINNAME>
                   <PUC_DISPLAYNAME><%= login %> Display</PUC_DISPLAYNAME>
                   <PUC_FAMILYNAME><%= login %> Family</PUC_FAMILYNAME>
                   <%= If(doctor Is Nothing, Nothing, <PUC_DOCODE><%= doctor %></PUC_DOCODE>) %>
                   <%= If(patient Is Nothing, Nothing, <PUC_PATIENTNO><%= patient %></PUC_PATIENTNO>) %>
                   <PUC_HOCODE>H1</PUC_HOCODE>
               </PortalUser>
    End Function

    Private Shared Function Doctor(ByVal code As String, ByVal name As String, ByVal active As String, ByVal hospital As String) As XElement
        Return <Doctor><DoCode><%= code %></DoCode><DocName><%= name %></DocName><Active><%= active %></Active><HoCode><%= hospital %></HoCode></Doctor>
    End Function

    <Fact>
    Public Sub StartPageRendersTheMastersWholeFrame()
        Site.Serve(Hospital(), Settings("Y"), User(1, "KARL"))
        Dim html As String = Site.Home("KARL")
        Dim position As Integer = 0
        For Each part As String In {"<head", "var curUser = 'KARL';", "var curPage = '';", "</script>", "</head>", "<body>", "class=""Banner""",
                                    "KARL Display", "img/nophoto.png", "class=""side_menu_box""", "id=""LeftMenuDiv""", "Book Appointment", "Package Booking<",
                                    "Upcoming Appointments", "Appointment History", "Package Booking History", "My Treatments", "My Profile", "</body>", "</html>"}
            ' IndexOf starts at the previous match, so each part must appear at or after the one
            ' before it; the loop checks order as well as presence. A missing part gives -1, which
            ' fails with the part as the message.
            Dim found As Integer = html.IndexOf(part, position)
            Assert.True(found >= position, part)
            position = found
        Next
        ' Equal counts of "<div" and "</div>" are a rough check that every opened div is closed;
        ' nesting is not checked.
        Assert.Equal(Regex.Matches(html, "<div").Count, Regex.Matches(html, "</div>").Count)
    End Sub

    <Fact>
    Public Sub HomeWithoutSignInGoesToTheSignInPage()
        Using client As HttpClient = Site.Browser()
            ' HttpClient follows the redirect that the home page sends without a session, so the
            ' request message holds the final address: the sign-in page, whose GET answers the
            ' form.
            Dim response As HttpResponseMessage = client.GetAsync(Site.Url("Home.aspx")).Result
            Assert.Equal(Site.Url("Login.aspx"), response.RequestMessage.RequestUri.ToString())
            Assert.Contains("name=""UserName""", response.Content.ReadAsStringAsync().Result)
        End Using
    End Sub

    <Fact>
    Public Sub SignInByLoginNameOpensThatUsersHome()
        Site.Serve(Hospital(), Settings("Y"), User(1, "KARL"), User(2, "ANNA"))
        Using client As HttpClient = Site.Browser()
            ' An empty name and a name with no user both answer the form again with the message.
            Assert.Contains("Unknown user name.", Site.SignIn(client, ""))
            Assert.Contains("Unknown user name.", Site.SignIn(client, "NOBODY"))
            ' "anna" finds ANNA because the login match ignores case. The session keeps the row's
            ' stored name, not the typed one, so the page shows ANNA.
            Dim html As String = Site.SignIn(client, "anna")
            Assert.Contains("var curUser = 'ANNA';", html)
            Assert.Contains(">ANNA Display</span>", html)
        End Using
    End Sub

    <Fact>
    Public Sub BannerShowsTitleNamesFamilyDoctorPhotoAndHomeLink()
        Site.Serve(Hospital(), Settings("Y"), User(1, "ANNA", "P1", "D1"), Doctor("D1", "JOHN SMITH", "Y", "H1"),
                   <Patient><PatientNo>P1</PatientNo><PatientPhoto>p1.jpg</PatientPhoto></Patient>)
        Dim html As String = Site.Home("ANNA")
        ' "CITY GENERAL" from the hospital row is expected in title case, as is "JOHN SMITH" in
        ' "Dr. John Smith". The photo address joins WebImagePath, a PatientPhoto folder and the
        ' file name with backslashes.
        Assert.Contains("City General - Online Portal", html)
        Assert.Contains(">ANNA Display</span>", html)
        Assert.Contains(">ANNA Family</span>", html)
        Assert.Contains("Family Doctor<br/><span class='DrName'>Dr. John Smith</span>", html)
        Assert.Contains("src=""images\web\PatientPhoto\p1.jpg""", html)
        Assert.Contains("href=""https://hospital.example.org/""", html)
    End Sub

    <Fact>
    Public Sub FamilyDoctorOfAnotherHospitalOnlyFromACentralHospitalAndOtherwiseOnlyActive()
        ' All users are at H1. ANNA's doctor D2 is active but at H2; KARL's D1 is at H1 but
        ' inactive. With a non-central hospital neither user gets a doctor line. With a central
        ' one ANNA gets D2; KARL is not rechecked then.
        Dim rows As XElement() = {User(1, "ANNA", Nothing, "D2"), User(2, "KARL", Nothing, "D1"), Settings("Y"),
                                  Doctor("D1", "INACTIVE DOCTOR", "N", "H1"), Doctor("D2", "OTHER DOCTOR", "Y", "H2")}
        Site.Serve(rows.Concat({Hospital("N")}).ToArray())
        Assert.DoesNotContain("Dr. ", Site.Home("ANNA"))
        Assert.DoesNotContain("Dr. ", Site.Home("KARL"))
        Site.Serve(rows.Concat({Hospital("Y")}).ToArray())
        Assert.Contains("Dr. Other Doctor", Site.Home("ANNA"))
    End Sub

    <Fact>
    Public Sub WithoutHospitalOrPhotoTheDefaultTitleAndPhotoShow()
        ' There is no Hospital row, so the title falls back to its default and the doctor line
        ' still shows. The Patient row has no PatientPhoto, so the placeholder image is used.
        ' Flags(0) being hidden shows the settings row applies without a hospital row.
        Site.Serve(Settings("Y", Flags(0)), User(1, "ANNA", "P1", "D1"), Doctor("D1", "JOHN SMITH", "Y", "H1"), <Patient><PatientNo>P1</PatientNo></Patient>)
        Dim html As String = Site.Home("ANNA")
        Assert.Contains("Ellíder - Online Portal", html)
        Assert.Contains("src=""img/nophoto.png""", html)
        Assert.Contains("Dr. John Smith", html)
        Assert.DoesNotContain(Items(0), html)
    End Sub

    <Fact>
    Public Sub AdministratorLoginsSeeOnlyTheAdministrationMenu()
        ' The logins are stored as "dsoft" and "Supervisor" but signed in upper case, so the page
        ' must recognise them whatever their case. Each gets Administration and none of the five
        ' patient menus; an ordinary user gets all five plus Manage Members.
        Site.Serve(Hospital(), Settings("Y"), User(1, "dsoft"), User(2, "Supervisor"), User(3, "KARL"))
        Dim patientMenus As String() = {">My Appointments<", ">My History<", ">My Treatments<", ">My Payments<", ">Portal Management<"}
        For Each admin As String In {"DSOFT", "SUPERVISOR"}
            Dim html As String = Site.Home(admin)
            Assert.Contains(">Administration<", html)
            Assert.All(patientMenus, Sub(menu) Assert.DoesNotContain(menu, html))
        Next
        Dim patientHtml As String = Site.Home("KARL")
        Assert.DoesNotContain(">Administration<", patientHtml)
        Assert.All(patientMenus, Sub(menu) Assert.Contains(menu, patientHtml))
        Assert.Contains(">Manage Members<", patientHtml)
    End Sub

    <Fact>
    Public Sub EachNFlagHidesItsItemAndAllFiveTheTreatmentsGroup()
        ' For example, for i = 2 only "/>Attachments<" is missing and the other four items show.
        ' My Treatments stays while any of the five flags is "Y". A single settings row applies
        ' even though its default-hospital value is "N".
        For i As Integer = 0 To Flags.Length - 1
            Site.Serve(Hospital(), Settings("N", Flags(i)), User(1, "KARL"))
            Dim html As String = Site.Home("KARL")
            For j As Integer = 0 To Items.Length - 1
                Assert.Equal(i <> j, html.Contains(Items(j)))
            Next
            Assert.Contains(">My Treatments<", html)
        Next
        Site.Serve(Hospital(), Settings("N", Flags), User(1, "KARL"))
        Assert.DoesNotContain(">My Treatments<", Site.Home("KARL"))
    End Sub

    <Fact>
    Public Sub PackageBookingNHidesBothPackageItems()
        ' "Package Booking" covers both "Package Booking<" and "Package Booking History", while
        ' Book Appointment must stay.
        Site.Serve(Hospital(), Settings("Y", "PSC_ENABLEPACKAGEBOOKING"), User(1, "KARL"))
        Dim html As String = Site.Home("KARL")
        Assert.DoesNotContain("Package Booking", html)
        Assert.Contains("Book Appointment", html)
        Dim row As XElement = Settings("Y", "PSC_ENABLEPACKAGEBOOKING")
        ' Removing the lab result element leaves that column DBNull. The item still shows, so a
        ' missing flag counts as enabled rather than "N".
        row.Element(Flags(0)).Remove()
        Site.Serve(Hospital(), row, User(1, "KARL"))
        html = Site.Home("KARL")
        Assert.DoesNotContain("Package Booking", html)
        Assert.Contains(Items(0), html)
    End Sub

    <Fact>
    Public Sub DonorRegistrationOnlyWithNoPatientAndTheFlagY()
        ' KARL has no patient number and ANNA has P1. Only a user without a patient sees donor
        ' registration, and only while PSC_ENABLEBBDONAR is "Y".
        Site.Serve(Hospital(), Settings("Y"), User(1, "KARL"), User(2, "ANNA", "P1"), <Patient><PatientNo>P1</PatientNo></Patient>)
        Assert.Contains("Blood Donor Registration", Site.Home("KARL"))
        Assert.DoesNotContain("Blood Donor Registration", Site.Home("ANNA"))
        Site.Serve(Hospital(), Settings("Y", "PSC_ENABLEBBDONAR"), User(1, "KARL"))
        Assert.DoesNotContain("Blood Donor Registration", Site.Home("KARL"))
    End Sub

    <Fact>
    Public Sub WithSeveralSettingsRowsOnlyTheDefaultHospitalsRowApplies()
        ' The first row (default "N") hides lab results and the second (default "Y") hides
        ' radiology. Only the second applies, so lab shows and radiology is hidden.
        Site.Serve(Hospital(), Settings("N", Flags(0)), Settings("Y", Flags(3)), User(1, "KARL"))
        Dim html As String = Site.Home("KARL")
        Assert.Contains(Items(0), html)
        Assert.DoesNotContain(Items(3), html)
        ' With no row marked as default, neither row applies, so both items show.
        Site.Serve(Hospital(), Settings("N", Flags(0)), Settings("N", Flags(3)), User(1, "KARL"))
        html = Site.Home("KARL")
        Assert.Contains(Items(0), html)
        Assert.Contains(Items(3), html)
    End Sub

    <Fact>
    Public Sub PageScriptHoldsUserPatientCountAndPageValueAndRuns()
        ' Two of the three linked-patient rows are for user 1, so ptno is expected as 2. The login
        ' is stored as "karl", yet curUser must come out "KARL".
        Site.Serve(Hospital(), Settings("Y"), User(1, "karl"),
                   <LinkedPatient><PUN_SLNO>1</PUN_SLNO><PatientNo>P1</PatientNo></LinkedPatient>,
                   <LinkedPatient><PUN_SLNO>1</PUN_SLNO><PatientNo>P2</PatientNo></LinkedPatient>,
                   <LinkedPatient><PUN_SLNO>2</PUN_SLNO><PatientNo>P3</PatientNo></LinkedPatient>)
        ' The apostrophe in the page value must reach the script escaped, or the string literal
        ' would end early and the script would fail.
        Dim html As String = Site.Home("KARL", "?Page=it's")
        ' The lazy (.*?) with Singleline takes the first such script block across its line breaks.
        Dim script As String = Regex.Match(html, "<script type=""text/javascript"">(.*?)</script>", RegexOptions.Singleline).Groups(1).Value
        ' Node runs the block in a fresh context whose only global is a document with an empty
        ' documentElement. Top-level var declarations become properties of c, which are printed
        ' joined by "|". The test needs node on the path.
        Dim start As New ProcessStartInfo("node", "-e ""const vm = require('vm'), c = {document: {documentElement: {}}};" &
                                          " vm.runInNewContext(require('fs').readFileSync(0, 'utf8'), c); console.log([c.curUser, c.ptno, c.curPage].join('|'))""") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Using node As Process = Process.Start(start)
            node.StandardInput.Write(script)
            node.StandardInput.Close()
            Assert.Equal("KARL|2|it's", node.StandardOutput.ReadToEnd().Trim())
            node.WaitForExit()
            ' Exit code 0 together with the expected output shows that the script ran without
            ' throwing.
            Assert.Equal(0, node.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub FaultDuringLoadIsLoggedAndThePageStillRenders()
        ' ANNA's patient P9 has no Patient row, and the test expects loading her to fail with
        ' IndexOutOfRangeException in LoadPatientInfo. The page must still finish rendering.
        Site.Serve(Hospital(), Settings("Y"), User(1, "ANNA", "P9"))
        ' Every run and test appends to the log, so only the text past its earlier length is
        ' searched. Assert.Single then checks that this request's path was logged once.
        Dim before As Integer = If(File.Exists(Site.LogFile), File.ReadAllText(Site.LogFile).Length, 0)
        Dim html As String = Site.Home("ANNA", "?Page=fault")
        Dim entry As String = File.ReadAllText(Site.LogFile).Substring(before)
        Assert.Contains("Method : LoadPatientInfo , Exception: ", entry)
        Assert.Single(Regex.Matches(entry, "Exception Path : /PP/Home.aspx\?Page=fault "))
        Assert.Contains("IndexOutOfRangeException", entry)
        Assert.Contains("</html>", html)
    End Sub
End Class
