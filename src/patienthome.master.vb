' Portal master page that, on every request, checks the portal session, fills the banner with the
' signed-in user's display name, family name and family doctor, sets the title from the hospital
' record and counts the patients linked to the user into nPtCount. On the first request only, it
' shows the admin menu for two reserved user names and the patient menus for everyone else. For
' patient users it then hides menu items according to flags read from the portal settings, and
' finally calls LoadPatientInfo to show the selected patient's photo. An exception inside the Try
' block is written to the log file, and the page renders with whatever had been set by then.
Imports System.Data
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Public Class PPortal_PatientHome

    Inherits System.Web.UI.MasterPage
    ''' <summary>
    ''' Count of patients linked to the portal user, stored as text; it is recomputed at the end of
    ''' every load, including postbacks.
    ''' </summary>
    Public nPtCount As String
    ''' <summary>
    ''' These feature flags are copied from a portal settings row on first load and stay empty
    ''' otherwise. Only the exact value "N" hides an item, so an empty flag leaves it shown, while
    ''' donor registration needs exactly "Y".
    ''' </summary>
    Private _LabAllowed As String = ""
    Private _DonorAllowed As String = ""
    Private _TabularResultEnabled As String = ""
    Private _EnableFileAttachments As String = ""
    Private _RadResultEnabled As String = ""
    Private _TreatmentAllowed As String = ""
    Private _PackageEnabled As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim gfunc As New GenFunction
        ' Called before the Try block, so an exception from the session check is not caught by
        ' this method's logging.
        gfunc.CheckPotalSession()
        Try
            Dim hlpath As String = ""
            hlpath = System.Configuration.ConfigurationManager.AppSettings("HospitalLink")
            ' A missing HospitalLink key returns Nothing; it is replaced with an empty string so
            ' that Trim below does not fail.
            If IsNothing(hlpath) Then
                hlpath = ""
            End If
            If hlpath.Trim().Length > 0 Then
                Me.ancHome.HRef = hlpath
                Me.ancHome.Visible = True
            Else
                Me.ancHome.HRef = ""
                Me.ancHome.Visible = False
            End If
            ' The session display name is a fallback, overwritten below when the user's row is
            ' found.
            Me.spnusername.InnerText = Session.Item("PortalDispName").ToString()
            Dim UService As New PortalUserBLL
            Dim udt As DataTable = UService.GetAllPortalUsers()
            If Not IsNothing(udt) AndAlso Not udt.Rows.Count < 1 Then
                ' All portal users are loaded and then filtered in memory. The session code is
                ' inserted unquoted, so the filter is numeric, e.g. a code of 15 gives
                ' "[PUN_SLNO]=15".
                Dim ur() As DataRow = udt.Select("[PUN_SLNO]=" & Session("PortalUserCode") & "")
                If Not IsNothing(ur) AndAlso ur.Count > 0 Then
                    ' IIf evaluates both arguments; a DBNull display name yields an empty banner
                    ' name.
                    Me.spnusername.InnerText = IIf(IsDBNull(ur(0)("PUC_DISPLAYNAME")) = True, "", ur(0)("PUC_DISPLAYNAME"))
                    If IsDBNull(ur(0)("PUC_FAMILYNAME")) Then
                        spnFamilyName.InnerText = ""
                    Else
                        spnFamilyName.InnerText = ur(0)("PUC_FAMILYNAME").ToString
                    End If

                    'SHR-BN-654 Added for displaying Dr.Name in the banner bar along with Family name and member name
                    If IsDBNull(ur(0)("PUC_DOCODE")) Then
                        spnFamilyDoctor.InnerText = ""
                    Else
                        ' The doctor lookup runs only when the user row has a doctor code.
                        Dim DoctorService As New DoctorBLL
                        Dim criteria As New Criteria
                        Dim dtDoctor As New DataTable
                        criteria.Clear()
                        'SHR-BN-521
                        Dim Hospitalbll As New HospitalBLL
                        Dim HospitalDto As HospitalDto
                        ' Takes the first hospital row returned for empty criteria; with no
                        ' hospital row the hospital is taken as not central.
                        HospitalDto = If(Hospitalbll.Retrieve(criteria).FirstOrDefault(), New HospitalDto)

                        criteria.Clear()

                        ' A central hospital uses the multi-hospital doctor list with empty
                        ' criteria; otherwise only doctors whose Active flag is "Y" are searched,
                        ' both for the session's HoCode.
                        If HospitalDto.CentralHospital Then
                            dtDoctor = DoctorService.GetMultiHospitalDoctors(criteria, Session("HoCode"))
                        Else
                            criteria.Add("Active", "=", "Y", " ")
                            dtDoctor = DoctorService.RetrieveAsDt(criteria, Session("HoCode"))
                        End If
                        If Not IsNothing(dtDoctor) AndAlso dtDoctor.Rows.Count > 0 Then


                            ' The doctor code is quoted as text, and the first match supplies the
                            ' name, converted to proper case so that an upper-case name becomes
                            ' title case.
                            Dim drDoctor() As DataRow = dtDoctor.Select("[DoCode]='" & ur(0)("PUC_DOCODE") & "'")
                            If Not IsNothing(drDoctor) AndAlso drDoctor.Count > 0 Then
                                'Banner bar text is made in two lines as per web team suggestion
                                spnFamilyDoctor.InnerHtml = "Family Doctor<br/><span class='DrName'>Dr. " & StrConv(drDoctor(0)("DocName"), VbStrConv.ProperCase) & "</span>"
                            End If
                        End If

                    End If

                End If
            End If
            ' Menu visibility is set only on the first request; on postbacks the controls keep the
            ' state they had.
            If Not IsPostBack Then
                ' Trimmed, upper-cased comparison, so "dsoft " also counts as an admin user.
                If Session("PortalUserName").ToString.Trim.ToUpper = "DSOFT" Or Session("PortalUserName").ToString.Trim.ToUpper = "SUPERVISOR" Then
                    myAppDiv.Visible = False
                    portalManagementDiv.Visible = False
                    myTreatmentsDiv.Visible = False
                    myHistoryDiv.Visible = False
                    myBillsDiv.Visible = False
                    AdminDiv.Visible = True
                Else
                    myAppDiv.Visible = True
                    AdminDiv.Visible = False
                    portalManagementDiv.Visible = True

                    myTreatmentsDiv.Visible = True
                    myHistoryDiv.Visible = True

                    Dim PUSer As New PortalUserBLL
                    Dim pudt As DataTable = PUSer.GetPortalSettings("")

                    If Not IsNothing(pudt) AndAlso pudt.Rows.Count > 0 Then
                        ' With several settings rows, the one marked as the default hospital is
                        ' used. If none is marked, every flag stays empty, so all items are shown
                        ' and donor registration is hidden.
                        If pudt.Rows.Count > 1 Then
                            Dim pr() As DataRow = pudt.Select("[PSC_DEFAULTHOSPITAL]='Y'")
                            If Not IsNothing(pr) AndAlso pr.Length > 0 Then

                                ' A DBNull in any of these columns gives an empty flag.
                                _LabAllowed = pr(0)("PSC_ENABLELABRESULT").ToString
                                _DonorAllowed = pr(0)("PSC_ENABLEBBDONAR").ToString
                                _TabularResultEnabled = pr(0)("PSC_ENABLETABULARVIEW").ToString
                                _EnableFileAttachments = pr(0)("PSC_ENABLEPFILEATTACHMENTS").ToString
                                _RadResultEnabled = pr(0)("PSC_ENABLERADRESULT").ToString
                                _TreatmentAllowed = pr(0)("PSC_ENABLETREATMENTVIEW").ToString
                                _PackageEnabled = pr(0)("PSC_ENABLEPACKAGEBOOKING").ToString
                            End If
                        ElseIf pudt.Rows.Count = 1 Then
                            ' With exactly one row, that row is used whether or not it is marked
                            ' as the default.
                            Dim pr() As DataRow = pudt.Select()
                            If Not IsNothing(pr) Then

                                _LabAllowed = pr(0)("PSC_ENABLELABRESULT").ToString
                                _DonorAllowed = pr(0)("PSC_ENABLEBBDONAR").ToString
                                _TabularResultEnabled = pr(0)("PSC_ENABLETABULARVIEW").ToString
                                _EnableFileAttachments = pr(0)("PSC_ENABLEPFILEATTACHMENTS").ToString
                                _RadResultEnabled = pr(0)("PSC_ENABLERADRESULT").ToString
                                _TreatmentAllowed = pr(0)("PSC_ENABLETREATMENTVIEW").ToString
                                _PackageEnabled = pr(0)("PSC_ENABLEPACKAGEBOOKING").ToString
                            End If

                        End If

                    End If

                    'SHR-BN-650
                    If Session("PortalPatient").ToString.Trim.Length = 0 Then
                        ' The patient list shows when no patient is selected, and donor
                        ' registration shows only in that case and only when its flag is "Y".
                        Me.PatList.Visible = True
                        If _DonorAllowed = "Y" Then
                            Me.DonorReg.Visible = True
                        Else
                            Me.DonorReg.Visible = False
                        End If
                    Else
                        Me.DonorReg.Visible = False
                    End If
                    If _LabAllowed = "N" Then
                        Me.LabResult.Visible = False
                    End If
                    If _TabularResultEnabled = "N" Then
                        Me.TabularResult.Visible = False
                    End If
                    If _EnableFileAttachments = "N" Then
                        Me.TreatAttachments.Visible = False
                    End If
                    If _RadResultEnabled = "N" Then
                        Me.RadResult.Visible = False
                    End If
                    If _TreatmentAllowed = "N" Then
                        Me.TreatmentView.Visible = False
                    End If

                    ' The whole treatments section is hidden only when all five flags are exactly
                    ' "N"; otherwise only the individual items above are hidden.
                    If _LabAllowed = "N" And _TreatmentAllowed = "N" And _RadResultEnabled = "N" And _TabularResultEnabled = "N" And _EnableFileAttachments = "N" Then
                        Me.myTreatmentsDiv.Visible = False
                    End If

                    ' One flag controls both package booking and package history.
                    If _PackageEnabled = "N" Then
                        Me.PackageBook.Visible = False
                        Me.PackHistory.Visible = False
                    End If
                    ' The photo is loaded after the menus are set and only on the first request.
                    LoadPatientInfo()
                End If
            End If
            'SHR-BN-533
            Dim HSvc As New HospitalBLL
            Dim hodt As DataTable = HSvc.RetrieveAsDt
            ' The title uses the first hospital row's name in proper case; with no rows a fixed
            ' name is used instead.
            If hodt.Rows.Count > 0 Then
                titName.Text = StrConv(hodt.Rows(0)("HospitalName").ToString(), VbStrConv.ProperCase) & " - Online Portal "
            Else
                titName.Text = StrConv("Ellíder", VbStrConv.ProperCase) & " - Online Portal "
            End If
            'SHR-BN-860
            Dim personservice As New PortalUserBLL
            ' The trimmed portal user code selects the linked patients, and the row count is
            ' converted to text in nPtCount.
            Dim dt As DataTable = personservice.GetLinkedPatients(Session("PortalUserCode").ToString.Trim)
            Me.nPtCount = dt.Rows.Count

        Catch ex As Exception

            ' The log entry records the method name, the message and the raw request URL.
            gfunc.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    Private Sub LoadPatientInfo()
        Try
            Dim hs As New SettingsBLL
            Dim hSettings As HospitalSettingsDto = hs.GetHospitalSettings
            ' Runs only when a patient is selected. If GetPatientById returns no rows, Rows(0)
            ' throws and the error goes to the log.
            If Session("PortalPatient").ToString.Length > 0 Then
                Dim pinfo As New PatientBLL
                Dim PDT As DataTable = pinfo.GetPatientById(Session("PortalPatient").ToString, "", "", "", "")
                If Not IsDBNull(PDT.Rows(0)("PatientPhoto")) Then
                    ' Forward slashes in the image path become backslashes before the folder and
                    ' file name are appended, e.g. "/img" and "p1.jpg" give
                    ' "\img\PatientPhoto\p1.jpg".
                    imgPhoto.Src = hSettings.WebImagePath.Replace("/", "\") & "\PatientPhoto\" & PDT.Rows(0)("PatientPhoto")
                End If

            End If
        Catch ex As Exception
            Dim gfunc As New GenFunction
            gfunc.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


End Class
