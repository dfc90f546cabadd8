Imports System.IO
Imports Core

Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Every control on the selected message tab is accessed late-bound as Object, so any control
    ''' with Text and SelectedText works here. String.Replace swaps every occurrence of the selected
    ''' text in the whole control, not only the highlighted span, and it throws ArgumentException
    ''' when nothing is selected because the search string is then empty.
    ''' </summary>
    Private Sub ReplaceSelectionWithSmileEmoji(sender As Object, e As EventArgs)
        For Each ctl As Object In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Replace(ctl.SelectedText, "🙂")
        Next
    End Sub

    ''' <summary>
    ''' Works like ReplaceSelectionWithSmileEmoji with a different emoji. Identical selected text
    ''' elsewhere in the control is replaced as well.
    ''' </summary>
    Private Sub ReplaceSelectionWithHeartEyesEmoji(sender As Object, e As EventArgs)
        For Each ctl As Object In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Replace(ctl.SelectedText, "😍")
        Next
    End Sub

    ''' <summary>
    ''' Inserts the emoji at each TextBox's SelectionStart; any highlighted text stays in place and
    ''' the emoji goes before it. The For Each cast to TextBox raises InvalidCastException if the
    ''' tab holds any other kind of control.
    ''' </summary>
    Private Sub InsertFirstEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "😀")
        Next
    End Sub

    ''' <summary>
    ''' Same caret insertion as InsertFirstEmojiAtCaret with a different emoji.
    ''' </summary>
    Private Sub InsertSecondEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "🙁")
        Next
    End Sub

    ''' <summary>
    ''' Same caret insertion as InsertFirstEmojiAtCaret with a different emoji.
    ''' </summary>
    Private Sub InsertThirdEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "😎")
        Next
    End Sub

    ''' <summary>
    ''' Same caret insertion as InsertFirstEmojiAtCaret with a different emoji.
    ''' </summary>
    Private Sub InsertFourthEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "😴")
        Next
    End Sub

    ''' <summary>
    ''' Same caret insertion as InsertFirstEmojiAtCaret with a different emoji.
    ''' </summary>
    Private Sub InsertFifthEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "😂")
        Next
    End Sub

    ''' <summary>
    ''' Same caret insertion as InsertFirstEmojiAtCaret with a different emoji.
    ''' </summary>
    Private Sub InsertSixthEmojiAtCaret(sender As Object, e As EventArgs)
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ctl.Text = ctl.Text.Insert(ctl.SelectionStart, "🤑")
        Next
    End Sub

    Private Sub ShowMessageTemplates(sender As Object, e As EventArgs)
        ' Shown modally through the form's default instance, so this window waits until the dialog
        ' closes; on OK the chosen template's message fills the message box.
        If FrmMessageTemplate.ShowDialog() = DialogResult.OK Then MessageTextBox.Text = FrmMessageTemplate.TxtMessage.Text
    End Sub

    Private Sub ShowManageNumbers(sender As Object, e As EventArgs)
        ' Shown modelessly through the default instance, so both windows stay usable at the same
        ' time.
        FrmManageNumbers.Show()
    End Sub

    ''' <summary>
    ''' Show creates or reveals the default instance and Activate brings it forward. Setting
    ''' WindowState to Normal then restores it if it was minimized.
    ''' </summary>
    Private Sub RestoreAndActivateWindow(sender As Object, e As EventArgs)
        FrmMessageCampaign.Show()
        FrmMessageCampaign.Activate()
        FrmMessageCampaign.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ShowImportsMenu(sender As Object, e As MouseEventArgs)
        ' e.Location is relative to the control that raised the mouse event, and the menu is
        ' placed at that point relative to ListNumbers.
        MnStrpImports.Show(ListNumbers, e.Location)
    End Sub

    Private Sub LoadTextFileIntoEditor(sender As Object, e As EventArgs)
        Dim openDialog As New OpenFileDialog
        openDialog.Filter = "Word|*.docx"
        openDialog.Multiselect = False
        If openDialog.ShowDialog() = DialogResult.OK Then
            If Not IsNothing(MessageTextBox) Then
                MessageTextBox.Text = File.ReadAllText(openDialog.FileName)
            End If
        End If
        ' Statistics runs whether or not a file was chosen, so the counters refresh even when the
        ' dialog is cancelled.
        Statistics()
    End Sub

    ''' <summary>
    ''' Recomputes the number summary labels from ListNumbers. The total is the item count. Each
    ''' row's Tag is turned into a string and checked for the RndStatus.GroupIdSuffix text, so every row
    ''' lands in exactly one of the two counters and together they equal the total. A row whose Tag
    ''' is Nothing throws here.
    ''' </summary>
    Sub Statistics()
        'Statistics
        LblTotalRow.Text = ListNumbers.Items.Count
        Dim GroupsCount As Integer = 0
        Dim ContactsCount As Integer = 0
        For Each msgs As ListViewItem In ListNumbers.Items
            If msgs.Tag.ToString.Contains(RndStatus.GroupIdSuffix) Then
                GroupsCount += 1
            Else
                ContactsCount += 1
            End If
        Next
        LblContactsCount.Text = ContactsCount
        LblGroupsCount.Text = GroupsCount
    End Sub

    ''' <summary>
    ''' Adds the picked video files to ListAttachment. It shares its row layout and duplicate prompt
    ''' with AddAudioFiles and AddDocumentFiles; only the media type and image index differ.
    ''' </summary>
    Private Sub AddVideoFiles(sender As Object, e As EventArgs)
        Dim FilesDialog As New OpenFileDialog
        FilesDialog.Filter = "Videos|*.mp4;*.mov;*.3gp"
        FilesDialog.Multiselect = True
        If FilesDialog.ShowDialog = DialogResult.OK Then
            For Each FilePath In FilesDialog.FileNames
                Dim FilesSizeInMb = GetFileSize(FilePath)
                ' OrElse short-circuits, so the size warning only appears when GetFileSize returns
                ' more than 1. Any answer other than No keeps the file.
                If Not FilesSizeInMb > 1 OrElse MsgBox(Localization.TranslateText(ReplaceVariableAttributes.FileSizeGreaterThan1MB), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Application.ProductName) <> vbNo Then
                    Dim Lstitem As New ListViewItem
                    ' The full path goes in Tag, and HasDuplicateItem and LaunchSelectedItemFile
                    ' both rely on it. The visible text is only the part after the last backslash.
                    Lstitem.Tag = FilePath
                    Lstitem.Text = Split(FilePath, "\").Last
                    ' Twelve subitems follow in a fixed order: media type, blank, ToBeSent,
                    ' OneTimeChoice, two blanks, Pending, two blanks, Pending, two blanks. Code
                    ' that reads these rows by subitem index depends on this order.
                    Lstitem.SubItems.Add(WTMediaType.Video)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.ToBeSent)
                    Lstitem.SubItems.Add(ReplaceVariableAttributes.OneTimeChoice)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.ImageIndex = 1
                    ' A duplicate is still added if the user answers Yes, so ListAttachment can
                    ' hold the same path more than once.
                    If HasDuplicateItem(Lstitem) Then
                        If MsgBox(Localization.TranslateText(ReplaceVariableAttributes.DuplicateDetectedContinue), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = vbYes Then
                            ListAttachment.Items.Add(Lstitem)
                        End If
                    Else
                        ListAttachment.Items.Add(Lstitem)
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Scans ListAttachment linearly and compares Tags with late-bound =, which compares the stored
    ''' path strings. The same file name in two different folders therefore does not count as a
    ''' duplicate.
    ''' </summary>
    Private Function HasDuplicateItem(Item As ListViewItem) As Boolean
        For Each itme As ListViewItem In ListAttachment.Items
            If itme.Tag = Item.Tag Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub LaunchSelectedItemFile(sender As Object, e As EventArgs)

        ' All three checks must pass before Process.Start runs, which protects against an empty
        ' list, no selection, or a row with blank text.
        If ListAttachment.Items.Count > 0 AndAlso ListAttachment.SelectedItems.Count > 0 AndAlso Not ListAttachment.SelectedItems(0).Text = "" Then
            ' Process.Start with a file path opens it in whatever application the shell associates
            ' with that file type.
            Process.Start(ListAttachment.SelectedItems(0).Tag)

        End If

    End Sub

    ''' <summary>
    ''' Same flow as AddVideoFiles, but for audio files, with media type Audio and image index 2.
    ''' </summary>
    Private Sub AddAudioFiles(sender As Object, e As EventArgs)
        Dim FilesDialog As New OpenFileDialog
        FilesDialog.Filter = "Audio|*.mp3;*.ogg;*.opus"
        FilesDialog.Multiselect = True
        If FilesDialog.ShowDialog = DialogResult.OK Then
            For Each FilePath In FilesDialog.FileNames
                Dim FilesSizeInMb = GetFileSize(FilePath)
                If Not FilesSizeInMb > 1 OrElse MsgBox(Localization.TranslateText(ReplaceVariableAttributes.FileSizeGreaterThan1MB), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Application.ProductName) <> vbNo Then

                    Dim Lstitem As New ListViewItem
                    Lstitem.Tag = FilePath
                    Lstitem.Text = Split(FilePath, "\").Last
                    Lstitem.SubItems.Add(WTMediaType.Audio)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.ToBeSent)
                    Lstitem.SubItems.Add(ReplaceVariableAttributes.OneTimeChoice)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.ImageIndex = 2
                    If HasDuplicateItem(Lstitem) Then
                        If MsgBox(Localization.TranslateText(ReplaceVariableAttributes.DuplicateDetectedContinue), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = vbYes Then
                            ListAttachment.Items.Add(Lstitem)
                        End If
                    Else
                        ListAttachment.Items.Add(Lstitem)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as AddVideoFiles, but for PDF documents, with media type Document and image
    ''' index 0.
    ''' </summary>
    Private Sub AddDocumentFiles(sender As Object, e As EventArgs)
        Dim FilesDialog As New OpenFileDialog
        FilesDialog.Filter = "Document|*.pdf"
        FilesDialog.Multiselect = True
        If FilesDialog.ShowDialog = DialogResult.OK Then
            For Each FilePath In FilesDialog.FileNames
                Dim FilesSizeInMb = GetFileSize(FilePath)
                If Not FilesSizeInMb > 1 OrElse MsgBox(Localization.TranslateText(ReplaceVariableAttributes.FileSizeGreaterThan1MB), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Application.ProductName) <> vbNo Then

                    Dim Lstitem As New ListViewItem
                    Lstitem.Tag = FilePath
                    Lstitem.Text = Split(FilePath, "\").Last
                    Lstitem.SubItems.Add(WTMediaType.Document)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.ToBeSent)
                    Lstitem.SubItems.Add(ReplaceVariableAttributes.OneTimeChoice)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add(RndStatus.Pending)
                    Lstitem.SubItems.Add("")
                    Lstitem.SubItems.Add("")
                    Lstitem.ImageIndex = 0
                    If HasDuplicateItem(Lstitem) Then
                        If MsgBox(Localization.TranslateText(ReplaceVariableAttributes.DuplicateDetectedContinue), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = vbYes Then
                            ListAttachment.Items.Add(Lstitem)
                        End If
                    Else
                        ListAttachment.Items.Add(Lstitem)
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the rule dialog's fields so it opens blank. After OK it reads objFrmRules.Rule, so
    ''' the dialog must have filled Rule in before returning OK.
    ''' </summary>
    Private Sub AddAutoReplyRule(sender As Object, e As EventArgs)
        Dim objFrmRules As New FrmRules With {
            .Rule = Nothing
        }
        objFrmRules.OperandList.Text = ""
        objFrmRules.TemplateList.Text = ""
        objFrmRules.RuleNameTxt.Text = ""
        objFrmRules.KeywordListView.Items.Clear()
        objFrmRules.checkboxListView.Checked = False
        If objFrmRules.ShowDialog = DialogResult.OK Then
            Dim Lstitem As New ListViewItem With {
        .Text = objFrmRules.Rule.RuleName,
        .Tag = objFrmRules.Rule
    }
            ' The second column shows the rule as operand, a space, the keyword and "......", the
            ' same format LoadAutoReplyRules builds.
            Lstitem.SubItems.Add(objFrmRules.Rule.Operand & " " & objFrmRules.Rule.RuleKeyword & "......")
            Lstitem.SubItems.Add(objFrmRules.Rule.RuleStatus)
            LstRules.Items.Add(Lstitem)
            ' The entire rule list is written to disk after every addition, so the file always
            ' matches LstRules.
            SaveAutoReplyRules()
        End If
        ' The dialog was created with New and shown modally, so it is disposed here after its Rule
        ' has been read.
        objFrmRules.Dispose()

    End Sub

    ''' <summary>
    ''' Copies the selected chat row into a new details window: the row's date, sender (subitem 1)
    ''' and message (subitem 2), the number from the chat id in Tag, and Tag as the ID. A row with
    ''' too few subitems throws, and the error is shown in a message box rather than propagated.
    ''' </summary>
    Private Sub OpenReceivedMessageDetails(sender As Object, e As EventArgs)
        Try
            If LstChats.SelectedItems.Count > 0 AndAlso Not LstChats.SelectedItems(0).Text = "" Then
                Dim objFrmReceived As New FrmReceivedMessage
                objFrmReceived.LblContactName.Text = LstChats.SelectedItems(0).SubItems.Item(1).Text
                objFrmReceived.LblPhoneNumber.Text = Split(CStr(LstChats.SelectedItems(0).Tag), "@")(0)
                objFrmReceived.LblDate.Text = LstChats.SelectedItems(0).Text
                objFrmReceived.txtMessage.Text = LstChats.SelectedItems(0).SubItems.Item(2).Text
                objFrmReceived.WhatsAppID = CStr(LstChats.SelectedItems(0).Tag)
                ' The window is shown modelessly, so several detail windows can be open at once.
                objFrmReceived.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub

    Private Sub ShowExportReceivedMenu(sender As Object, e As MouseEventArgs)
        ExportReceivedContextMenuStrip.Show(LstChats, e.Location)
    End Sub

    ''' <summary>
    ''' Puts an underscore on each side of the selection in every TextBox on the tab. Example: in
    ''' "hello world" with start 6 and length 5, the first insert gives "hello _world". The second
    ''' goes at 6+5+1=12, where the +1 allows for the first underscore, giving "hello _world_".
    ''' </summary>
    Private Sub WrapSelectionInUnderscores(sender As Object, e As EventArgs)
        ' Any runtime error inside the loop, such as a control that is not a TextBox, is skipped
        ' and execution carries on with the next statement.
        On Error Resume Next
        For Each ctl As TextBox In TabMessages.SelectedTab.Controls
            ' Start and length are read before editing because replacing Text changes the
            ' control's selection.
            Dim cursorpos As Integer = ctl.SelectionStart
            Dim selectlength = ctl.SelectionLength
            ctl.Text = ctl.Text.Insert(cursorpos, "_")
            ctl.Text = ctl.Text.Insert(cursorpos + selectlength + 1, "_")
        Next
    End Sub

    Private Sub ShowCustomButtonsDialog(sender As Object, e As EventArgs)
        fmCustuonButtons.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works the same way as AddAutoReplyRule, including the dialog reset, the save after OK and
    ''' the disposal.
    ''' </summary>
    Private Sub AddAutoReplyRuleViaButton(sender As Object, e As EventArgs)
        Dim objFrmRules As New FrmRules With {
            .Rule = Nothing
        }
        objFrmRules.OperandList.Text = ""
        objFrmRules.TemplateList.Text = ""
        objFrmRules.RuleNameTxt.Text = ""
        objFrmRules.KeywordListView.Items.Clear()
        objFrmRules.checkboxListView.Checked = False
        If objFrmRules.ShowDialog = DialogResult.OK Then
            Dim Lstitem As New ListViewItem With {
                .Text = objFrmRules.Rule.RuleName,
                .Tag = objFrmRules.Rule
            }
            Lstitem.SubItems.Add(objFrmRules.Rule.Operand & " " & objFrmRules.Rule.RuleKeyword & "......")
            Lstitem.SubItems.Add(objFrmRules.Rule.RuleStatus)
            LstRules.Items.Add(Lstitem)
            SaveAutoReplyRules()
        End If
        objFrmRules.Dispose()
    End Sub

    ''' <summary>
    ''' LstRules is the source of truth: the list is rebuilt from each row's Tag, cast to
    ''' ClsRuleModel, and the whole file is overwritten. The path is the plain concatenation of
    ''' Getdata and RuleOptionsSavePath.
    ''' </summary>
    Sub SaveAutoReplyRules()
        Try
            Dim _rules As List(Of ClsRuleModel) = New List(Of ClsRuleModel)
            For Each llv As ListViewItem In LstRules.Items
                Dim uprule As ClsRuleModel = CType(llv.Tag, ClsRuleModel)
                _rules.Add(uprule)
            Next
            Dim serializeobj = Newtonsoft.Json.JsonConvert.SerializeObject(_rules)
            System.IO.File.WriteAllText(ClsSpecialDirectories.Getdata & RuleOptionsSavePath, serializeobj)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' RuleList must already hold a list, because it is cleared and filled here without being
    ''' created. Deserialization runs before the clear, so a malformed file leaves both RuleList and
    ''' LstRules unchanged and shows the error instead.
    ''' </summary>
    Public Sub LoadAutoReplyRules()
        Try
            If File.Exists(ClsSpecialDirectories.Getdata & RuleOptionsSavePath) Then
                Dim Readallfilecontents = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ClsRuleModel))(File.ReadAllText(ClsSpecialDirectories.Getdata & RuleOptionsSavePath))
                RuleList.Clear()
                ' A file containing JSON null deserializes to Nothing; RuleList then stays empty
                ' and LstRules is emptied.
                If Not Readallfilecontents Is Nothing Then
                    For Each lnk As ClsRuleModel In Readallfilecontents
                        RuleList.Add(lnk)
                    Next
                End If
                If Not RuleList Is Nothing Then
                    LstRules.Items.Clear()
                    For Each lnk As ClsRuleModel In RuleList
                        Dim itm As New ListViewItem With {
                            .Tag = lnk,
                            .Text = lnk.RuleName
                        }
                        ' A blank operand is set to "Contains" on the model object itself, and
                        ' that value is only written back to the file the next time
                        ' SaveAutoReplyRules runs.
                        If lnk.Operand = "" Then
                            lnk.Operand = "Contains"
                        End If
                        itm.SubItems.Add(lnk.Operand & " " & lnk.RuleKeyword & "......")
                        itm.SubItems.Add(lnk.RuleStatus)
                        LstRules.Items.Add(itm)
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Appends every campaign from the file to CampaignList without clearing it first, so calling
    ''' this twice duplicates entries. CampaignList must already be created. A file that
    ''' deserializes to Nothing throws in the loop, and that error is shown in a message box.
    ''' </summary>
    Sub LoadCampaignList()
        Try
            If File.Exists(ClsSpecialDirectories.Getdata & CampaignConfiguration) Then
                Dim ReadallFile = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ClsCampaign))(File.ReadAllText(ClsSpecialDirectories.Getdata & CampaignConfiguration))
                For Each lnk As ClsCampaign In ReadallFile
                    CampaignList.Add(lnk)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadCampaignList for TemplateList: it appends without clearing,
    ''' TemplateList must already exist, and errors are shown in a message box.
    ''' </summary>
    Sub LoadTemplateList()
        Try
            If File.Exists(ClsSpecialDirectories.Getdata & TemplateConfiguration) Then
                Dim ReadallFile = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ClsMessageTemplateModel))(File.ReadAllText(ClsSpecialDirectories.Getdata & TemplateConfiguration))
                For Each lnk As ClsMessageTemplateModel In ReadallFile
                    TemplateList.Add(lnk)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub
End Class
