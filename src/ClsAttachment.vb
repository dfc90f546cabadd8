''' <summary>
''' One attachment as a message template saves it.
''' </summary>
Public Class ClsAttachment
    Public Property File As String
    Public Property FileName As String
    Public Property MediaType As String
    Public Property Caption As String
    Public Property ShowButtons As Boolean
    Public Property Buttons As List(Of ClsButtonModel)
End Class
