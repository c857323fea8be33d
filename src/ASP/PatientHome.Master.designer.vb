Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
'''<summary>
'''pp_patienthome_master class.
'''</summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class pp_patienthome_master
    Inherits Global.PPortal_PatientHome

    Private __Template_head As ITemplate

    Private __Template_ContentPlaceHolder1 As ITemplate

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PP/PatientHome.master"
        If Not pp_patienthome_master.__initialized Then
            pp_patienthome_master.__stringResource = Me.ReadStringResource()
            pp_patienthome_master.__initialized = True
        End If
        Me.ContentPlaceHolders.Add("head")
        Me.ContentPlaceHolders.Add("contentplaceholder1")
    End Sub

    <TemplateInstanceAttribute(TemplateInstance.Single)>
    <TemplateContainer(GetType(MasterPage))>
    Public Overridable Property Template_head() As ITemplate
        Get
            Return Me.__Template_head
        End Get
        Set(ByVal value As ITemplate)
            Me.__Template_head = value
        End Set
    End Property

    <TemplateContainer(GetType(MasterPage))>
    <TemplateInstanceAttribute(TemplateInstance.Single)>
    Public Overridable Property Template_ContentPlaceHolder1() As ITemplate
        Get
            Return Me.__Template_ContentPlaceHolder1
        End Get
        Set(ByVal value As ITemplate)
            Me.__Template_ContentPlaceHolder1 = value
        End Set
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControltitName() As HtmlTitle
        Dim __ctrl As New HtmlTitle()
        Me.titName = __ctrl
        __ctrl.ID = "titName"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Ellíder Patient Portal :: Login Screen"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        Dim __ctrl As New HtmlMeta()
        CType(__ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim __ctrl As New HtmlMeta()
        CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
        __ctrl.Content = "IE=Edge;chrome=1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim __ctrl As New HtmlLink()
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        __ctrl.Href = "../img/favicon.ico"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "image/x-icon")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlMeta
        Dim __ctrl As New HtmlMeta()
        __ctrl.Name = "viewport"
        __ctrl.Content = "width=device-width, initial-scale=1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlMeta
        Dim __ctrl As New HtmlMeta()
        __ctrl.Name = "description"
        __ctrl.Content = "Ellíder Patient Portal- Login Screen"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/Responsive.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/liquid-slider.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/animate.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/inner_css.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/buttons.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "CSS/style.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlLink
        Dim __ctrl As New HtmlLink()
        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhead() As ContentPlaceHolder
        Dim __ctrl As New ContentPlaceHolder()
        Me.head = __ctrl
        __ctrl.ID = "head"
        If Me.ContentTemplates IsNot Nothing Then
            Me.__Template_head = CType(Me.ContentTemplates("head"), ITemplate)
        End If
        If Me.__Template_head IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_head)
        Else
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim __ctrl As New HtmlHead("head")
        Me.Head1 = __ctrl
        __ctrl.ID = "Head1"
        Dim titleCtrl As HtmlTitle = Me.__BuildControltitName()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(titleCtrl)
        Dim charsetMeta As HtmlMeta = Me.__BuildControl__control2()
        __parser.AddParsedSubObject(charsetMeta)
        Dim compatMeta As HtmlMeta = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(compatMeta)
        Dim iconLink As HtmlLink = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(iconLink)
        Dim viewportMeta As HtmlMeta = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(viewportMeta)
        Dim descriptionMeta As HtmlMeta = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(descriptionMeta)
        Dim responsiveLink As HtmlLink = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(responsiveLink)
        Dim sliderLink As HtmlLink = Me.__BuildControl__control8()
        __parser.AddParsedSubObject(sliderLink)
        Dim animateLink As HtmlLink = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(animateLink)
        Dim innerLink As HtmlLink = Me.__BuildControl__control10()
        __parser.AddParsedSubObject(innerLink)
        Dim buttonsLink As HtmlLink = Me.__BuildControl__control11()
        __parser.AddParsedSubObject(buttonsLink)
        Dim styleLink As HtmlLink = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(styleLink)
        Dim jqueryUiLink As HtmlLink = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(jqueryUiLink)
        Dim headPlaceHolder As ContentPlaceHolder = Me.__BuildControlhead()
        __parser.AddParsedSubObject(headPlaceHolder)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
        Return __ctrl
    End Function

    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        parameterContainer.Controls(4).RenderControl(__w)
        parameterContainer.Controls(5).RenderControl(__w)
        parameterContainer.Controls(6).RenderControl(__w)
        parameterContainer.Controls(7).RenderControl(__w)
        parameterContainer.Controls(8).RenderControl(__w)
        parameterContainer.Controls(9).RenderControl(__w)
        parameterContainer.Controls(10).RenderControl(__w)
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "    <script src=""js/jquery.min.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
        parameterContainer.Controls(12).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 806, True)
        __w.Write(Global.System.Web.HttpUtility.JavaScriptStringEncode(Convert.ToString(Me.Session("PortalUserName"))))
        __w.Write("';" & vbCrLf & "            curUser = curUser.toUpperCase();" & vbCrLf & vbCrLf & "            SetThemeColor();" & vbCrLf & vbCrLf & "            var ptno = '")
        __w.Write(Me.nPtCount)
        Me.WriteUTF8ResourceString(__w, 806, 3227, True)
        __w.Write(Global.System.Web.HttpUtility.JavaScriptStringEncode(Convert.ToString(Me.Request("Page"))))
        Me.WriteUTF8ResourceString(__w, 4033, 6850, True)
        parameterContainer.Controls(13).RenderControl(__w)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlalert1() As Global.ASP.uicomponents_alerts_ascx
        Dim __ctrl As New Global.ASP.uicomponents_alerts_ascx()
        Me.alert1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "alert1"
        __ctrl.CurrentModule = "PP"
        __ctrl.KeepAlive = False
        __ctrl.DisableChat = True
        __ctrl.DisableSessionCheck = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlspnusername() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("span")
        Me.spnusername = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        __ctrl.ID = "spnusername"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;font-size: 1.2em;line-height: 0.8em;text-align:right;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlspnFamilyName() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("span")
        Me.spnFamilyName = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        __ctrl.ID = "spnFamilyName"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:normal; font-size: 1em;line-height: 0.8em;text-align:right;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlspnFamilyDoctor() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("span")
        Me.spnFamilyDoctor = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        __ctrl.ID = "spnFamilyDoctor"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align:right;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgPhoto() As HtmlImage
        Dim __ctrl As New HtmlImage()
        Me.imgPhoto = __ctrl
        __ctrl.ID = "imgPhoto"
        __ctrl.Src = "img/nophoto.png"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 50px;align-self: flex-end;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlancHome() As HtmlAnchor
        Dim __ctrl As New HtmlAnchor()
        Me.ancHome = __ctrl
        __ctrl.ID = "ancHome"
        __ctrl.Target = "_blank"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-decoration:none;cursor:pointer;")
        __ctrl.Visible = False
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<div class=""Groups"" style=""margin-bottom: 2px;text-align:center;"">Home</div>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPackageBook() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.PackageBook = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "PackageBook"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/02HealthPackage.png""  class=""MenuIcon""/> Package Booking<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlmyAppDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.myAppDiv = __ctrl
        __ctrl.ID = "myAppDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10883, 341, True))
        Dim packageBookItem As HtmlGenericControl = Me.__BuildControlPackageBook()
        __parser.AddParsedSubObject(packageBookItem)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11224, 434, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPackHistory() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.PackHistory = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "PackHistory"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/06PackBookHist.png""  class=""MenuIcon""/>Package Booking History<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlmyHistoryDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.myHistoryDiv = __ctrl
        __ctrl.ID = "myHistoryDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11658, 342, True))
        Dim packHistoryItem As HtmlGenericControl = Me.__BuildControlPackHistory()
        __parser.AddParsedSubObject(packHistoryItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </ul>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabResult() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.LabResult = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "LabResult"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/07LabResult.png""  class=""MenuIcon""/>Lab Result View<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabularResult() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.TabularResult = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "TabularResult"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/08TabularLab.png""  class=""MenuIcon""/>Tabular Lab Result View<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadResult() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.RadResult = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "RadResult"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/09Radiology.png""  class=""MenuIcon""/>Radiology Result View<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTreatmentView() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.TreatmentView = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "TreatmentView"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/10ConsultView.png""  class=""MenuIcon""/>Consultation View<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTreatAttachments() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.TreatAttachments = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "TreatAttachments"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                             <img src=""img/11Attachments.png""  class=""MenuIcon"" />Attachments<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlmyTreatmentsDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.myTreatmentsDiv = __ctrl
        __ctrl.ID = "myTreatmentsDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""Groups GMHead"">My Treatments</div>" & vbCrLf & "                    <ul>" & vbCrLf & "                        "))
        Dim labResultItem As HtmlGenericControl = Me.__BuildControlLabResult()
        __parser.AddParsedSubObject(labResultItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim tabularResultItem As HtmlGenericControl = Me.__BuildControlTabularResult()
        __parser.AddParsedSubObject(tabularResultItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim radResultItem As HtmlGenericControl = Me.__BuildControlRadResult()
        __parser.AddParsedSubObject(radResultItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim treatmentViewItem As HtmlGenericControl = Me.__BuildControlTreatmentView()
        __parser.AddParsedSubObject(treatmentViewItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
        Dim attachmentsItem As HtmlGenericControl = Me.__BuildControlTreatAttachments()
        __parser.AddParsedSubObject(attachmentsItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </ul>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPendingPayments() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.PendingPayments = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "PendingPayments"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/05AppsHistory.png""  class=""MenuIcon""/>Pending Payments</a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPaymentHistory() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.PaymentHistory = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "PaymentHistory"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/05AppsHistory.png""  class=""MenuIcon""/>Payment History</a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlmyBillsDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.myBillsDiv = __ctrl
        __ctrl.ID = "myBillsDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""Groups GMHead"">My Payments</div>" & vbCrLf & "                    <ul>" & vbCrLf & "                        "))
        Dim pendingItem As HtmlGenericControl = Me.__BuildControlPendingPayments()
        __parser.AddParsedSubObject(pendingItem)
        __parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                        "))
        Dim historyItem As HtmlGenericControl = Me.__BuildControlPaymentHistory()
        __parser.AddParsedSubObject(historyItem)
        __parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & "                    </ul>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatList() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.PatList = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "PatList"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">" & vbCrLf & "                            <img src=""img/12ManageMemb.png""  class=""MenuIcon""/><label class=""clsManagemember"">Manage Members</label><span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDonorReg() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("li")
        Me.DonorReg = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "sLink")
        __ctrl.ID = "DonorReg"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("<a href=""#"">Blood Donor Registration<span></span></a>"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlportalManagementDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.portalManagementDiv = __ctrl
        __ctrl.ID = "portalManagementDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""Groups GMHead clsportalmanagement"">Portal Management</div>" & vbCrLf & "                    <ul>" & vbCrLf & "                        "))
        Dim patListItem As HtmlGenericControl = Me.__BuildControlPatList()
        __parser.AddParsedSubObject(patListItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim donorRegItem As HtmlGenericControl = Me.__BuildControlDonorReg()
        __parser.AddParsedSubObject(donorRegItem)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </ul>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAdminDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.AdminDiv = __ctrl
        __ctrl.ID = "AdminDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12000, 1055, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlmyProfileDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.myProfileDiv = __ctrl
        __ctrl.ID = "myProfileDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13055, 473, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlContentPlaceHolder1() As ContentPlaceHolder
        Dim __ctrl As New ContentPlaceHolder()
        Me.ContentPlaceHolder1 = __ctrl
        __ctrl.ID = "ContentPlaceHolder1"
        If Me.ContentTemplates IsNot Nothing Then
            Me.__Template_ContentPlaceHolder1 = CType(Me.ContentTemplates("ContentPlaceHolder1"), ITemplate)
        End If
        If Me.__Template_ContentPlaceHolder1 IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_ContentPlaceHolder1)
        Else
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        End If
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pp_patienthome_master)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
        Dim headCtrl As HtmlHead = Me.__BuildControlHead1()
        __parser.AddParsedSubObject(headCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim alertCtrl As Global.ASP.uicomponents_alerts_ascx = Me.__BuildControlalert1()
        __parser.AddParsedSubObject(alertCtrl)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13528, 545, True))
        Dim userNameSpan As HtmlGenericControl = Me.__BuildControlspnusername()
        __parser.AddParsedSubObject(userNameSpan)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                    "))
        Dim familyNameSpan As HtmlGenericControl = Me.__BuildControlspnFamilyName()
        __parser.AddParsedSubObject(familyNameSpan)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                    "))
        Dim familyDoctorSpan As HtmlGenericControl = Me.__BuildControlspnFamilyDoctor()
        __parser.AddParsedSubObject(familyDoctorSpan)
        __parser.AddParsedSubObject(New LiteralControl("  <br />                         " & vbCrLf & "                        " & vbCrLf & "                </div>" & vbCrLf & "                 <div class=""FLT"" style=""display: flex;flex-direction: column;margin-right: 10px;"">     " & vbCrLf & "                   "))
        Dim photoImage As HtmlImage = Me.__BuildControlimgPhoto()
        __parser.AddParsedSubObject(photoImage)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14073, 635, True))
        Dim homeAnchor As HtmlAnchor = Me.__BuildControlancHome()
        __parser.AddParsedSubObject(homeAnchor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""LeftMenuDiv"" style=""overflow:auto;"">" & vbCrLf & "                "))
        Dim appDiv As HtmlGenericControl = Me.__BuildControlmyAppDiv()
        __parser.AddParsedSubObject(appDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim historyDiv As HtmlGenericControl = Me.__BuildControlmyHistoryDiv()
        __parser.AddParsedSubObject(historyDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        Dim treatmentsDiv As HtmlGenericControl = Me.__BuildControlmyTreatmentsDiv()
        __parser.AddParsedSubObject(treatmentsDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        Dim billsDiv As HtmlGenericControl = Me.__BuildControlmyBillsDiv()
        __parser.AddParsedSubObject(billsDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        Dim managementDiv As HtmlGenericControl = Me.__BuildControlportalManagementDiv()
        __parser.AddParsedSubObject(managementDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        Dim adminDivCtrl As HtmlGenericControl = Me.__BuildControlAdminDiv()
        __parser.AddParsedSubObject(adminDivCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                "))
        Dim profileDiv As HtmlGenericControl = Me.__BuildControlmyProfileDiv()
        __parser.AddParsedSubObject(profileDiv)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <!--side_menu_box-->" & vbCrLf & "        <div>" & vbCrLf & "            "))
        Dim contentPlaceHolder As ContentPlaceHolder = Me.__BuildControlContentPlaceHolder1()
        __parser.AddParsedSubObject(contentPlaceHolder)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14708, 444, True))
    End Sub

    ' The code-behind wires Page_Load with Handles, so events are not wired up by name too.
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(pp_patienthome_master.__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
