Imports System.Data.OleDb
Imports System.IO
Imports PhoneNumbers
Imports System.Web
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading
Imports CsvHelper
Imports CsvHelper.Configuration
Imports App.Resources

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public resellerMainicon As Icon = Core.ImageResources.LordaNia
    Dim _isDragging As Boolean = False
    Public InsertCode As Boolean = True
    Public GroupImport As Boolean = False
    Dim _duplicateFound As Boolean = False
    Public CampaignList As New List(Of ClsCampaign)
    Public TemplateList As New List(Of ClsMessageTemplateModel)
    Public RuleList As New List(Of ClsRuleModel)

    Public localversion = Core.AppContext.getversion()

    Public Sub New()
        StatusChecker = New System.Windows.Forms.Timer() With {.Interval = 1000, .Enabled = True}
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before removing the selected rows from ListNumbers; Statistics runs
    ''' afterwards whether or not anything was removed, so the counters always reflect the current
    ''' list.
    ''' </summary>
    Private Sub RemoveSelectedItems(sender As Object, e As EventArgs)
        If ListNumbers.SelectedItems.Count > 0 Then
            If MsgBox(Core.Localization.TranslateText(StringTable.GetString1472()), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Core.ThemeColors.VersionLabel) = MsgBoxResult.Yes Then

                For Each item As ListViewItem In ListNumbers.SelectedItems
                    ListNumbers.Items.Remove(item)
                Next
            End If
        End If
        Call Statistics()
    End Sub

    ''' <summary>
    ''' Takes CancelEventArgs, so it can be wired to an event that fires just before a menu or popup
    ''' opens. The move-up and move-down buttons appear only while rows are selected, the delete-all
    ''' and export buttons only while the list has rows, and Statistics is then refreshed.
    ''' </summary>
    Private Sub UpdateButtonVisibility(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If ListNumbers.SelectedItems.Count > 0 Then
            ToolStripMenuItem11.Visible = True
            cmDeleteNumber.Visible = True
        Else
            ToolStripMenuItem11.Visible = False
            cmDeleteNumber.Visible = False
        End If
        If ListNumbers.Items.Count > 0 Then
            cmClearList.Visible = True
            cmExportContacts.Visible = True
        Else
            cmClearList.Visible = False
            cmExportContacts.Visible = False
        End If

        Call Statistics()
    End Sub

    ''' <summary>
    ''' Tries to turn a raw number into one that libphonenumber accepts by prefixing the given
    ''' country code. If the number already validates on its own, it is returned unchanged. Any
    ''' exception outside the first validity test returns the original input.
    ''' </summary>
    Public Function fixnumber(number As String, countrycode As String) As String
        Dim phoneUtil As PhoneNumberUtil = PhoneNumberUtil.GetInstance()
        Try
            Dim isValidNumber As Boolean = False
            Dim fixednumber = number

            ' A parse failure on the bare number is swallowed, which leaves the flag False, so the
            ' number is treated as needing the country code.
            Try
                isValidNumber = phoneUtil.IsValidNumber(phoneUtil.Parse(StringTable.GetString1473() & number, StringTable.GetString55()))
            Catch ex As Exception
            End Try

            If Not isValidNumber Then
                ' The '9'-inserted form is used only for this validity test. When the test passes,
                ' the value kept is the plain country code plus number, and the '9' is added later
                ' by the ElseIf branch below.
                Dim newnumber = countrycode & number
                If newnumber.StartsWith(StringTable.GetString1474()) And newnumber.Length = 12 Then
                    newnumber = newnumber.Insert(4, "9") '9th
                End If
                ' If this Parse throws, control jumps to the outer Catch and the original number
                ' is returned without the length adjustments below.
                If phoneUtil.IsValidNumber(phoneUtil.Parse(StringTable.GetString1473() & newnumber, StringTable.GetString55())) Then fixednumber = countrycode & number
            End If

            ' Applied after validation whatever its outcome: a 10-character value gets the
            ' GetString1475 code prefixed. A 12-character value under the GetString1474 code gets
            ' '9' inserted after its first four characters, for example "ABCDEFGHIJKL" becomes
            ' "ABCD9EFGHIJKL".
            If fixednumber.Length = 10 And countrycode = StringTable.GetString1475() Then
                fixednumber = countrycode & number
            ElseIf countrycode = StringTable.GetString1474() And fixednumber.StartsWith(StringTable.GetString1474()) And fixednumber.Length = 12 Then
                fixednumber = fixednumber.Insert(4, "9") '9th
            End If
            Return fixednumber

        Catch ex As Exception
            Return number
        End Try

    End Function

    ''' <summary>
    ''' Despite the String return type, the result is a Boolean converted implicitly: True when
    ''' libphonenumber accepts the prefixed number, False when it does not. On a parse failure the
    ''' error is written to the console and the number counts as invalid.
    ''' </summary>
    Public Function checkvalidnumber(number As String) As String
        Dim phoneUtil As PhoneNumberUtil = PhoneNumberUtil.GetInstance()
        Try
            Dim isValidNumber As Boolean = phoneUtil.IsValidNumber(phoneUtil.Parse(StringTable.GetString1473() & number, StringTable.GetString55()))
            If Not isValidNumber Then Return False
            Return True
        Catch ex As Exception
            Console.WriteLine(StringTable.GetString1476() & ex.ToString)
            Return False
        End Try
    End Function

    ' Return True if Buttons are OK, False if bad.

    Public Function validateButton() As Boolean
        Try
            ' With buttons switched off, validation always passes. Each of the three button rows
            ' is checked only when its combo is at index 0 or 1 and at least one of its title or
            ' payload differs from GetString55. Such a row must then have both fields filled,
            ' otherwise the index-specific message is shown.
            If AddButtonCheckBox.Checked Then
                If Combo1.SelectedIndex = 0 And (Title1TextBox.Text <> StringTable.GetString55() Or Payload1TextBox.Text <> StringTable.GetString55()) Then

                    If Title1TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString500()))
                        Return False
                    End If

                    If Payload1TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString501()))
                        Return False
                    End If

                End If

                If Combo1.SelectedIndex = 1 And (Title1TextBox.Text <> StringTable.GetString55() Or Payload1TextBox.Text <> StringTable.GetString55()) Then

                    If Title1TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString502()))
                        Return False
                    End If

                    If Payload1TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString503()))
                        Return False
                    End If

                End If

                If Combo2.SelectedIndex = 0 And (Title2TextBox.Text <> StringTable.GetString55() Or Payload2TextBox.Text <> StringTable.GetString55()) Then

                    If Title2TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString500()))
                        Return False
                    End If

                    If Payload2TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString501()))
                        Return False
                    End If

                End If

                If Combo2.SelectedIndex = 1 And (Title2TextBox.Text <> StringTable.GetString55() Or Payload2TextBox.Text <> StringTable.GetString55()) Then

                    If Title2TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString502()))
                        Return False
                    End If

                    If Payload2TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString503()))
                        Return False
                    End If

                End If

                If Combo3.SelectedIndex = 0 And (Title3TextBox.Text <> StringTable.GetString55() Or Payload3TextBox.Text <> StringTable.GetString55()) Then

                    If Title3TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString500()))
                        Return False
                    End If

                    If Payload3TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString501()))
                        Return False
                    End If
                End If

                If Combo3.SelectedIndex = 1 And (Title3TextBox.Text <> StringTable.GetString55() Or Payload3TextBox.Text <> StringTable.GetString55()) Then

                    If Title3TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString502()))
                        Return False
                    End If

                    If Payload3TextBox.Text = StringTable.GetString55() Then
                        MsgBox(Core.Localization.TranslateText(StringTable.GetString503()))
                        Return False
                    End If
                End If

            End If
            ' Rows with both fields equal to GetString55, or with any other combo index, are not
            ' checked and pass. Any exception makes the whole check fail without a message.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Entry point for a send or schedule. Its checks run in order: login, non-empty list,
    ''' country-code repair, button validation. It then builds contact, message, button and
    ''' attachment lists and hands them to FrmBulkSender's default instance.
    ''' </summary>
    Private Sub StartBulkSend(sender As Object, e As EventArgs)

        ' The server host is reread from ServerPath on every send, with noise tokens stripped. A
        ' missing file sets it to GetString55.
        If Not File.Exists(Core.AppState.ServerPath) Then Core.AppState.ServerHost = StringTable.GetString55() Else Core.AppState.ServerHost = Core.AppState.RemoveNoiseTokens(File.ReadAllText(Core.AppState.ServerPath))

        If Not Core.AppServices.Forms.GetWhatsAppAPI().IsWAPILoggedIn() = True Then
            MsgBox(Core.Localization.TranslateText(StringTable.GetString1477()), MsgBoxStyle.Critical, Application.ProductName)
            Exit Sub
        End If
        If ListNumbers.Items.Count = 0 Then

            MsgBox(Core.Localization.TranslateText(StringTable.GetString1478()), MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

        Try
            If Not GroupImport Then
                ' InsertCode ends True as soon as one number fails validation and False only when
                ' every number passes. Group imports skip this scan and keep the previous flag.
                For Each item In ListNumbers.Items

                    If checkvalidnumber(item.SubItems(1).Text) = False Then
                        InsertCode = True
                        Exit For
                    Else
                        InsertCode = False
                    End If

                Next
            End If
        Catch ex As Exception
        End Try

        Try
            If InsertCode = True Then
                ' Declining the prompt sends the numbers as they are. Cancelling the country-code
                ' dialog aborts the whole send.
                If MsgBox(StringTable.GetString1479(), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.Yes Then
                    InsertCode = False
                    Dim frminsertcode As New FrmInsertCountryCode
                    If frminsertcode.ShowDialog() = DialogResult.OK Then
                        Console.WriteLine(StringTable.GetString1480() & ListNumbers.Items.Count)
                        For Each item As ListViewItem In ListNumbers.Items
                            Dim formatednumber = fixnumber(item.SubItems(1).Text, frminsertcode.CountryCode)
                            item.SubItems(1).Text = formatednumber
                            ' The Tag becomes the contact's WhatsAppID below, so it is rebuilt
                            ' from the corrected number plus the CachedString848 suffix.
                            item.Tag = formatednumber & StringTable.CachedString848()
                        Next
                        InsertCode = False
                    Else
                        frminsertcode.Dispose()
                        Exit Sub
                    End If
                    frminsertcode.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
        If validateButton() = False Then
            Exit Sub
        End If

        Dim allcontacts As New List(Of DestinationModel)
        For Each listi As ListViewItem In ListNumbers.Items
            Dim FullnameWithEmoji As String = listi.Text
            Dim FirstNameWithEmoji As String
            Dim LastNameWithEmoji As String

            ' Names equal to GetString55 or CachedString1058 leave all three name fields at
            ' GetString55.
            If FullnameWithEmoji <> StringTable.GetString55() And FullnameWithEmoji <> StringTable.CachedString1058() Then

                ' When the name contains the GetString126 marker, it is split on single spaces and
                ' only the first and last words are kept. For example, "Ana Maria Lopez" gives
                ' FirstName "Ana" and LastName "Lopez", and "Maria" appears only in Fullname.
                If FullnameWithEmoji.Contains(StringTable.GetString126()) Then
                    FirstNameWithEmoji = FullnameWithEmoji.Split(" ")(0)
                    LastNameWithEmoji = FullnameWithEmoji.Split(" ")(UBound(FullnameWithEmoji.Split(" ")))
                Else
                    FirstNameWithEmoji = FullnameWithEmoji
                    LastNameWithEmoji = StringTable.GetString55()
                End If

            Else

                FullnameWithEmoji = StringTable.GetString55()
                LastNameWithEmoji = StringTable.GetString55()
                FirstNameWithEmoji = StringTable.GetString55()
            End If

            ' Sub-items 2 to 11 map to Var1 to Var10, so every contact row must carry at least
            ' twelve columns. Otherwise the index throws and the send stops.
            allcontacts.Add(New DestinationModel With {.WhatsAppID = listi.Tag,
                                                       .Number = listi.SubItems(1).Text,
                                                       .Fullname = FullnameWithEmoji,
                                                       .FirstName = FirstNameWithEmoji,
                                                       .LastName = LastNameWithEmoji,
                                                       .Var1 = listi.SubItems(2).Text,
                                                       .Var2 = listi.SubItems(3).Text,
                                                       .Var3 = listi.SubItems(4).Text,
                                                       .Var4 = listi.SubItems(5).Text,
                                                       .Var5 = listi.SubItems(6).Text,
                                                       .Var6 = listi.SubItems(7).Text,
                                                       .Var7 = listi.SubItems(8).Text,
                                                       .Var8 = listi.SubItems(9).Text,
                                                       .Var9 = listi.SubItems(10).Text,
                                                       .Var10 = listi.SubItems(11).Text})


        Next


        Dim MessageList As New List(Of String)
        'fill messagelist
        For Each tabix In TabMessages.Controls
            ' Every child control of every tab page contributes its Text in Controls order, except
            ' texts equal to GetString55. Each such control becomes one message variant.
            For Each msg In tabix.Controls 'loop throu the tabs
                If msg.Text <> StringTable.GetString55() Then
                    MessageList.Add(msg.Text)
                End If
            Next
        Next


        For Each Core.AppContext.Message In MessageList
        Next


        Dim SendingButtons As Boolean = AddButtonCheckBox.Checked

        ' Always holds three entries, one per button row, whether or not buttons are enabled. The
        ' type is the combo's SelectedIndex, and SendingButtons tells FrmBulkSender whether to use
        ' them.
        Dim ButtonList As List(Of ClsButtonModel) = New List(Of ClsButtonModel)
        ButtonList.Add(New ClsButtonModel With {.type = Combo1.SelectedIndex, .title = Title1TextBox.Text, .payload = Payload1TextBox.Text})
        ButtonList.Add(New ClsButtonModel With {.type = Combo2.SelectedIndex, .title = Title2TextBox.Text, .payload = Payload2TextBox.Text})
        ButtonList.Add(New ClsButtonModel With {.type = Combo3.SelectedIndex, .title = Title3TextBox.Text, .payload = Payload3TextBox.Text})

        'buttons config


        Dim AttachmentList As New List(Of AttachmentModel)
        For Each i As ListViewItem In ListAttachment.Items
            Dim WithButtons As Boolean
            ' Attachment row columns: Tag holds the full path, 1 the category, 2 the caption, and
            ' 3 the show-buttons marker compared against GetString497. Columns 4 to 12 hold three
            ' type/title/payload triples, so each row must reach index 12 by the time sending
            ' starts.
            If i.SubItems(3).Text = StringTable.GetString497() Then
                WithButtons = True
            Else
                WithButtons = False
            End If

            Dim AttachmentButtons As List(Of ClsButtonModel) = New List(Of ClsButtonModel)
            AttachmentButtons.Add(New ClsButtonModel With {.type = i.SubItems(4).Text, .title = i.SubItems(5).Text, .payload = i.SubItems(6).Text})
            AttachmentButtons.Add(New ClsButtonModel With {.type = i.SubItems(7).Text, .title = i.SubItems(8).Text, .payload = i.SubItems(9).Text})
            AttachmentButtons.Add(New ClsButtonModel With {.type = i.SubItems(10).Text, .title = i.SubItems(11).Text, .payload = i.SubItems(12).Text})

            AttachmentList.Add(New AttachmentModel With {.FileName = i.Tag, .Type = i.SubItems(1).Text, .Caption = i.SubItems(2).Text, .Buttons = AttachmentButtons, .ShowButtons = WithButtons})

        Next

        Dim frmsendingmode As New FrmSendingMode()
        ' The schedule dialog appears only when the triggering control's Name equals
        ' GetString1482, using late binding on sender. There, cancelling aborts the send; other
        ' senders send now.
        FrmBulkSender.RefDate = Now
        If sender.Name = StringTable.GetString1482() Then
            If frmsendingmode.ShowDialog() = DialogResult.OK Then
                FrmBulkSender.RefDate = frmsendingmode.DatetoSend 'fix date
            Else
                frmsendingmode.Dispose()
                Exit Sub
            End If
        End If
        frmsendingmode.Dispose()


        ' These lists are assigned before the delivery-mode dialog. If that dialog is cancelled,
        ' they stay on FrmBulkSender's default instance until the next send overwrites them.
        FrmBulkSender.BulkDestinations = allcontacts
        FrmBulkSender.BulkMessages = MessageList

        FrmBulkSender.BulkButton = ButtonList
        FrmBulkSender.BulkAttachments = AttachmentList


        FrmSelectDeliveryMode.ShowDialog()

        ' A Result of 0 means no mode was chosen. Any other value is passed on as the
        ' DeliveryMode.
        If FrmSelectDeliveryMode.Result = 0 Then
            Exit Sub
        End If

        FrmBulkSender.isButtons = SendingButtons
        FrmBulkSender.DeliveryMode = FrmSelectDeliveryMode.Result


        FrmBulkSender.Show()


    End Sub


    ''' <summary>
    ''' Mirrors EnableControls control for control. A button added to one must be added to the
    ''' other, or it stays in the wrong state.
    ''' </summary>
    Private Sub DisableControls()
        btnSaveCampaign.Enabled = False
        btnCampaigns.Enabled = False
        btnImport.Enabled = False
        cmClearList.Enabled = False
        cmDeleteNumber.Enabled = False
        MessageTextBox.Enabled = False
        cmExportContacts.Enabled = False
        BtnImgBrowse.Enabled = False
    End Sub

    Private Sub EnableControls()
        cmExportContacts.Enabled = True
        btnSaveCampaign.Enabled = True
        btnCampaigns.Enabled = True
        btnImport.Enabled = True
        cmClearList.Enabled = True
        cmDeleteNumber.Enabled = True
        MessageTextBox.Enabled = True
        BtnImgBrowse.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves MessageTextBox, not TxtLog, and only when its trimmed text differs from GetString55.
    ''' StreamWriter overwrites an existing file and writes UTF-8.
    ''' </summary>
    Private Sub SaveMessageToFile(sender As Object, e As EventArgs)
        If MessageTextBox.Text.Trim() <> StringTable.GetString55() Then
            SaveFileDialog1.Filter = StringTable.GetString618()
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                Using s As New StreamWriter(SaveFileDialog1.FileName)
                    s.Write(MessageTextBox.Text)
                End Using
            End If
        End If
    End Sub

    Private Sub ConfirmExit(sender As Object, e As EventArgs)
        ' End stops the process at once without running further Visual Basic code, so
        ' OnFormClosing does not ask a second time.
        If MsgBox(Core.Localization.TranslateText(StringTable.GetString1483()), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Core.ThemeColors.VersionLabel) = MsgBoxResult.Yes Then End

    End Sub


    Private Sub OnFormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Console.WriteLine(StringTable.GetString1484())
        ' Closing is cancelled first, so the window stays open unless the user confirms. On
        ' confirmation, End terminates the application directly.
        e.Cancel = True
        If MsgBox(Core.Localization.TranslateText(StringTable.GetString1483()), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Core.ThemeColors.VersionLabel) = MsgBoxResult.Yes Then

            Try

                End
                Application.Exit()
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub ClearStatusText(sender As Object, e As EventArgs)
        TxtLog.Text = StringTable.GetString55()
    End Sub

    ''' <summary>
    ''' Adds each chosen file as an attachment row: the full path in Tag, the last path part as
    ''' display text, the category in column 1 and GetString55 as the caption in column 2.
    ''' </summary>
    Private Sub OpenFilesForImport()
        Dim FilesDialog As New OpenFileDialog
        FilesDialog.Multiselect = True
        FilesDialog.Filter = StringTable.GetString1487()
        If FilesDialog.ShowDialog() = DialogResult.OK Then
            For Each o In FilesDialog.FileNames
                Dim listmultimediarow As New ListViewItem
                listmultimediarow.Tag = o
                listmultimediarow.Text = GetLastDelimitedPart(o)
                listmultimediarow.SubItems.Add(GetFileCategory(o))
                listmultimediarow.SubItems.Add(StringTable.GetString55())

                ' The icon index follows the category: 1 for GetString1488, 2 for GetString1489
                ' and 0 for everything else.
                Select Case GetFileCategory(o)
                    Case StringTable.GetString1488()
                        listmultimediarow.ImageIndex = 1
                    Case StringTable.GetString1489()
                        listmultimediarow.ImageIndex = 2
                    Case Else
                        listmultimediarow.ImageIndex = 0
                End Select

                ListAttachment.Items.Add(listmultimediarow)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the part after the last GetString662 separator, so matching ignores case. Five
    ''' values map to GetString1488, two map to GetString1489, and anything else returns
    ''' GetString1497.
    ''' </summary>
    Private Function GetFileCategory(path As String) As String

        Select Case UCase(GetLastSegment(path))
            Case StringTable.GetString1490()
                Return StringTable.GetString1488()
            Case StringTable.GetString1491()
                Return StringTable.GetString1488()
            Case StringTable.GetString1492()
                Return StringTable.GetString1488()
            Case StringTable.GetString1493()
                Return StringTable.GetString1488()
            Case StringTable.GetString1494()
                Return StringTable.GetString1488()
            Case StringTable.GetString1495()
                Return StringTable.GetString1489()
            Case StringTable.GetString1496()
                Return StringTable.GetString1489()
        End Select

        Return StringTable.GetString1497()
    End Function


    ''' <summary>
    ''' Split with a limit of -1 returns every part, so this is the text after the last separator.
    ''' When there is no separator, the whole input comes back.
    ''' </summary>
    Private Function GetLastDelimitedPart(path As String) As String
        Dim parts() = Split(path, StringTable.GetString509(), -1, CompareMethod.Binary)
        Return parts(UBound(parts))
    End Function

    ''' <summary>
    ''' Same last-part extraction as GetLastDelimitedPart. Any exception yields GetString55, so
    ''' GetFileCategory then falls through to its default category.
    ''' </summary>
    Private Function GetLastSegment(FL As String) As String
        Try
            Dim parts() = Split(FL, StringTable.GetString662(), -1, CompareMethod.Binary)
            Return parts(UBound(parts))
        Catch ex As Exception
            Return StringTable.GetString55()
        End Try
    End Function




End Class
