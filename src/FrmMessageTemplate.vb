Imports Core
Imports App.Resources
''' <summary>
''' Lists the saved message templates, one grid row a template in FrmMain.TemplateList order, and
''' shows the chosen one's message and button rows. OK hands the choice back: the caller reads
''' these controls (FrmSetCaption's Import, the main window's Templates button).
''' </summary>
Public Class FrmMessageTemplate
    Inherits Form
    Friend WithEvents GridTemplates As New DataGridView
    Friend TxtMessage As New TextBox
    Friend TypeCombo1 As New ComboBox
    Friend TypeCombo2 As New ComboBox
    Friend TypeCombo3 As New ComboBox
    Friend TitleBox1 As New TextBox
    Friend TitleBox2 As New TextBox
    Friend TitleBox3 As New TextBox
    Friend Payload1Box As New TextBox
    Friend Payload2Box As New TextBox
    Friend Payload3Box As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend BtnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        GridTemplates.SetBounds(12, 12, 200, 320)
        GridTemplates.Columns.Add("TemplateName", "Name")
        GridTemplates.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        GridTemplates.BackgroundColor = SystemColors.Window
        GridTemplates.AllowUserToAddRows = False
        GridTemplates.ReadOnly = True
        GridTemplates.RowHeadersVisible = False
        GridTemplates.MultiSelect = False
        GridTemplates.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        TxtMessage.SetBounds(224, 12, 436, 200)
        TxtMessage.Multiline = True
        TxtMessage.ReadOnly = True
        TxtMessage.ScrollBars = ScrollBars.Vertical
        Controls.AddRange({GridTemplates, TxtMessage})
        ' One button row a line: type, title, payload; the types are FrmSetCaption's.
        Dim rows As Control()() = {New Control() {TypeCombo1, TitleBox1, Payload1Box}, New Control() {TypeCombo2, TitleBox2, Payload2Box}, New Control() {TypeCombo3, TitleBox3, Payload3Box}}
        For i = 0 To 2
            Dim type = CType(rows(i)(0), ComboBox)
            type.DropDownStyle = ComboBoxStyle.DropDownList
            type.Enabled = False
            type.Items.AddRange({Localization.TranslateText(StringTable.ButtonTypeUrl()), Localization.TranslateText(StringTable.ButtonTypeCall()), Localization.TranslateText(StringTable.ButtonTypeCopy())})
            type.SetBounds(224, 222 + i * 32, 120, 24)
            rows(i)(1).SetBounds(350, 222 + i * 32, 150, 24)
            rows(i)(2).SetBounds(506, 222 + i * 32, 154, 24)
            CType(rows(i)(1), TextBox).ReadOnly = True
            CType(rows(i)(2), TextBox).ReadOnly = True
            Controls.AddRange(rows(i))
        Next
        BtnOk.Text = "OK"
        BtnOk.SetBounds(504, 342, 75, 28)
        BtnCancel.Text = "Cancel"
        BtnCancel.SetBounds(585, 342, 75, 28)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(672, 382)
        Text = "Message templates"
    End Sub

    ''' <summary>
    ''' The main window shows its default instance again each time, so the list is read afresh
    ''' whenever the window opens, with the first template chosen.
    ''' </summary>
    Private Sub FrmMessageTemplate_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        ThemeColors.ApplyTheme(Me)
        GridTemplates.Rows.Clear()
        For Each template In FrmMain.TemplateList
            GridTemplates.Rows.Add(template.Name)
        Next
        If GridTemplates.Rows.Count > 0 Then GridTemplates.CurrentCell = GridTemplates.Rows(0).Cells(0)
    End Sub

    Private Sub GridTemplates_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridTemplates.CurrentCellChanged
        If GridTemplates.CurrentCell Is Nothing Then Return
        Dim template = FrmMain.TemplateList(GridTemplates.CurrentCell.RowIndex)
        TxtMessage.Text = template.Message
        TypeCombo1.SelectedIndex = template.Type1
        TitleBox1.Text = template.Title1
        Payload1Box.Text = template.Value1
        TypeCombo2.SelectedIndex = template.Type2
        TitleBox2.Text = template.Title2
        Payload2Box.Text = template.Value2
        TypeCombo3.SelectedIndex = template.Type3
        TitleBox3.Text = template.Title3
        Payload3Box.Text = template.Value3
    End Sub

    ''' <summary>OK needs a chosen template: the callers read it at the grid's current row.</summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        If GridTemplates.CurrentCell IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub
End Class
