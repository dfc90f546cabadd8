Imports Core
''' <summary>
''' Asks for the name under which the contact list is saved as a campaign. The combo lists the
''' saved names; OK runs FrmMain.datasave, which reads the name from this default instance.
''' </summary>
Public Class FrmCampaignName
    Inherits Form
    Friend cbx_CampaignList As New ComboBox
    Friend WithEvents BtnOk As New Button
    Friend BtnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim lblName As New Label With {.Text = "Campaign name", .AutoSize = True, .Location = New Point(12, 14)}
        cbx_CampaignList.SetBounds(12, 36, 300, 24)
        BtnOk.Text = "OK"
        BtnOk.SetBounds(156, 74, 75, 28)
        BtnCancel.Text = "Cancel"
        BtnCancel.SetBounds(237, 74, 75, 28)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({lblName, cbx_CampaignList, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(324, 114)
        Text = "Save campaign"
    End Sub

    ''' <summary>
    ''' The default instance is shown again for every save, so the names are listed afresh each
    ''' time it opens, with an empty name to type.
    ''' </summary>
    Private Sub FrmCampaignName_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        ThemeColors.ApplyTheme(Me)
        cbx_CampaignList.Items.Clear()
        For Each camp In FrmMain.CampaignList
            cbx_CampaignList.Items.Add(camp.CampaignName)
        Next
        cbx_CampaignList.Text = ""
    End Sub

    ''' <summary>
    ''' datasave adds the campaign only under a new name; otherwise it shows its message and the
    ''' dialog stays open for another name.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim count = FrmMain.CampaignList.Count
        FrmMain.datasave()
        If FrmMain.CampaignList.Count > count Then Close()
    End Sub
End Class
