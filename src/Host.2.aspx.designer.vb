Option Strict On
Option Explicit On


Partial Public Class hosts_host
    Inherits Global.System.Web.UI.Page

End Class
