''' <summary>
''' Asks when a scheduled send starts.
''' </summary>
Public Class FrmSendingMode
    Inherits Form
    Public DatetoSend As Date = Now
End Class
