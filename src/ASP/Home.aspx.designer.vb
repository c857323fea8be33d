Option Strict On
Option Explicit On

Namespace ASP
'''<summary>
'''pp_home_aspx class: the portal's home page, ~/PP/Home.aspx, on the master ~/PP/PatientHome.master.
'''</summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class pp_home_aspx
    Inherits Global.System.Web.UI.Page
    Implements Global.System.Web.SessionState.IRequiresSessionState

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PP/Home.aspx"
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub OnPreInit(ByVal e As EventArgs)
        Me.MasterPageFile = "~/PP/PatientHome.master"
        MyBase.OnPreInit(e)
    End Sub

End Class
End Namespace
