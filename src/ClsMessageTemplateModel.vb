''' <summary>
''' A saved message template: the message, the three button rows and the attachments.
''' </summary>
Public Class ClsMessageTemplateModel
    Public Property Name As String
    Public Property Message As String
    Public Property Setbutton As Boolean
    Public Property Type1 As Integer
    Public Property Title1 As String
    Public Property Value1 As String
    Public Property Type2 As Integer
    Public Property Title2 As String
    Public Property Value2 As String
    Public Property Type3 As Integer
    Public Property Title3 As String
    Public Property Value3 As String
    Public Property Attachment As List(Of ClsAttachment)
End Class
