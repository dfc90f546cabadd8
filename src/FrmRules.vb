''' <summary>
''' Edits one auto-reply rule: its name, operand, keywords (comma-separated), the reply (a saved
''' template's name or plain text), the "all messages" box and the status. Setting Rule fills the
''' fields; OK puts a new ClsRuleModel made from them into Rule, so a cancelled edit leaves the
''' old rule as it was.
''' </summary>
Public Class FrmRules
    Inherits Form
    Private _rule As ClsRuleModel
    Friend RuleNameTxt As New TextBox
    Friend OperandList As New ComboBox
    Friend KeywordListView As New ComboBox
    Friend checkboxListView As New CheckBox
    Friend TemplateList As New ComboBox
    Friend cbx_RuleStatus As New ComboBox
    Friend WithEvents BtnOK As New Button
    Friend BtnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Rule As ClsRuleModel
        Get
            Return _rule
        End Get
        Set(value As ClsRuleModel)
            _rule = value
            If value Is Nothing Then Return
            RuleNameTxt.Text = value.RuleName
            OperandList.Text = value.Operand
            KeywordListView.Text = value.RuleKeyword
            checkboxListView.Checked = value.AllMessages
            TemplateList.Text = value.Reply
            cbx_RuleStatus.Text = value.RuleStatus
        End Set
    End Property

    Private Sub InitializeComponent()
        Dim captions = {"Rule name", "Operand", "Keywords", "", "Reply", "Status"}
        Dim fields As Control() = {RuleNameTxt, OperandList, KeywordListView, checkboxListView, TemplateList, cbx_RuleStatus}
        For i = 0 To fields.Length - 1
            Controls.Add(New Label With {.Text = captions(i), .Location = New Point(12, 15 + 30 * i), .AutoSize = True})
            fields(i).SetBounds(110, 12 + 30 * i, 290, 23)
            Controls.Add(fields(i))
        Next
        OperandList.DropDownStyle = ComboBoxStyle.DropDownList
        OperandList.Items.AddRange(ClsRuleModel.Operands)
        cbx_RuleStatus.DropDownStyle = ComboBoxStyle.DropDownList
        checkboxListView.Text = "All messages"
        BtnOK.Text = "OK"
        BtnOK.SetBounds(224, 200, 85, 28)
        BtnCancel.Text = "Cancel"
        BtnCancel.DialogResult = DialogResult.Cancel
        BtnCancel.SetBounds(315, 200, 85, 28)
        Controls.AddRange({BtnOK, BtnCancel})
        AcceptButton = BtnOK
        CancelButton = BtnCancel
        ClientSize = New Size(414, 240)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Auto-reply rule"
    End Sub

    ''' <summary>
    ''' Offers the statuses (the editor empties that list) and the saved templates, and shows the
    ''' rule's operand and status, Contains and Enabled when it has none.
    ''' </summary>
    Private Sub FrmRules_Load(sender As Object, e As EventArgs) Handles Me.Load
        If cbx_RuleStatus.Items.Count = 0 Then cbx_RuleStatus.Items.AddRange(ClsRuleModel.Statuses)
        TemplateList.Items.AddRange(My.Forms.FrmMain.TemplateList.Select(Function(t) t.Name).ToArray())
        OperandList.SelectedItem = If(_rule?.Operand, "")
        If OperandList.SelectedIndex < 0 Then OperandList.SelectedIndex = 0
        cbx_RuleStatus.SelectedItem = If(_rule?.RuleStatus, "")
        If cbx_RuleStatus.SelectedIndex < 0 Then cbx_RuleStatus.SelectedIndex = 0
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        _rule = New ClsRuleModel With {.RuleName = RuleNameTxt.Text, .Operand = OperandList.Text, .RuleKeyword = KeywordListView.Text,
            .AllMessages = checkboxListView.Checked, .Reply = TemplateList.Text, .RuleStatus = cbx_RuleStatus.Text}
        DialogResult = DialogResult.OK
    End Sub
End Class
