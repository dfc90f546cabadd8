Imports System.IO
Imports System.Runtime.InteropServices
Imports CsvHelper
Imports CsvHelper.Configuration
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json.Linq
Imports Core
Imports App.Resources

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub SaveDocument(sender As Object, e As EventArgs)
        ' Saving is skipped when the log equals the GetString55 value, the same value
        ' ConfirmClearDocument writes back, so a cleared log never opens the dialog.
        If TxtLog.Text <> StringTable.GetString55() Then
            Dim sfd As New SaveFileDialog With {
                .Filter = StringTable.TextFileFilter()
            }
            If sfd.ShowDialog() = DialogResult.OK Then
                Try
                    ' Any failure while creating or writing the file falls to the Catch and is
                    ' shown to the user; nothing is retried.
                    Using sw = New StreamWriter(sfd.FileName)
                        sw.Write(TxtLog.Text)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
                End Try
            End If
        End If
    End Sub

    Private Sub ConfirmClearDocument(sender As Object, e As EventArgs)
        ' The log is reset only when the user answers Yes; any other answer leaves the text
        ' untouched.
        If MsgBox(Localization.TranslateText(StringTable.GetString1498()), MsgBoxStyle.Question + MsgBoxStyle.YesNo, ThemeColors.VersionLabel) = vbYes Then

            TxtLog.Text = StringTable.GetString55()

        End If
    End Sub

    Private Sub DoNothing(sender As Object, e As EventArgs)
    End Sub

    Private Sub InsertOpenTag(sender As Object, e As EventArgs)
        ' Every control on the selected tab is cast to TextBox; On Error Resume Next skips any
        ' control or insert that fails and carries on with the next.
        On Error Resume Next
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            Dim selindex = tb.SelectionStart
            Dim sellength = tb.SelectionLength
            ' The tag goes in before the selection first, which shifts the selected text one place
            ' to the right for a one-character tag.
            tb.Text = tb.Text.Insert(selindex, StringTable.OpenTag())
            ' The closing copy goes after the shifted selection: start 4 and length 3 put the
            ' first tag at 4, the text at 5 to 7, and this one at 4+3+1 = 8. The fixed +1 holds
            ' only for a one-character tag.
            tb.Text = tb.Text.Insert(selindex + sellength + 1, StringTable.OpenTag())
        Next
    End Sub

    Private Sub InsertCloseTag(sender As Object, e As EventArgs)
        On Error Resume Next
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            Dim selindex = tb.SelectionStart
            Dim sellength = tb.SelectionLength
            ' Same wrapping as InsertOpenTag, using CloseTag around the selection with the same
            ' one-character offset.
            tb.Text = tb.Text.Insert(selindex, StringTable.CloseTag())
            tb.Text = tb.Text.Insert(selindex + sellength + 1, StringTable.CloseTag())
        Next
    End Sub

    Private Sub InsertSeparatorTag(sender As Object, e As EventArgs)
        On Error Resume Next
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            Dim selindex = tb.SelectionStart
            Dim sellength = tb.SelectionLength
            ' Same wrapping again with SeparatorTag; with no selection, length 0, the two tags end
            ' up next to each other at the caret.
            tb.Text = tb.Text.Insert(selindex, StringTable.SeparatorTag())
            tb.Text = tb.Text.Insert(selindex + sellength + 1, StringTable.SeparatorTag())
        Next
    End Sub

    Sub FromFiles()
        Try

            Dim f = New FrmImportFromFiles
            f.ShowDialog()
            ' Rows are added only when the import dialog reports OK; Statistics and Dispose still
            ' run afterwards on cancel.
            If f.dlgResult = DialogResult.OK Then

                Console.WriteLine(StringTable.CachedString998())
                Console.WriteLine(StringTable.CachedString999() & f.Contacts.Count)
                ' The list is hidden while rows are added one by one and shown again after the
                ' loop.
                ListNumbers.Visible = False
                For Each w In f.Contacts
                    Dim lvitem As New ListViewItem()
                    ' Row layout shared with ManualImports: Tag holds the contact ID, Text the
                    ' name, subitem 1 the number and subitems 2 to 11 the ten variables Var1 to
                    ' Var10. Code that reads rows relies on these positions.
                    lvitem.Tag = w.WhatsAppID
                    lvitem.Text = w.WhatsAppName
                    lvitem.SubItems.Add(w.WhatsAppNumber)
                    lvitem.SubItems.Add(w.Var1)
                    lvitem.SubItems.Add(w.Var2)
                    lvitem.SubItems.Add(w.Var3)
                    lvitem.SubItems.Add(w.Var4)
                    lvitem.SubItems.Add(w.Var5)
                    lvitem.SubItems.Add(w.Var6)
                    lvitem.SubItems.Add(w.Var7)
                    lvitem.SubItems.Add(w.Var8)
                    lvitem.SubItems.Add(w.Var9)
                    lvitem.SubItems.Add(w.Var10)
                    ListNumbers.Items.Add(lvitem)
                Next
                ListNumbers.Visible = True
            End If
            Statistics()
            f.Dispose()
        Catch ex As Exception
            ' Import errors are only written to the console, so the user sees no message and rows
            ' added before the failure stay in the list.
            Console.WriteLine(StringTable.CachedString1000() + ex.ToString())

        End Try
    End Sub

    Sub ManualImports()
        Dim mi As New ManualImport
        ' Manually entered contacts have no variables, so each row gets ten GetString55 values in
        ' subitems 2 to 11. That keeps its shape and column indexes the same as a file-imported
        ' row.
        If mi.Showdialog() = DialogResult.OK Then
            ListNumbers.Visible = False
            For Each w In mi.Contacts
                Dim lvitem As New ListViewItem()
                lvitem.Tag = w.WhatsAppID
                lvitem.Text = w.WhatsAppName
                lvitem.SubItems.Add(w.WhatsAppNumber)
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                lvitem.SubItems.Add(StringTable.GetString55())
                ListNumbers.Items.Add(lvitem)
            Next
            ListNumbers.Visible = True
        End If
        ' Counts are refreshed on both paths, whether the dialog returned OK or not.
        Statistics()
    End Sub

    Private Sub HandleFormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Console.WriteLine(StringTable.GetString1499())
        ' Errors raised by Application.Exit are ignored. Exit is called so that the other forms
        ' opened from here, such as the FrmBrowser instance created at load, are closed together
        ' with this window.
        On Error Resume Next
        Application.Exit()

    End Sub

    Private Sub DisableTimer1(sender As Object, e As EventArgs)
        Timer1.Enabled = False
    End Sub

    Private Sub ConfigureComboBoxes(sender As Object, e As EventArgs) Handles Me.Activated
        Console.WriteLine(StringTable.GetString1500())
        ' Runs each time the window becomes active, so a language change made in another form is
        ' applied to the controls and the three combos when the user comes back.
        Localization.ApplyLanguageToControls()
        Localization.RefreshLanguageCombos(Combo1, Combo2, Combo3)
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Environment details are logged only when a debugger is attached.
        If Debugger.IsAttached Then
            Console.WriteLine(StringTable.GetString1501() & Core.AppContext.BuildTag)
            Console.WriteLine(StringTable.GetString1502() & My.Computer.Info.OSFullName)
            Console.WriteLine(StringTable.GetString1503() & My.Computer.Info.OSPlatform)
            Console.WriteLine(StringTable.GetString1504() & My.Computer.Info.OSVersion)
            Console.WriteLine(StringTable.GetString1505() & My.Computer.Info.TotalPhysicalMemory)
        End If

        HeadarPanel.Text = My.Application.Info.AssemblyName & StringTable.GetString1506() & My.Application.Info.Version.ToString()

        ' Accounts and the first-run record are prepared before the rest of the setup reads state.
        AccountRegistry.LoadAccounts()
        ThemeColors.RecordFirstRun()

        Me.Text = Me.ProductName

        ' Command() returns the process command-line arguments as one string, which is stored as
        ' the product key.
        AppState.ProductKey = Command()
        DropShadow.ApplyShadows(Me)
        AppState.InitializeSettingCode()

        Dim runCount As Integer
        Try
            ' Reseller setup runs only when reseller data was loaded. Without it the user gets an
            ' error box and the rest of the load continues with default menus.
            If Core.AppContext.ResellerData IsNot Nothing Then
                Dim sConfig As String
                Dim sResellerID As String
                Dim sResellerMessage As String
                Dim bEnableReseller As Boolean
                Dim bDarkMode As Boolean
                ' GetSetting reads the dark-mode flag from the per-user VB settings store; the
                ' value is passed through CBool, and the theme flag is set before ApplyTheme so
                ' the theme matches.
                If CBool(GetSetting(ThemeColors.VersionLabel, StringTable.CachedString832(), StringTable.GetString1507(), StringTable.DefaultDarkMode())) Then
                    DarkModeToggle.Checked = True
                    bDarkMode = True
                    ThemeColors.SetCustomThemeFlag(bDarkMode)
                End If
                ThemeColors.ApplyTheme(Me)

                ' DirectCast requires each reseller value to be a String; a value of another type
                ' throws, and the whole reseller block ends in the Catch below.
                sConfig = DirectCast(Core.AppContext.ResellerData(StringTable.GetString1508()), String)
                sResellerID = DirectCast(Core.AppContext.ResellerData(StringTable.GetString12()), String)
                Dim sResellerDomain As String = DirectCast(Core.AppContext.ResellerData(StringTable.GetString1509()), String)
                sResellerMessage = DirectCast(Core.AppContext.ResellerData(StringTable.GetString1510()), String)

                ' Each support menu entry is shown only when its reseller value differs from
                ' GetString55, and the entry with text also takes that value as its caption.
                If sConfig <> StringTable.GetString55() Then
                    MenuItem32.Visible = True
                    MenuItem32.Text = sConfig
                Else
                    MenuItem32.Visible = False
                End If

                If sResellerID <> StringTable.GetString55() Then
                    EmailMenuItem.Visible = True
                    EmailMenuItem.Text = sResellerID
                Else
                    EmailMenuItem.Visible = False
                End If

                If sResellerDomain <> StringTable.GetString55() Then
                    VisitStoreMenuItem.Visible = True
                Else
                    VisitStoreMenuItem.Visible = False
                End If

                ' The support parent menu is hidden only when both config and ID are unset;
                ' nothing here makes it visible again.
                If sConfig = StringTable.GetString55() And sResellerID = StringTable.GetString55() Then
                    CustomerSupportMenuItem.Visible = False
                End If


                ' Repeats the check on the store domain above with the same result.
                If sResellerDomain <> StringTable.GetString55() Then
                    VisitStoreMenuItem.Visible = True
                Else
                    VisitStoreMenuItem.Visible = False
                End If

                If sResellerMessage <> StringTable.GetString55() Then
                    DemoVideoMenuItem.Visible = True
                Else
                    DemoVideoMenuItem.Visible = False
                End If

                Console.WriteLine(StringTable.GetString1511())

                ' The downloaded config text becomes the user name, and a result equal to
                ' GetString55 produces a critical warning without stopping the load.
                AppState.UserName = AppState.DownloadConfigText()

                If AppState.UserName = StringTable.GetString55() Then
                    MsgBox(Localization.TranslateText(StringTable.GetString1512()), MsgBoxStyle.Critical, ThemeColors.VersionLabel)
                End If

                ' The reseller flag must be stored as a Boolean. If the key is missing or holds
                ' another type, the exception lands in the Catch, which logs only the message, and
                ' the Poster is not shown.
                bEnableReseller = DirectCast(Core.AppContext.ResellerData(StringTable.ResellerEnabledKey()), Boolean)

                ' The Poster dialog is shown modally, and the load waits, only when both theme
                ' colours and the reseller flag are on.
                If ThemeSettings.UseThemeColors And bEnableReseller Then
                    Dim PosterForm As Poster = New Poster
                    PosterForm.ShowDialog()
                End If


            Else
                MsgBox(Localization.TranslateText(StringTable.GetString1513()), MsgBoxStyle.Critical, ThemeColors.VersionLabel)
            End If
        Catch ex As Exception
            Console.WriteLine(StringTable.GetString1514() + ex.Message)
        End Try
        Localization.ApplyLanguageToControls()
        ' Show followed at once by Hide creates the browser form and runs its load while leaving
        ' it hidden, so later calls find it ready.
        My.Forms.FrmBrowser.Show()
        My.Forms.FrmBrowser.Hide()
        ' Run counter: the stored text goes through Val, so an unreadable value counts as 0, then
        ' 1 is added and the result written back; a stored "4" becomes 5.
        runCount = CInt(Val(GetSetting(StringTable.GetString1515(), StringTable.GetString1516(), StringTable.GetString1517(), StringTable.DefaultSettingValue())) + 1)
        SaveSetting(StringTable.GetString1515(), StringTable.GetString1516(), StringTable.GetString1517(), runCount)
        CloseButton.Font = New Font(StringTable.GetString1518(), 9.5F)
        MinimizeButton.Font = New Font(StringTable.GetString1518(), 9.5F)
        MaximizeButton.Font = New Font(StringTable.GetString1518(), 9.5F)
        ' The auto-reply toggle is checked only when the stored value equals EnabledValue exactly;
        ' any other or missing value leaves it off.
        If GetSetting(Application.ProductName, StringTable.GetString1519(), StringTable.StartText(), StringTable.DefaultSettingValue()) = StringTable.EnabledValue() Then
            AutoReplyToggle.Checked = True

        Else
            AutoReplyToggle.Checked = False

        End If

        ' initButtons resets the three combos and the title and payload boxes to their defaults
        ' before the licence display and list loading.
        initButtons()
        Me.Icon = resellerMainicon
        My.Forms.FrmBrowser.Icon = resellerMainicon
        My.Forms.FrmGroupContacts.Icon = resellerMainicon
        My.Forms.FrmNumberFilter.Icon = resellerMainicon
        My.Forms.FrmScheduler.Icon = resellerMainicon
        My.Forms.FrmReports.Icon = resellerMainicon
        My.Forms.FrmSettings.Icon = resellerMainicon

        If Core.AppContext.IsDefault Then

            ' At 36500 days or more a fixed label is shown instead of a date.
            If Core.AppContext.LicenseDays >= 36500 Then

                DateRemainingLabel.Text = StringTable.GetString1520()



            Else

                ' Only the first ten characters of Expiry are parsed with the exact format. If
                ' TryParseExact fails, result keeps Date's default value and that value is what
                ' gets formatted into the label.
                If Core.AppContext.Expiry.Length > 0 Then
                    Dim stringexpiry = Core.AppContext.Expiry.Substring(0, 10)
                    Dim dateString As String = stringexpiry
                    Dim format() = {StringTable.GetString1521()}
                    Dim result As Date
                    Date.TryParseExact(dateString, format, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, result)
                    Dim dateoutput = result.ToString(StringTable.GetString1522())
                    DateRemainingLabel.Text = dateoutput
                Else
                    DateRemainingLabel.Text = StringTable.GetString55()
                End If
            End If

        End If
        ' Counts, rules, campaigns and templates load last, after the lists, settings and licence
        ' label are in place; the update check runs after them.
        Statistics()
        LoadAutoReplyRules()
        LoadCampaignList()
        LoadTemplateList()
        CheckUpdate()

    End Sub

    ''' <summary>
    ''' Declared as a Function but returns nothing; it is called for its side effects. FrmSetCaption
    ''' has its own initButtons, which EditAttachmentCaption calls.
    ''' </summary>
    Function initButtons()
        ' The combos are cleared first so that repeated calls, for example after a language
        ' change, do not pile up duplicate entries.
        Combo1.Items.Clear()
        Combo2.Items.Clear()
        Combo3.Items.Clear()

        Combo1.Items.AddRange(New Object() {Localization.TranslateText(StringTable.FirstSelection()),
                                            Localization.TranslateText(StringTable.SecondSelection()),
                                            Localization.TranslateText(StringTable.ThirdSelection())
                                            })
        Combo2.Items.AddRange(New Object() {Localization.TranslateText(StringTable.FirstSelection()),
                                              Localization.TranslateText(StringTable.SecondSelection()),
                                            Localization.TranslateText(StringTable.ThirdSelection())
                                            })
        Combo3.Items.AddRange(New Object() {Localization.TranslateText(StringTable.FirstSelection()),
                                                Localization.TranslateText(StringTable.SecondSelection()),
                                            Localization.TranslateText(StringTable.ThirdSelection())
                                            })

        ' These text values are overwritten a few lines down. What stays is the prompt text, which
        ' shows the translated labels as hints while the boxes are empty.
        Title1TextBox.Text = Localization.SelectedLanguage
        Title2TextBox.Text = Localization.SelectedLanguage
        Title3TextBox.Text = Localization.SelectedLanguage

        Payload1TextBox.Text = Localization.LabelSecondary
        Payload2TextBox.Text = Localization.LabelQuaternary
        Payload3TextBox.Text = Localization.LabelSecondary

        Title1TextBox.PromptText = Localization.SelectedLanguage
        Title2TextBox.PromptText = Localization.SelectedLanguage
        Title3TextBox.PromptText = Localization.SelectedLanguage

        Payload1TextBox.PromptText = Localization.LabelSecondary
        Payload2TextBox.PromptText = Localization.LabelQuaternary
        Payload3TextBox.PromptText = Localization.LabelSecondary

        Title1TextBox.Text = StringTable.GetString55()
        Title2TextBox.Text = StringTable.GetString55()
        Title3TextBox.Text = StringTable.GetString55()

        Payload1TextBox.Text = StringTable.GetString55()
        Payload2TextBox.Text = StringTable.GetString55()
        Payload3TextBox.Text = StringTable.GetString55()

        ' Clearing the items reset the selection to -1, so each call gives the defaults 0, 1 and
        ' 2, one distinct option per combo. The same three indexes are the fallback in
        ' EditAttachmentCaption.
        If Combo1.SelectedIndex = -1 Then Combo1.SelectedIndex = 0
        If Combo2.SelectedIndex = -1 Then Combo2.SelectedIndex = 1
        If Combo3.SelectedIndex = -1 Then Combo3.SelectedIndex = 2


    End Function

    Function fetchLicense()
        ' The licence is checked again before the label is rebuilt, so the label reflects the
        ' latest check rather than the values read at load.
        Core.AppContext.CheckLicense()

        If Core.AppContext.IsDefault Then

            If Core.AppContext.LicenseDays >= 36500 Then

                ' Unlike the load path, the fixed long-licence label here goes through
                ' TranslateText.
                DateRemainingLabel.Text = Localization.TranslateText(StringTable.GetString1523())

            Else


                ' Same ten-character exact parse as at load, so a failed parse again shows Date's
                ' default value in the label.
                If Core.AppContext.Expiry.Length > 0 Then
                    Dim stringexpiry = Core.AppContext.Expiry.Substring(0, 10)
                    Dim dateString As String = stringexpiry
                    Dim format() = {StringTable.GetString1521()}
                    Dim result As Date
                    Date.TryParseExact(dateString, format, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, result)
                    Dim dateoutput = result.ToString(StringTable.GetString1522())
                    DateRemainingLabel.Text = dateoutput
                Else
                    DateRemainingLabel.Text = StringTable.GetString55()
                End If
            End If

        End If
    End Function

    ' Used for moving the form
    Private Sub HandleMouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            ' The offset is the cursor position inside the pressed control, negated. For a press
            ' at (40, 10) with the cursor at screen point (500, 300), the next move places the
            ' window at (460, 290), keeping the grabbed point under the cursor.
            _dragOffset = New System.Windows.Point(-e.X, -e.Y)
            _isDragging = True
        End If
    End Sub

    ' Used for moving the form
    Private Sub HandleMouseMove(sender As Object, e As MouseEventArgs)
        If _isDragging Then
            ' MousePosition is in screen coordinates, so adding the negated offset gives the
            ' window's new top-left corner directly.
            Dim newLocation = MousePosition
            newLocation.Offset(CInt(_dragOffset.X), CInt(_dragOffset.Y))
            Location = newLocation

        End If
    End Sub

    ' Used for moving the form
    Private Sub HandleMouseUp(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            ' Only the left button ends the drag, matching the button that starts it in
            ' HandleMouseDown.
            _isDragging = False
        End If
    End Sub

    Private Sub ClearCurrentText(sender As Object, e As EventArgs)
        ' Clears only the MessageTextBox; text boxes on tabs added through AddTab are left as they
        ' are.
        MessageTextBox.Text = StringTable.GetString55()
    End Sub

    Private Sub ClearListAndRefresh(sender As Object, e As EventArgs)
        ListNumbers.Items.Clear()
        ' Counts are recomputed after the contact list is emptied.
        Statistics()
    End Sub

    Private Sub UpdateScrollBars(sender As Object, e As EventArgs)
        ' UBound is one less than the number of pieces, so the vertical bar appears once the log
        ' has 30 or more GetString130 separators: 30 separators give 31 pieces and UBound 30.
        If UBound(Split(TxtLog.Text, StringTable.GetString130())) > 29 Then
            TxtLog.ScrollBars = ScrollBars.Vertical
        Else
            TxtLog.ScrollBars = ScrollBars.None
        End If
    End Sub

    Private Function AddTab() As Object
        ' The caption number is the page count plus one, worked out before adding, so with two
        ' tabs the new tab is numbered 3.
        TabMessages.TabPages.Add(Localization.TranslateText(StringTable.MessageTabText()) & StringTable.GetString126() & CStr(TabMessages.TabPages.Count + 1))
        Dim tb As New TextBox()
        ' Read after the page was added, so the box name carries the same number as its tab
        ' caption, 3 in that example.
        tb.Name = StringTable.GetString1524() & CStr(TabMessages.TabPages.Count)
        tb.BackColor = Color.White
        tb.Multiline = True
        tb.ScrollBars = ScrollBars.Vertical
        tb.BorderStyle = BorderStyle.None
        tb.Dock = DockStyle.Fill
        tb.Margin = New Padding(3, 4, 3, 4)
        ' The font is copied from MessageTextBox so that every message tab looks the same.
        tb.Font = MessageTextBox.Font
        TabMessages.TabPages(TabMessages.TabPages.Count - 1).Controls.Add(tb)
        TabMessages.TabPages(TabMessages.TabPages.Count - 1).Padding = New Padding(3, 3, 3, 3)
        ' The new tab is selected so that tag, spintax and placeholder inserts, which all act on
        ' SelectedTab, go to it straight away.
        TabMessages.SelectedTab = TabMessages.TabPages(TabMessages.TabPages.Count - 1)
    End Function

    Private Sub HandleAddTab(sender As Object, e As EventArgs)
        AddTab()
    End Sub

    Private Sub RemoveTab(sender As Object, e As EventArgs)
        ' At least one tab always remains, so the insert handlers that walk SelectedTab.Controls
        ' always have a page to work on.
        If TabMessages.TabPages.Count > 1 Then
            TabMessages.TabPages.Remove(TabMessages.SelectedTab)
        End If
    End Sub

    Private Sub ShowGroupContactsAndRefresh(sender As Object, e As EventArgs)
        My.Forms.FrmGroupContacts.Show()
        Statistics()
    End Sub

    Private Sub ShowScheduler(sender As Object, e As EventArgs)
        My.Forms.FrmScheduler.Show()
    End Sub

    Private Sub DisableTimerLcs(sender As Object, e As EventArgs)
        TimerLcs.Enabled = False
    End Sub

    Private Sub EditAttachmentCaption(sender As Object, e As EventArgs)
        Dim frm As New FrmSetCaption()
        ' Opens the editor only for a selected attachment row whose subitem 1 is one of the three
        ' media types; other rows are ignored without a message.
        If ListAttachment.Items.Count > 0 AndAlso ListAttachment.SelectedItems.Count > 0 AndAlso ListAttachment.SelectedItems(0).Text <> StringTable.GetString55() AndAlso (ListAttachment.SelectedItems(0).SubItems(1).Text = StringTable.MediaType1() Or ListAttachment.SelectedItems(0).SubItems(1).Text = StringTable.MediaType2() Or ListAttachment.SelectedItems(0).SubItems(1).Text = StringTable.MediaType3()) Then
            Try
                ' The dialog's combos are filled before any SelectedIndex is set from the row,
                ' since an index needs items to exist.
                frm.initButtons()
                ' Row layout: subitem 2 caption, 3 button flag, then three groups of type index,
                ' title and payload at 4 to 6, 7 to 9 and 10 to 12.
                frm.TxtCaption.Text = ListAttachment.SelectedItems(0).SubItems(2).Text
                frm.AddButtonsCheck.Checked = (ListAttachment.SelectedItems(0).SubItems(3).Text = StringTable.TrueValue())
                frm.TypeCombo1.SelectedIndex = Convert.ToInt32(ListAttachment.SelectedItems(0).SubItems(4).Text)
                frm.TitleBox1.Text = ListAttachment.SelectedItems(0).SubItems(5).Text
                frm.Payload1Box.Text = ListAttachment.SelectedItems(0).SubItems(6).Text
                frm.TypeCombo2.SelectedIndex = Convert.ToInt32(ListAttachment.SelectedItems(0).SubItems(7).Text)
                frm.TitleBox2.Text = ListAttachment.SelectedItems(0).SubItems(8).Text
                frm.Payload2Box.Text = ListAttachment.SelectedItems(0).SubItems(9).Text
                frm.TypeCombo3.SelectedIndex = Convert.ToInt32(ListAttachment.SelectedItems(0).SubItems(10).Text)
                frm.TitleBox3.Text = ListAttachment.SelectedItems(0).SubItems(11).Text
                frm.Payload3Box.Text = ListAttachment.SelectedItems(0).SubItems(12).Text
            Catch ex As Exception
                Console.WriteLine(StringTable.CachedString830() & ex.ToString())
                frm.TxtCaption.Text = StringTable.GetString55()
                frm.AddButtonsCheck.Checked = False
                frm.TypeCombo1.SelectedIndex = 0
                frm.TitleBox1.Text = StringTable.GetString55()
                frm.Payload1Box.Text = StringTable.GetString55()
                frm.TypeCombo2.SelectedIndex = 1
                frm.TitleBox2.Text = StringTable.GetString55()
                frm.Payload2Box.Text = StringTable.GetString55()
                frm.TypeCombo3.SelectedIndex = 2
                frm.TitleBox3.Text = StringTable.GetString55()
                frm.Payload3Box.Text = StringTable.GetString55()
            End Try
            frm.ShowDialog()
            ' Changes are written back only on OK; each type index is stored as text so that
            ' Convert.ToInt32 can read it next time.
            If frm.dlgResult = DialogResult.OK Then
                ListAttachment.SelectedItems(0).SubItems(2).Text = frm.Caption
                ListAttachment.SelectedItems(0).SubItems(3).Text = If(frm.ShowButtons, StringTable.TrueValue(), StringTable.FalseValue())
                ListAttachment.SelectedItems(0).SubItems(4).Text = frm.TypeCombo1.SelectedIndex.ToString()
                ListAttachment.SelectedItems(0).SubItems(5).Text = frm.TitleBox1.Text
                ListAttachment.SelectedItems(0).SubItems(6).Text = frm.Payload1Box.Text
                ListAttachment.SelectedItems(0).SubItems(7).Text = frm.TypeCombo2.SelectedIndex.ToString()
                ListAttachment.SelectedItems(0).SubItems(8).Text = frm.TitleBox2.Text
                ListAttachment.SelectedItems(0).SubItems(9).Text = frm.Payload2Box.Text
                ListAttachment.SelectedItems(0).SubItems(10).Text = frm.TypeCombo3.SelectedIndex.ToString()
                ListAttachment.SelectedItems(0).SubItems(11).Text = frm.TitleBox3.Text
                ListAttachment.SelectedItems(0).SubItems(12).Text = frm.Payload3Box.Text
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub RemoveSelectedAttachment(sender As Object, e As EventArgs)
        If ListAttachment.Items.Count > 0 AndAlso ListAttachment.SelectedItems.Count > 0 AndAlso ListAttachment.SelectedItems(0).Text <> StringTable.GetString55() Then
            ' Only the first selected row is removed, even when several are selected.
            ListAttachment.Items.Remove(ListAttachment.SelectedItems(0))
        End If
    End Sub

    Private Sub InvokeProcessOnSelected(sender As Object, e As EventArgs)
        If ListAttachment.Items.Count > 0 AndAlso ListAttachment.SelectedItems.Count > 0 AndAlso ListAttachment.SelectedItems(0).Text <> StringTable.GetString55() Then
            Try
                ' The row Tag is passed to Process.Start, which opens it through the shell; any
                ' failure, such as a path that no longer exists, is shown in a message box.
                Process.Start(ListAttachment.SelectedItems(0).Tag)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
            End Try
        End If
    End Sub

    Private Sub ShowAndClearError(sender As Object, e As EventArgs)
        ' AppState.VersionLabel acts as a pending message slot; a value other than GetString55
        ' means there is something to show.
        If AppState.VersionLabel <> StringTable.GetString55() Then
            Dim msg As String = AppState.VersionLabel
            ' The slot is cleared before the blocking MsgBox, so a repeat call while the box is
            ' open finds nothing and does not open a second box.
            AppState.VersionLabel = StringTable.GetString55()
            MsgBox(msg, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
        End If
    End Sub

    Private Sub HandleNoOpClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub ShowVariablesMenu(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ContextMenuStrip1.Show()
    End Sub

    Private Sub ShowInsertMenu(sender As Object, e As MouseEventArgs)
        ' e.Location is relative to the control that raised the mouse event, and the menu is
        ' placed at that point relative to BtnInsert.
        ContextMenuInsert.Show(BtnInsert, e.Location)
    End Sub

    Private Sub InsertSpintaxFromDialog(sender As Object, e As EventArgs)
        ' FrmSpintax is the default instance, so its spintax field is read after the dialog closes
        ' and nothing is inserted unless the user confirmed with OK.
        If My.Forms.FrmSpintax.ShowDialog() = DialogResult.OK Then
            For Each tb As TextBox In TabMessages.SelectedTab.Controls
                ' The text goes in at the caret and nothing selected is replaced; assigning Text
                ' rebuilds the whole box content.
                tb.Text = tb.Text.Insert(tb.SelectionStart, My.Forms.FrmSpintax.spintax)
            Next
        End If
    End Sub

    Private Sub HandleNoOpLinkClick(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub InsertFirstPlaceholder(sender As Object, e As EventArgs)
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            ' Inserts the first placeholder at the caret of each text box on the selected tab.
            tb.Text = tb.Text.Insert(tb.SelectionStart, StringTable.CachedString878())
        Next
    End Sub

    Private Sub InsertSecondPlaceholder(sender As Object, e As EventArgs)
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            ' Same as above with the second placeholder. Neither placeholder insert has On Error
            ' Resume Next, so a control on the tab that is not a TextBox raises an error here.
            tb.Text = tb.Text.Insert(tb.SelectionStart, StringTable.CachedString879())
        Next
    End Sub

End Class
