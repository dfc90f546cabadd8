Imports Core
''' <summary>
''' Renames the campaign chosen in the campaigns window. Opened from its rename column with
''' renameFromCampaign raised, it takes the campaign under the grid's current cell; OK gives it the
''' new name unless another campaign has it (the message of FrmMain.datasave), saves the
''' campaigns and shows the name in the grid.
''' </summary>
Public Class RenameCampaign
    Inherits Form
    Friend TxtName As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend BtnCancel As New Button
    Private _campaign As ClsCampaign
    Private _row As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        NameDialog.Build(Me, "New name", "Rename campaign", TxtName, BtnOk, BtnCancel)
        AddHandler BtnCancel.Click, Sub() Close()
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub RenameCampaign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeColors.ApplyTheme(Me)
        If FrmCampaign.renameFromCampaign Then
            FrmCampaign.renameFromCampaign = False
            _row = FrmCampaign.gvCampaign.CurrentCell.RowIndex
            _campaign = FrmMain.CampaignList(_row)
            TxtName.Text = _campaign.CampaignName
        End If
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        If _campaign Is Nothing Then Return
        If FrmMain.CampaignList.Any(Function(c) c IsNot _campaign AndAlso c.CampaignName = TxtName.Text) Then
            MessageBox.Show(Localization.TranslateText(frmdefault.line("18")))
            Return
        End If
        _campaign.CampaignName = TxtName.Text
        FrmMain.saveCampaign()
        FrmCampaign.gvCampaign.Rows(_row).Cells(0).Value = TxtName.Text
        Close()
    End Sub
End Class
