''' <summary>
''' Asks for the name under which the contact list is saved as a campaign.
''' </summary>
Public Class FrmCampaignName
    Inherits Form
    Friend cbx_CampaignList As New ComboBox
End Class
