''' <summary>
''' Saves the caption and button rows of the open caption editor (FrmSetCaption, whose Save shows
''' this window) as a message template with no attachments, under the same rule as
''' FrmMain.Templatesave: a name already saved gives its message and nothing is added.
''' </summary>
Public Class FrmCaptionTemplate
    Inherits FrmTemplateName

    Protected Overrides Sub Save()
        Dim editor = Application.OpenForms.OfType(Of FrmSetCaption)().LastOrDefault()
        If editor Is Nothing Then Return
        If FrmMain.TemplateList.Any(Function(t) t.Name = cbx_template.Text) Then
            MessageBox.Show(Core.Localization.TranslateText(frmdefault.line("18")))
            Return
        End If
        FrmMain.TemplateList.Add(New ClsMessageTemplateModel With {.Name = cbx_template.Text, .Message = editor.TxtCaption.Text, .Setbutton = editor.AddButtonsCheck.Checked,
            .Type1 = editor.TypeCombo1.SelectedIndex, .Title1 = editor.TitleBox1.Text, .Value1 = editor.Payload1Box.Text,
            .Type2 = editor.TypeCombo2.SelectedIndex, .Title2 = editor.TitleBox2.Text, .Value2 = editor.Payload2Box.Text,
            .Type3 = editor.TypeCombo3.SelectedIndex, .Title3 = editor.TitleBox3.Text, .Value3 = editor.Payload3Box.Text, .Attachment = New List(Of ClsAttachment)})
        FrmMain.saveTemplate()
    End Sub
End Class
