' Stand-in for the WebView2 control (Microsoft.Web.WebView2), which cannot run under Mono.
Namespace Global.Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits System.Windows.Forms.Control
    End Class
End Namespace
Namespace Global.Microsoft.Web.WebView2.Core
    Public Class CoreWebView2
    End Class
End Namespace
