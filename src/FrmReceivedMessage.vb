''' <summary>
''' One received message in full.
''' </summary>
Public Class FrmReceivedMessage
    Inherits Form
    Public WhatsAppID As String
    Friend LblContactName As New Label
    Friend lblSender As New Label
    Friend LblPhoneNumber As New Label
    Friend LblDate As New Label
    Friend Label1 As New Label
    Friend txtMessage As New TextBox
End Class
