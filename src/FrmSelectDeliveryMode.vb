''' <summary>
''' Asks how a bulk send delivers its messages.
''' </summary>
Public Class FrmSelectDeliveryMode
    Inherits Form
    Public Result As Integer = 0
End Class
