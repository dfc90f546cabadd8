''' <summary>
''' One attachment of a bulk send: the file, its media type, caption and buttons.
''' </summary>
Public Class AttachmentModel
    Public Property FileName As String
    Public Property Type As String
    Public Property Caption As String
    Public Property Buttons As List(Of ClsButtonModel)
    Public Property ShowButtons As Boolean
End Class
