Option Strict On
Option Explicit On

Namespace ASP
'''<summary>
'''global_asax class: the site's application class, ~/global.asax.
'''</summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class global_asax
    Inherits Global.System.Web.HttpApplication

End Class
End Namespace
