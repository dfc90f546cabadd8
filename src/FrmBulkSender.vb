''' <summary>
''' The sending window.
''' </summary>
Public Class FrmBulkSender
    Inherits Form
    Public RefDate As Date
    Public BulkDestinations As New List(Of DestinationModel)
    Public BulkMessages As New List(Of String)
    Public BulkButton As New List(Of ClsButtonModel)
    Public BulkAttachments As New List(Of AttachmentModel)
    Public isButtons As Boolean
    Public DeliveryMode As Integer
End Class
