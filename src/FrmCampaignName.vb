''' <summary>
''' Asks for the name under which the contact list is saved as a campaign; OK runs
''' FrmMain.datasave, which reads the name from this default instance.
''' </summary>
Public Class FrmCampaignName
    Inherits NameDialog

    Public Sub New()
        MyBase.New("Campaign name", "Save campaign")
    End Sub

    Friend ReadOnly Property cbx_CampaignList As ComboBox
        Get
            Return Names
        End Get
    End Property

    Protected Overrides Function SavedNames() As List(Of String)
        Return FrmMain.CampaignList.Select(Function(c) c.CampaignName).ToList()
    End Function

    Protected Overrides Sub Save()
        FrmMain.datasave()
    End Sub
End Class
