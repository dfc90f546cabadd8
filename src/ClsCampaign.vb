''' <summary>
''' A saved campaign: its name and its contacts.
''' </summary>
Public Class ClsCampaign
    Public Property CampaignName As String
    Public Property CampaignData As List(Of WhatsAppContact)
End Class
