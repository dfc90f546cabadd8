Public Class WhatsAppGroupModel
    ''' <summary>
    ''' A plain String here, unlike the contact model's Id-typed id.
    ''' </summary>
    Public Property id As String
    Public Property name As String
End Class
