''' <summary>
''' Renames the campaign chosen in the campaigns window.
''' </summary>
Public Class RenameCampaign
    Inherits Form
End Class
