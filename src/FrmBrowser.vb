''' <summary>
''' The WhatsApp window: the main account's WhatsApp Web client.
''' </summary>
Public Class FrmBrowser
    Inherits Form
    Public WA As New WAWebview2
End Class
