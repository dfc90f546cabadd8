#Region "Namespaces"
Imports CsvHelper
Imports CsvHelper.Configuration
Imports Newtonsoft.Json
Imports System.IO
Imports Core
Imports System.Globalization
#End Region

Partial Public Class FrmMain
    Inherits Form

#Disable Warning IDE1006 ' Naming Styles
    Private WithEvents StatusChecker As Timer
#Enable Warning IDE1006 ' Naming Styles

    Public Sub datasave()
        Try
            ' The campaign name comes from the combo box text on the FrmCampaignName default
            ' instance, so that dialog must have been filled in before this runs. Each ListNumbers
            ' row must have at least 12 columns (0 to 11). A shorter row throws
            ' ArgumentOutOfRangeException, which the Catch below shows in a message box, and
            ' nothing is saved.
            Dim _ClsCampaign As New ClsCampaign With {.CampaignName = FrmCampaignName.cbx_CampaignList.Text, .CampaignData = New List(Of WhatsAppContact)}
            For Each item In ListNumbers.Items
                ' The column order is fixed: SubItems(0) is the row text (name), SubItems(1) is
                ' the number, and SubItems(2) to SubItems(11) map to Var1 to Var10. The row Tag
                ' becomes WhatsAppID, and InsertCountryCodes keeps that Tag in step with the
                ' number column.
                _ClsCampaign.CampaignData.Add(New WhatsAppContact With {.WhatsAppID = item.Tag, .WhatsAppName = item.SubItems(0).Text, .WhatsAppNumber = item.SubItems(1).Text, .Var1 = item.SubItems(2).Text, .Var2 = item.SubItems(3).Text, .Var3 = item.SubItems(4).Text, .Var4 = item.SubItems(5).Text, .Var5 = item.SubItems(6).Text, .Var6 = item.SubItems(7).Text, .Var7 = item.SubItems(8).Text, .Var8 = item.SubItems(9).Text, .Var9 = item.SubItems(10).Text, .Var10 = item.SubItems(11).Text})
            Next
            ' The duplicate test compares names only, so a campaign whose name already exists is
            ' rejected even if its contacts differ. It is never merged or overwritten.
            _duplicateFound = checkCampaign()
            If _duplicateFound Then
                MessageBox.Show(Localization.TranslateText(frmdefault.line("18")))
            Else
                ' Adding to CampaignList before saving matters because saveCampaign serializes the
                ' whole list, not just the new entry.
                CampaignList.Add(_ClsCampaign)
                saveCampaign()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application.ProductName)
        End Try
    End Sub
    Public Sub Templatesave()
        Try
            ' The button fields store each combo's SelectedIndex, so an unselected combo is saved
            ' as -1. Attachment starts as an empty list, so a template with no attachment rows
            ' still serializes an empty array rather than null.
            Dim _ClsMessageTemplateModel As New ClsMessageTemplateModel With {.Name = FrmTemplateName.cbx_template.Text, .Message = MessageTextBox.Text, .Setbutton = AddButtonCheckBox.Checked, .Type1 = Combo1.SelectedIndex, .Title1 = Title1TextBox.Text, .Value1 = Payload1TextBox.Text, .Type2 = Combo2.SelectedIndex, .Title2 = Title2TextBox.Text, .Value2 = Payload2TextBox.Text, .Type3 = Combo3.SelectedIndex, .Title3 = Title3TextBox.Text, .Value3 = Payload3TextBox.Text, .Attachment = New List(Of ClsAttachment)}
            Dim attachments As New List(Of ClsAttachment)
            For Each item As ListViewItem In ListAttachment.Items
                Dim _ClsAttachment As New ClsAttachment
                _ClsAttachment.File = item.Tag.ToString()
                _ClsAttachment.FileName = item.Text
                ' Column indexes 1 to 12 match the layout that AddAttachmentFiles seeds: media
                ' type at 1, caption at 2, the show-buttons flag at 3, then three
                ' type/title/payload groups at 4-6, 7-9 and 10-12.
                _ClsAttachment.MediaType = item.SubItems.Item(1).Text
                _ClsAttachment.Caption = item.SubItems.Item(2).Text
                ' ShowButtons is True only when column 3 holds the frmdefault.line("57") text.
                ' AddAttachmentFiles seeds that column with frmdefault.line("55").
                _ClsAttachment.ShowButtons = If((item.SubItems.Item(3).Text = frmdefault.line("57")), True, False)
                Dim buttons As New List(Of ClsButtonModel)
                ' All three button slots are always written, even when their columns still hold
                ' the seeded defaults, so every saved attachment carries exactly three buttons.
                buttons.Add(New ClsButtonModel With {.type = item.SubItems.Item(4).Text, .title = item.SubItems.Item(5).Text, .payload = item.SubItems.Item(6).Text})
                buttons.Add(New ClsButtonModel With {.type = item.SubItems.Item(7).Text, .title = item.SubItems.Item(8).Text, .payload = item.SubItems.Item(9).Text})
                buttons.Add(New ClsButtonModel With {.type = item.SubItems.Item(10).Text, .title = item.SubItems.Item(11).Text, .payload = item.SubItems.Item(12).Text})
                _ClsAttachment.Buttons = buttons
                attachments.Add(_ClsAttachment)
                ' Each pass assigns the same growing list, so after the loop Attachment holds
                ' every row in ListAttachment order.
                _ClsMessageTemplateModel.Attachment = attachments
            Next

            _duplicateFound = checkTemplate()
            If _duplicateFound Then
                MessageBox.Show(Localization.TranslateText(frmdefault.line("18")))
            Else
                TemplateList.Add(_ClsMessageTemplateModel)
                saveTemplate()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' There is no declared return type, so the result is Object. When no name matches, the loop
    ''' ends without a Return and the function yields Nothing, which becomes False when assigned to
    ''' the Boolean _duplicateFound. If CampaignList is Nothing, the For Each throws; datasave's
    ''' Catch reports that error.
    ''' </summary>
    Public Function checkCampaign()
        For Each item In CampaignList
            If item.CampaignName = FrmCampaignName.cbx_CampaignList.Text Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' This works the same way as checkCampaign but uses the FrmTemplateName combo text. A match
    ''' gives True, and no match gives Nothing, which reads as False.
    ''' </summary>
    Public Function checkTemplate()
        For Each item In TemplateList
            If item.Name = FrmTemplateName.cbx_template.Text Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' WriteAllText replaces the whole file on each call, so the file always mirrors the current
    ''' in-memory list. The path is Getdata joined directly to frmdefault.line("280"), and no
    ''' separator is added here.
    ''' </summary>
    Public Function saveCampaign()
        Dim j As String = JsonConvert.SerializeObject(CampaignList)
        IO.File.WriteAllText(ClsSpecialDirectories.Getdata & frmdefault.line("280"), j)
    End Function
    ''' <summary>
    ''' RuleList is written the same way, overwriting the file at Getdata plus
    ''' frmdefault.line("281").
    ''' </summary>
    Public Function saveARF()
        Dim j As String = JsonConvert.SerializeObject(RuleList)
        IO.File.WriteAllText(ClsSpecialDirectories.Getdata & frmdefault.line("281"), j)
    End Function
    Public Function saveTemplate()
        Dim j As String = JsonConvert.SerializeObject(TemplateList)
        IO.File.WriteAllText(ClsSpecialDirectories.Getdata & frmdefault.line("282"), j)
    End Function
    Private Sub EditAutoReplyRule(sender As Object, e As EventArgs)
        ' Only the first selected row is edited, even when several are selected.
        If LstRules.SelectedItems.Count > 0 Then
            ' A row whose text equals frmdefault.line("131") is never opened for editing. The same
            ' guard appears in DeleteAutoReplyRule.
            If LstRules.SelectedItems(0).Text = frmdefault.line("131") Then Exit Sub
            Dim frm As New FrmRules
            ' The dialog's fields are reset and its status list is emptied before Rule is
            ' assigned. Any filling that the Rule setter does therefore happens on a blank form.
            frm.RuleNameTxt.Text = frmdefault.line("131")
            frm.OperandList.Text = frmdefault.line("131")
            frm.KeywordListView.Text = frmdefault.line("131")

            frm.cbx_RuleStatus.Items.Clear()

            frm.checkboxListView.Checked = False

            frm.Rule = CType(LstRules.SelectedItems(0).Tag, ClsRuleModel)

            If frm.ShowDialog = DialogResult.OK Then
                Dim Li As New ListViewItem
                ' The row text, Tag and both sub-items are rebuilt from the rule the dialog
                ' returns. Column 1 is Operand, then frmdefault.line("34"), then RuleKeyword, then
                ' frmdefault.line("50").
                LstRules.SelectedItems(0).Text = frm.Rule.RuleName
                LstRules.SelectedItems(0).Tag = frm.Rule
                LstRules.SelectedItems(0).SubItems(1).Text = frm.Rule.Operand & frmdefault.line("34") & frm.Rule.RuleKeyword & frmdefault.line("50")
                LstRules.SelectedItems(0).SubItems(2).Text = frm.Rule.RuleStatus
                SaveAutoReplyRules()
            End If
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed
            ' explicitly whether the user accepted or cancelled.
            frm.Dispose()
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub DeleteAutoReplyRule(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        If LstRules.SelectedItems.Count > 0 Then
            If LstRules.SelectedItems(0).Text = frmdefault.line("131") Then Exit Sub
            ' The row is removed only after the user confirms. The list is then saved again, so
            ' the file drops the rule too.
            If MsgBox(Localization.TranslateText(frmdefault.line("249")), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.Yes Then
                LstRules.SelectedItems(0).Remove()
                SaveAutoReplyRules()
            End If
        End If
    End Sub

    Private Sub DeleteDataFile(sender As Object, e As EventArgs)

        ' File.Delete raises no error when the file is already absent, so the information message
        ' below appears in either case.
        IO.File.Delete(ClsSpecialDirectories.Getdata & frmdefault.line("283"))
        MsgBox(Localization.TranslateText(frmdefault.line("176")), MsgBoxStyle.Information, Application.ProductName)
    End Sub
    Private Sub ShowLeadDialog(sender As Object, e As EventArgs)
        ' These handlers open forms through their default instances. ShowDialog blocks until the
        ' form closes, while Show returns at once and leaves that form open alongside this one.
        FrmLead.ShowDialog()
    End Sub


    Private Sub ShowTemplateDialog(sender As Object, e As EventArgs)
        FrmTemplate.ShowDialog()
    End Sub

    Private Sub ShowCampaigns(sender As Object, e As EventArgs)
        FrmCampaign.Show()
    End Sub

    Private Sub ShowCampaignFilesDialog(sender As Object, e As EventArgs)
        FrmCampaignFiles.ShowDialog()
    End Sub

    Private Sub ShowAccount(sender As Object, e As EventArgs)
        FrmAccount.Show()
    End Sub
    Private Sub ShowSendMessage(sender As Object, e As EventArgs)
        FrmSendMessage.Show()
    End Sub
    Private Sub ShowMultiPortalDialog(sender As Object, e As EventArgs)
        FrmMultiPortal.ShowDialog()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub CheckForUpdates(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        Try
            ' Any exception from CheckUpdate is discarded, so a failed check shows no message and
            ' the form keeps running.
            CheckUpdate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub OnToolStripItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    <Obsolete>
    Private Sub DisableAccountsMenu(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' This turns off the multi-portal button for the rest of the session.
        menuAccounts.Enabled = False

        If ThemeColors.IsLoggingEnabled Then
        End If

    End Sub

    Private Sub ShowDownloads(sender As Object, e As EventArgs)
        Frm_Downloads.Show()
    End Sub

    Private Sub ShowDownloadStatusDialog(sender As Object, e As EventArgs)
        Frm_Download_status.ShowDialog()
    End Sub
    Private Sub OnLinkLabelClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub
    Private Sub ShowNewTimer(sender As Object, e As EventArgs)

        newTimer.Show()
    End Sub

    Private Sub ClearAttachmentsConfirmed(sender As Object, e As EventArgs)
        If MsgBox(Localization.TranslateText(frmdefault.line("240")), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.Yes Then

            ListAttachment.Items.Clear()

        End If
    End Sub


    Private Sub ShowEmojiMenu(sender As Object, e As MouseEventArgs)
        CntxtMsg.Show()
        ' The menu is shown first and then moved. MousePosition is in screen coordinates, so it
        ' lands at the cursor whatever control raised the event.
        CntxtMsg.Left = MousePosition.X
        CntxtMsg.Top = MousePosition.Y
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub ExportContactsToFile(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' Nothing is written when the list is empty, but Statistics still runs at the end in every
        ' case.
        If ListNumbers.Items.Count > 0 Then

            SaveFileDialog1.Filter = frmdefault.line("38")

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

                Dim exportText As String

                exportText = frmdefault.line("131")


                For Each item As ListViewItem In ListNumbers.Items
                    ' Only the name (row text) and number (column 1) are exported. For example,
                    ' two rows give name1, frmdefault.line("93"), number1, frmdefault.line("184"),
                    ' then the same pattern for the second row, all in one string.
                    exportText = exportText & item.Text & frmdefault.line("93") & item.SubItems(1).Text & frmdefault.line("184")

                Next

                ' Opening the writer by file name overwrites any existing file at that path.
                Dim exportWriter As New StreamWriter(SaveFileDialog1.FileName)

                exportWriter.Write(exportText)

                exportWriter.Close()
                exportWriter.Dispose()

            End If


        End If

        Statistics()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub ClearContactList(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles

        If ListNumbers.Items.Count = 0 Then Exit Sub
        ' Clearing needs confirmation. Once cleared, GroupImport is reset to False and InsertCode
        ' to True, so the next import starts from those flags.
        If MsgBox(Localization.TranslateText(frmdefault.line("202")), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ThemeColors.VersionLabel) = MsgBoxResult.Yes Then
            ListNumbers.Items.Clear()
            GroupImport = False
            InsertCode = True

        End If
        Statistics()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub InsertCountryCodes(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        Dim frm = New FrmInsertCountryCode
        If frm.ShowDialog = DialogResult.OK Then
            For Each itm As ListViewItem In ListNumbers.Items
                ' Every row is rewritten with the dialog's CountryCode, and the Tag is rebuilt
                ' from the new number. datasave later stores that Tag as WhatsAppID, so both stay
                ' consistent.
                Dim fvfv As String = fixnumber(itm.SubItems(1).Text, frm.CountryCode)
                itm.SubItems(1).Text = fvfv
                itm.Tag = fvfv & frmdefault.line("129")
            Next

        End If

        frm.Dispose()
    End Sub
    Private Sub ShowReceivedMessageMenu(sender As Object, e As MouseEventArgs)


        ' e.Location is relative to the clicked control, which is why the menu is shown against
        ' sender rather than the form.
        ContextMenuReceivedMsg.Show(CType(sender, Control), e.Location)

    End Sub

#Region "Received Message"
#Disable Warning IDE1006 ' Naming Styles
    Private Sub ExportMessagesToCsv(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        If LstChats.Items.Count = 0 Then Exit Sub

        Dim contacts As New List(Of ReceivedMsg)

        For Each item In LstChats.Items
            ' Each row must have three columns: the date at 0, the sender at 1 and the message at
            ' 2.
            contacts.Add(New ReceivedMsg With {.ReceivedDate = item.SubItems(0).Text, .Sender = item.SubItems(1).Text, .Message = item.SubItems(2).Text})
        Next

        Dim sfd = New SaveFileDialog With {.Filter = frmdefault.line("278"), .FileName = frmdefault.line("181")}

        If sfd.ShowDialog = DialogResult.OK Then

            Dim writer = New StreamWriter(sfd.FileName)
            Dim config = New CsvConfiguration(CultureInfo.InvariantCulture)
            ' Quoting every field keeps commas, quotes and line breaks inside message text from
            ' splitting columns. InvariantCulture fixes the delimiter and number formatting
            ' regardless of the machine's locale.
            config.ShouldQuote = Function(args) True
            ' WriteRecords writes a header row from ReceivedMsg's properties, then one line per
            ' message. With leaveOpen set to False, disposing the CsvWriter at End Using flushes
            ' and closes the underlying StreamWriter.
            Using csvWriter = New CsvWriter(writer, config, False)
                csvWriter.WriteRecords(contacts)
            End Using

            writer.Close()
            writer.Dispose()
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub ClearReceivedMessages(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles


        LstChats.Items.Clear()
    End Sub
#End Region

#Disable Warning IDE1006 ' Naming Styles
    Private Sub DeleteSelectedItemsOnKey(sender As Object, e As KeyEventArgs)
#Enable Warning IDE1006 ' Naming Styles


        If e.KeyCode = Keys.Delete Then
            ' This handler is shared. sender is used late-bound, so it must be a ListView. It
            ' removes every selected row on the Delete key and ignores all other keys.
            For Each itm As ListViewItem In sender.SelectedItems

                itm.Remove()
            Next
            Statistics()
        End If


    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ' Method to check if the internet is connected
    Private Sub UpdateConnectionStatus() Handles StatusChecker.Tick
#Enable Warning IDE1006 ' Naming Styles


        ' Run the asynchronous task without blocking the UI thread
        Task.Run(Sub() Status.CheckInternetConnection())


        ' Update the label text based on the Internet connection status
        ConnectionStatusLabel.Text = If(Status.IsInternetConnected, Localization.TranslateText(frmdefault.line("72")), Localization.TranslateText(frmdefault.line("6")))

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub AddAttachmentFiles(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' Multiselect lets several files be added in one pass. Each file is then checked and added
        ' on its own.
        Dim filesDialog = New OpenFileDialog With {.Filter = frmdefault.line("279"), .Multiselect = True}


        If filesDialog.ShowDialog = DialogResult.OK Then
            For Each filePath As String In filesDialog.FileNames

                ' GetFileSize returns megabytes, so a file above 1,048,576 bytes asks for
                ' confirmation, and answering No skips just that file. A missing file makes
                ' FileInfo.Length throw, and nothing in this handler catches it.
                If GetFileSize(filePath) > 1 Then
                    Dim res As MsgBoxResult = MsgBox(Localization.TranslateText(frmdefault.line("127")), MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, Application.ProductName)


                    If res = MsgBoxResult.No Then
                        Continue For
                    End If
                End If


                Dim itm = New ListViewItem
                itm.Tag = filePath

                ' The display name is the last piece after splitting the full path on
                ' frmdefault.line("17"). The full path itself stays in Tag, and Templatesave reads
                ' it back as File.
                Dim pathParts = Split(filePath, frmdefault.line("17"))

                itm.Text = pathParts(UBound(pathParts))
                ' These twelve sub-items define the column layout that Templatesave reads by
                ' index, so adding or reordering them here breaks that mapping.
                itm.SubItems.Add(frmdefault.line("121"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("55"))
                itm.SubItems.Add(frmdefault.line("58"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("56"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("63"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.SubItems.Add(frmdefault.line("131"))
                itm.ImageIndex = 2

                ' A duplicate is added only if the user agrees. Unique items are added without
                ' asking.
                If HasDuplicateItem(itm) Then
                    If MsgBox(Localization.TranslateText(frmdefault.line("77")), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.Yes Then
                        ListAttachment.Items.Add(itm)
                    End If
                Else
                    ListAttachment.Items.Add(itm)
                End If

            Next
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub ShowTemplateDownloadDialog(sender As Object, e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles

        FrmTemplateDownload.ShowDialog()


    End Sub
    ''' <summary>
    ''' The size is divided by 1024 twice. For example, 1,572,864 bytes gives 1536 KB and then 1.5
    ''' MB. The result is fractional because Double is used, not integer division.
    ''' </summary>
    Public Function GetFileSize(ByVal FileName As String) As Double
        Dim fInfo As New System.IO.FileInfo(FileName)
        Dim numBytes As Double = fInfo.Length
        Dim numKB As Double = numBytes / 1024
        Dim numMB As Double = numKB / 1024

        Return numMB
    End Function


End Class
