Option Strict On
Option Explicit On

Namespace ASP
'''<summary>
'''uicomponents_alerts_ascx class: the alerts control, ~/UIComponents/Alerts.ascx. The portal's pages
'''turn its keep-alive, chat and session check off, so it has no such features and renders nothing.
'''</summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class uicomponents_alerts_ascx
    Inherits Global.System.Web.UI.UserControl

    Public Property CurrentModule As String

    Public Property KeepAlive As Boolean

    Public Property DisableChat As Boolean

    Public Property DisableSessionCheck As Boolean

End Class
End Namespace
