Imports Core
Imports App.Resources

''' <summary>
''' Hosts the caption editor: formatting buttons and menu items splice marker or tag strings from
''' StringTable into TxtCaption at the caret, and three rows of type combo, title box and payload
''' box describe optional buttons. When the Add buttons box is ticked, OK runs validateButton before
''' copying the text into Caption. OK and Cancel both end the dialog by DialogResult, so the
''' caller reads Caption, dlgResult and ShowButtons from the still-live instance afterwards. Import
''' fills every field from a template chosen in FrmMessageTemplate, and Reset puts the caption and
''' the six boxes back to the GetString55 value.
''' </summary>
Public Class FrmSetCaption
    ''' <summary>
    ''' Written only by BtnOK_Click after validation passes, so after a Cancel it keeps whatever
    ''' value it held before.
    ''' </summary>
    Public Caption As String
    ''' <summary>
    ''' Set with Form.DialogResult by OK and Cancel; callers check it after the dialog has
    ''' ended.
    ''' </summary>
    Public dlgResult As System.Windows.Forms.DialogResult
    Dim isWorking As Boolean = False
    ''' <summary>
    ''' Mirrors AddButtonsCheck through cbAddButtons_CheckedChanged so the caller can read the
    ''' choice after the dialog has ended.
    ''' </summary>
    Public ShowButtons As Boolean = False
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub BtnBold_Click(sender As Object, e As EventArgs) Handles BtnBold.Click
        ' The opening marker goes at the selection start and the closing one after the selection;
        ' with no selection (length 0) the two markers end up next to each other at the caret.
        Dim startingposition As Integer = TxtCaption.SelectionStart  ' record cursor position
        Dim selLength As Integer = TxtCaption.SelectionLength  ' record selected text length
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition, StringTable.BoldMarker())  ' insert tag at cursor position
        ' The extra one accounts for the opening marker already inserted; for a selection starting
        ' at 6 with length 5 the closing marker goes in at 12, which is just past the selected
        ' text when the marker is a single character.
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition + selLength + 1, StringTable.BoldMarker())  ' insert closing tag after selected text
    End Sub

    Private Sub BtnItalic_Click(sender As Object, e As EventArgs) Handles BtnItalic.Click
        Dim startingposition As Integer = TxtCaption.SelectionStart  ' record cursor position
        Dim selLength As Integer = TxtCaption.SelectionLength  ' record selected text length
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition, StringTable.ItalicMarker())
        ' Same offset rule as bold: start plus selection length plus one for the opening marker
        ' already in the text.
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition + selLength + 1, StringTable.ItalicMarker())
    End Sub

    Private Sub BtnStrike_Click(sender As Object, e As EventArgs) Handles BtnStrike.Click
        Dim startingposition As Integer = TxtCaption.SelectionStart  ' record cursor position
        Dim selLength As Integer = TxtCaption.SelectionLength  ' record selected text length
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition, StringTable.StrikeMarker())
        ' Same offset rule as bold and italic, so the closing marker follows the selection when
        ' the marker is one character long.
        TxtCaption.Text = TxtCaption.Text.Insert(startingposition + selLength + 1, StringTable.StrikeMarker())
    End Sub
    ''' <summary>
    ''' Returns True at once when the Add buttons box is unticked; otherwise it checks the rows in
    ''' order and stops at the first problem, showing a translated message. Only the URL (index 0)
    ''' and Call (index 1) types are checked. A row whose title and payload both still equal the
    ''' GetString55 value is treated as unused and passes; once either is filled, the title must be
    ''' filled first, then the payload. Copy rows and rows with no selection are never checked.
    ''' </summary>
    Function validateButton() As Boolean
        Try
            If AddButtonsCheck.Checked Then
                ' And and Or here evaluate both sides; the test is true when the row is URL type
                ' and at least one of its two boxes differs from the GetString55 value.
                If TypeCombo1.SelectedIndex = 0 And (TitleBox1.Text <> StringTable.GetString55() Or Payload1Box.Text <> StringTable.GetString55()) Then
                    If TitleBox1.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlTitleRequired()))
                        Return False
                    ElseIf Payload1Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlRequired()))
                        Return False
                    End If
                End If
                If TypeCombo1.SelectedIndex = 1 And (TitleBox1.Text <> StringTable.GetString55() Or Payload1Box.Text <> StringTable.GetString55()) Then
                    If TitleBox1.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.CallTitleRequired()))
                        Return False
                    ElseIf Payload1Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.PhoneRequired()))
                        Return False
                    End If
                End If
                If TypeCombo2.SelectedIndex = 0 And (TitleBox2.Text <> StringTable.GetString55() Or Payload2Box.Text <> StringTable.GetString55()) Then
                    If TitleBox2.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlTitleRequired()))
                        Return False
                    ElseIf Payload2Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlRequired()))
                        Return False
                    End If
                End If
                If TypeCombo2.SelectedIndex = 1 And (TitleBox2.Text <> StringTable.GetString55() Or Payload2Box.Text <> StringTable.GetString55()) Then
                    If TitleBox2.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.CallTitleRequired()))
                        Return False
                    ElseIf Payload2Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.PhoneRequired()))
                        Return False
                    End If
                End If
                If TypeCombo3.SelectedIndex = 0 And (TitleBox3.Text <> StringTable.GetString55() Or Payload3Box.Text <> StringTable.GetString55()) Then
                    If TitleBox3.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlTitleRequired()))
                        Return False
                    ElseIf Payload3Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.UrlRequired()))
                        Return False
                    End If
                End If
                If TypeCombo3.SelectedIndex = 1 And (TitleBox3.Text <> StringTable.GetString55() Or Payload3Box.Text <> StringTable.GetString55()) Then
                    If TitleBox3.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.CallTitleRequired()))
                        Return False
                    ElseIf Payload3Box.Text = StringTable.GetString55() Then
                        MsgBox(Localization.TranslateText(StringTable.PhoneRequired()))
                        Return False
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        If validateButton() Then
            Caption = TxtCaption.Text
            dlgResult = System.Windows.Forms.DialogResult.OK
            ' Ending the dialog by DialogResult (Hide leaves the main window disabled under Mono) keeps
            ' the instance and its fields alive for the caller; a failed validation
            ' leaves the form open with Caption unchanged.
            Me.DialogResult = dlgResult
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        dlgResult = System.Windows.Forms.DialogResult.Cancel
        Me.DialogResult = dlgResult
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Inserts the same CachedString878 value as InsertFullNameItem, at the caret and without
        ' replacing any selection.
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString878())
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString879())
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString880())
    End Sub
    ''' <summary>
    ''' Clearing the items resets each SelectedIndex to -1, so the defaults at the end always apply:
    ''' row 1 gets the first type, row 2 the second, row 3 the third. Those assignments raise the
    ''' SelectedIndexChanged handlers, which set payload visibility and prompt text. Of the three
    ''' rounds of box assignments, only the last, the GetString55 value, is left in Text; the prompt
    ''' texts come from Localization.
    ''' </summary>
    Function initButtons()
        TypeCombo1.Items.Clear()
        TypeCombo2.Items.Clear()
        TypeCombo3.Items.Clear()

        TypeCombo1.Items.AddRange(New Object() {Localization.TranslateText(StringTable.ButtonTypeUrl()), Localization.TranslateText(StringTable.ButtonTypeCall()), Localization.TranslateText(StringTable.ButtonTypeCopy())})
        TypeCombo2.Items.AddRange(New Object() {Localization.TranslateText(StringTable.ButtonTypeUrl()), Localization.TranslateText(StringTable.ButtonTypeCall()), Localization.TranslateText(StringTable.ButtonTypeCopy())})
        TypeCombo3.Items.AddRange(New Object() {Localization.TranslateText(StringTable.ButtonTypeUrl()), Localization.TranslateText(StringTable.ButtonTypeCall()), Localization.TranslateText(StringTable.ButtonTypeCopy())})
        TitleBox1.Text = Localization.SelectedLanguage
        TitleBox2.Text = Localization.SelectedLanguage
        TitleBox3.Text = Localization.SelectedLanguage
        Payload1Box.Text = Localization.LabelSecondary
        Payload2Box.Text = Localization.LabelQuaternary
        Payload3Box.Text = Localization.LabelSecondary

        TitleBox1.PromptText = Localization.SelectedLanguage
        TitleBox2.PromptText = Localization.SelectedLanguage
        TitleBox3.PromptText = Localization.SelectedLanguage
        Payload1Box.PromptText = Localization.LabelSecondary
        Payload2Box.PromptText = Localization.LabelQuaternary
        Payload3Box.PromptText = Localization.LabelSecondary

        TitleBox1.Text = StringTable.GetString55()
        TitleBox2.Text = StringTable.GetString55()
        TitleBox3.Text = StringTable.GetString55()
        Payload1Box.Text = StringTable.GetString55()
        Payload2Box.Text = StringTable.GetString55()
        Payload3Box.Text = StringTable.GetString55()

        If TypeCombo1.SelectedIndex = -1 Then TypeCombo1.SelectedIndex = 0
        If TypeCombo2.SelectedIndex = -1 Then TypeCombo2.SelectedIndex = 1
        If TypeCombo3.SelectedIndex = -1 Then TypeCombo3.SelectedIndex = 2
    End Function
    Private Sub FrmSetCaption_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Theme is applied first; the captions that follow replace the designer texts with
        ' translated ones.
        ThemeColors.ApplyTheme(Me)
        BtnInsertVariable.Text = Localization.TranslateText(StringTable.GetString1937())
        BtnReset.Text = Localization.TranslateText(StringTable.GetString1938())
        BtnSave.Text = Localization.TranslateText(StringTable.GetString113())
        BtnImport.Text = Localization.TranslateText(StringTable.GetString116())
        BtnCancel.Text = Localization.TranslateText(StringTable.CancelCaption())
        BtnOk.Text = Localization.TranslateText(StringTable.CachedString834())
        Me.Text = Localization.TranslateText(StringTable.SetCaptionTitle())
        AddButtonsCheck.Text = Localization.TranslateText(StringTable.AddButtonsCaption())
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Process.Start hands the EmojiLink string to the shell, which opens it with the default
        ' handler for that kind of target.
        Process.Start(StringTable.EmojiLink())
    End Sub

    Private Sub btnInsertVariable_Click(sender As Object, e As EventArgs) Handles BtnInsertVariable.Click
        ' Offsets of Width and Height are relative to the button, so the menu opens at its
        ' bottom-right corner.
        ContextMenuParams.Show(DirectCast(sender, Control), BtnInsertVariable.Width, BtnInsertVariable.Height)
    End Sub

    Private Sub InsertFullNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFullNameItem.Click
        ' Each menu handler inserts its StringTable value at SelectionStart; selected text is
        ' kept, not replaced.
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString878())
    End Sub

    Private Sub InsertFirstNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFirstNameItem.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString879())
    End Sub

    Private Sub InsertLastNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertLastNameItem.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString880())
    End Sub

    Private Sub Variable1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Variable1Item.Click
        ' Variable items 1 to 5 map one-to-one to CachedString881 through CachedString885.
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString881())
    End Sub

    Private Sub Variable2ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Variable2Item.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString882())
    End Sub

    Private Sub Variable3ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Variable3Item.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString883())
    End Sub

    Private Sub Variable4ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Variable4Item.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString884())
    End Sub

    Private Sub Variable5ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Variable5Item.Click
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString885())
    End Sub

    Private Sub InsertRandomTagToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertRandomTagItem.Click
        ' Inserts the CachedString891 value at the caret, like the name and variable items.
        TxtCaption.Text = TxtCaption.Text.Insert(TxtCaption.SelectionStart, StringTable.CachedString891())
    End Sub

    Private Sub FrmSetCaption_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Raised whenever the dialog ends, so the main panel is made visible again.
        FrmMain.MainPanel.Visible = True
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        ' Type combo selections are left as they are; only the caption, the checkbox and the six
        ' text boxes are reset.
        TxtCaption.Text = StringTable.GetString55()
        AddButtonsCheck.Checked = False
        TitleBox1.Text = StringTable.GetString55()
        Payload1Box.Text = StringTable.GetString55()
        TitleBox2.Text = StringTable.GetString55()
        Payload2Box.Text = StringTable.GetString55()
        TitleBox3.Text = StringTable.GetString55()
        Payload3Box.Text = StringTable.GetString55()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Opens the default FrmCaptionTemplate instance modelessly, so this dialog stays usable
        ' behind it.
        FrmCaptionTemplate.Show()
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click
        Dim fmessage As New FrmMessageTemplate
        ' Fields are copied only when the template dialog returns OK; on any other result nothing
        ' here changes.
        If fmessage.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtCaption.Text = fmessage.TxtMessage.Text
            ' Setbutton is read from FrmMain.TemplateList at the grid's current row
            ' index, so this needs a current cell and grid rows in the same order as that list.
            AddButtonsCheck.Checked = FrmMain.TemplateList(fmessage.GridTemplates.CurrentCell.RowIndex).Setbutton
            TitleBox1.Text = fmessage.TitleBox1.Text
            Payload1Box.Text = fmessage.Payload1Box.Text
            TitleBox2.Text = fmessage.TitleBox2.Text
            Payload2Box.Text = fmessage.Payload2Box.Text
            ' Setting these indexes raises the SelectedIndexChanged handlers, which update payload
            ' visibility and prompt text but leave the copied texts as they are.
            TypeCombo1.SelectedIndex = fmessage.TypeCombo1.SelectedIndex
            TypeCombo2.SelectedIndex = fmessage.TypeCombo2.SelectedIndex
            TypeCombo3.SelectedIndex = fmessage.TypeCombo3.SelectedIndex
            TitleBox3.Text = fmessage.TitleBox3.Text
            Payload3Box.Text = fmessage.Payload3Box.Text
        End If
        ' Dispose runs on both branches, so the template dialog's fields must be read before this
        ' line.
        fmessage.Dispose()
    End Sub

    ''' <summary>
    ''' Index 0 shows the payload box with the LabelSecondary prompt, 1 shows it with
    ''' LabelQuaternary, 2 hides it; -1 changes nothing. The title box stays visible in every case.
    ''' </summary>
    Private Sub Cb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TypeCombo1.SelectedIndexChanged
        If TypeCombo1.SelectedIndex = 0 Then
            TitleBox1.Visible = True
            Payload1Box.Visible = True
            Payload1Box.PromptText = Localization.LabelSecondary
        ElseIf TypeCombo1.SelectedIndex = 1 Then
            TitleBox1.Visible = True
            Payload1Box.Visible = True
            Payload1Box.PromptText = Localization.LabelQuaternary
        ElseIf TypeCombo1.SelectedIndex = 2 Then
            TitleBox1.Visible = True
            Payload1Box.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as row 1, applied to the row 2 boxes.
    ''' </summary>
    Private Sub Cb2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TypeCombo2.SelectedIndexChanged
        If TypeCombo2.SelectedIndex = 0 Then
            TitleBox2.Visible = True
            Payload2Box.Visible = True
            Payload2Box.PromptText = Localization.LabelSecondary
        ElseIf TypeCombo2.SelectedIndex = 1 Then
            TitleBox2.Visible = True
            Payload2Box.Visible = True
            Payload2Box.PromptText = Localization.LabelQuaternary
        ElseIf TypeCombo2.SelectedIndex = 2 Then
            TitleBox2.Visible = True
            Payload2Box.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as row 1, applied to the row 3 boxes.
    ''' </summary>
    Private Sub Cb3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TypeCombo3.SelectedIndexChanged
        If TypeCombo3.SelectedIndex = 0 Then
            TitleBox3.Visible = True
            Payload3Box.Visible = True
            Payload3Box.PromptText = Localization.LabelSecondary
        ElseIf TypeCombo3.SelectedIndex = 1 Then
            TitleBox3.Visible = True
            Payload3Box.Visible = True
            Payload3Box.PromptText = Localization.LabelQuaternary
        ElseIf TypeCombo3.SelectedIndex = 2 Then
            TitleBox3.Visible = True
            Payload3Box.Visible = False
        End If
    End Sub

    Private Sub cbAddButtons_CheckedChanged(sender As Object, e As EventArgs) Handles AddButtonsCheck.CheckedChanged
        ' Fires on user clicks and on the assignments made by Reset and Import, so ShowButtons
        ' always tracks the box.
        ShowButtons = AddButtonsCheck.Checked
    End Sub
End Class
