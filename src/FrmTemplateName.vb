Imports Core
''' <summary>
''' Asks for the name under which the message is saved as a template. The combo lists the saved
''' names; OK runs SaveTemplate, here FrmMain.Templatesave, which reads the name from this default
''' instance. FrmCaptionTemplate is the same window saving a caption.
''' </summary>
Public Class FrmTemplateName
    Inherits Form
    Friend cbx_template As New ComboBox
    Friend WithEvents BtnOk As New Button
    Friend BtnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim lblName As New Label With {.Text = "Template name", .AutoSize = True, .Location = New Point(12, 14)}
        cbx_template.SetBounds(12, 36, 300, 24)
        BtnOk.Text = "OK"
        BtnOk.SetBounds(156, 74, 75, 28)
        BtnCancel.Text = "Cancel"
        BtnCancel.SetBounds(237, 74, 75, 28)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({lblName, cbx_template, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(324, 114)
        Text = "Save template"
    End Sub

    ''' <summary>
    ''' The default instance is shown again for every save, so the names are listed afresh each
    ''' time it opens, with an empty name to type.
    ''' </summary>
    Private Sub FrmTemplateName_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        ThemeColors.ApplyTheme(Me)
        cbx_template.Items.Clear()
        For Each template In FrmMain.TemplateList
            cbx_template.Items.Add(template.Name)
        Next
        cbx_template.Text = ""
    End Sub

    Protected Overridable Sub SaveTemplate()
        FrmMain.Templatesave()
    End Sub

    ''' <summary>
    ''' A template is added only under a new name; otherwise the save shows its message and the
    ''' dialog stays open for another name.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim count = FrmMain.TemplateList.Count
        SaveTemplate()
        If FrmMain.TemplateList.Count > count Then Close()
    End Sub
End Class
