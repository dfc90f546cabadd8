''' <summary>
''' One received message as the received lists export it.
''' </summary>
Public Class ReceivedMsg
    Public Property ReceivedDate As String
    Public Property Sender As String
    Public Property Message As String
End Class
