Imports System.Reflection
Imports LordaNia.My

''' <summary>
''' Campaigns and templates: saving them under a name, the campaigns window, using a saved template
''' in the message and in a caption, and the rules behind them.
''' </summary>
Public Class CampaignTests
    ''' <summary>A main-list row as the imports make it: name, number, ten variables, the id in Tag.</summary>
    Private Shared Function Contact(name As String, number As String) As ListViewItem
        Dim row As New ListViewItem(name) With {.Tag = number & "@c.us"}
        row.SubItems.Add(number)
        For i = 1 To 10
            row.SubItems.Add(name & " var" & i)
        Next
        Return row
    End Function

    Private Shared Function RowTexts(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) CStr(r.Tag) & "|" & String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))).ToArray()
    End Function

    ''' <summary>
    ''' Answers a name dialog: types the name, then clicks OK once the poll has returned, so that a
    ''' message box OK opens is answered as well. Afterwards the dialog is closed if it stayed open.
    ''' </summary>
    Private Shared Sub AnswerName(name As String, Optional stayedOpen As Action(Of Boolean) = Nothing)
        Ui.Answer(Sub(f)
                      Ui.Descendants(f).First(Function(c) TypeOf c Is ComboBox OrElse TypeOf c Is TextBox).Text = name
                      f.BeginInvoke(Sub()
                                        Ui.Descendants(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                        stayedOpen?.Invoke(f.Visible)
                                        If f.Visible Then f.Close()
                                    End Sub)
                  End Sub)
    End Sub

    ''' <summary>Answers the next message box with OK and keeps its text (Mono's message box form).</summary>
    Private Shared Sub AnswerAndRead(read As Action(Of String))
        Ui.Answer(Sub(f)
                      read(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)))
                      f.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

    ''' <summary>Clicks a cell of the campaigns grid: its column picks open, delete or rename.</summary>
    Private Shared Sub ClickCampaign(frm As FrmCampaign, row As Integer, column As Integer)
        frm.gvCampaign.CurrentCell = frm.gvCampaign.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.gvCampaign, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>Adds campaigns to the saved ones as datasave leaves them.</summary>
    Private Shared Sub AddCampaigns(main As FrmMain, ParamArray campaigns As ListViewItem()())
        For i = 0 To campaigns.Length - 1
            main.CampaignList.Add(New ClsCampaign With {.CampaignName = "Camp " & i, .CampaignData = campaigns(i).Select(Function(r) New WhatsAppContact With {.WhatsAppID = r.Tag, .WhatsAppName = r.Text, .WhatsAppNumber = r.SubItems(1).Text, .Var1 = r.SubItems(2).Text, .Var10 = r.SubItems(11).Text}).ToList()})
        Next
        main.saveCampaign()
    End Sub

    ''' <summary>Puts the saved lists and the main window back as the other tests expect them.</summary>
    Private Shared Sub CleanUp(main As FrmMain)
        Ui.Run(Sub()
                   main.CampaignList.RemoveAll(Function(c) c.CampaignName.StartsWith("Camp"))
                   main.TemplateList.RemoveAll(Function(t) t.Name.StartsWith("Tpl"))
                   main.saveCampaign()
                   main.saveTemplate()
                   main.listNumbers.Items.Clear()
                   main.listAttachment.Items.Clear()
                   If MyProject.Forms.FrmCampaign.Visible Then MyProject.Forms.FrmCampaign.Close()
                   ' The caption editor hides itself rather than closing, and Mono then leaves the
                   ' windows that its ShowDialog disabled disabled (a fault outside these jobs).
                   main.Enabled = True
               End Sub)
        ' The name dialogs are shown again by the next test: the answering poll must see them hidden.
        Ui.Settle()
    End Sub

    <Fact>
    Public Sub SaveCampaignKeepsEveryRow()
        Ui.Reset()
        Dim main = Ui.Main
        Try
            Ui.Run(Sub() main.listNumbers.Items.AddRange({Contact("Ann", "111"), Contact("Bob", "222")}))
            AnswerName("Camp saved")
            Ui.Run(Sub() main.btnSaveCampaign.PerformClick())
            Ui.Settle()
            Dim saved = main.CampaignList.Last()
            Assert.Equal("Camp saved", saved.CampaignName)
            Assert.Equal({"111@c.us", "222@c.us"}, saved.CampaignData.Select(Function(c) c.WhatsAppID))
            Assert.Equal("Bob var10", saved.CampaignData(1).Var10)
            Assert.Contains("Camp saved", File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.CampaignConfiguration))
            Assert.Empty(Ui.Unanswered)
        Finally
            CleanUp(main)
        End Try
    End Sub

    <Fact>
    Public Sub CampaignsWindowOpensRenamesDeletesAndImports()
        Ui.Reset()
        Dim main = Ui.Main
        Try
            Dim first = main.CampaignList.Count
            Ui.Run(Sub() AddCampaigns(main, {Contact("Ann", "111")}, {Contact("Bob", "222"), Contact("Cy", "333")}))
            Dim frm = Ui.Run(Function()
                                 main.btnCampaigns.PerformClick()
                                 Dim f = MyProject.Forms.FrmCampaign
                                 ClickCampaign(f, first + 1, 0)
                                 Return f
                             End Function)
            Ui.Run(Sub() Assert.Equal({"Bob", "Cy"}, frm.listNumbers.Items.Cast(Of ListViewItem).Select(Function(r) r.Text)))
            ' Rename the second campaign: the window opens beside the campaigns window.
            Ui.Run(Sub()
                       ClickCampaign(frm, first + 1, 2)
                       Dim rename = MyProject.Forms.RenameCampaign
                       Assert.Equal("Camp 1", rename.TxtName.Text)
                       rename.TxtName.Text = "Camp renamed"
                       rename.BtnOk.PerformClick()
                   End Sub)
            Assert.Equal("Camp renamed", main.CampaignList(first + 1).CampaignName)
            Ui.Run(Sub() Assert.Equal("Camp renamed", frm.gvCampaign.Rows(first + 1).Cells(0).Value))
            ' Delete the first after the confirmation.
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub() ClickCampaign(frm, first, 1))
            Assert.Equal({"Camp renamed"}, main.CampaignList.Skip(first).Select(Function(c) c.CampaignName))
            Assert.Contains("Camp renamed", File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.CampaignConfiguration))
            Ui.Run(Sub()
                       ClickCampaign(frm, first, 0)
                       frm.btnImport.PerformClick()
                   End Sub)
            Ui.Run(Sub() Assert.Equal({"Bob", "Cy"}, main.listNumbers.Items.Cast(Of ListViewItem).Select(Function(r) r.Text)))
            Assert.True(frm.IsDisposed)
            Assert.Empty(Ui.Unanswered)
        Finally
            CleanUp(main)
        End Try
    End Sub

    <Fact>
    Public Sub CampaignRowsAreEditedSavedExportedAndImported()
        Ui.Reset()
        Dim main = Ui.Main
        Dim csv = Path.Combine(Path.GetTempPath(), "campaign-export-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            Dim first = main.CampaignList.Count
            Ui.Run(Sub() AddCampaigns(main, {Contact("Ann", "111"), Contact("Bob", "222"), Contact("Cy", "333"), Contact("Di", "444"), Contact("Ed", "555")}))
            Dim frm = Ui.Run(Function()
                                 main.btnCampaigns.PerformClick()
                                 Dim f = MyProject.Forms.FrmCampaign
                                 ClickCampaign(f, first, 0)
                                 f.btnSelectAll.PerformClick()
                                 f.listNumbers.Items(3).Checked = False
                                 f.listNumbers.Items(4).Checked = False
                                 f.btnDelete.PerformClick()
                                 f.listNumbers.Items(0).Selected = True
                                 f.cmDelete.PerformClick()
                                 Return f
                             End Function)
            ' Ann, Bob and Cy were checked, Di was then selected: Ed is left, and Save writes that back.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() frm.btnSave.PerformClick())
            Assert.Equal({"Ed"}, main.CampaignList(first).CampaignData.Select(Function(c) c.WhatsAppName))
            Ui.Run(Sub()
                       ClickCampaign(frm, first, 0)
                       frm.btnSelectAll.PerformClick()
                       frm.btnDeselectAll.PerformClick()
                       frm.listNumbers.Items(0).Checked = True
                   End Sub)
            Ui.AnswerFile(csv)
            Ui.Run(Sub() frm.btnExport.PerformClick())
            Assert.Equal("Ed,555,Ed var1,,,,,,,,,Ed var10" & vbCrLf, File.ReadAllText(csv))
            Ui.Run(Sub() frm.btnImportSelected.PerformClick())
            Ui.Run(Sub() Assert.Equal({"555@c.us"}, main.listNumbers.Items.Cast(Of ListViewItem).Select(Function(r) r.Tag)))
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(csv)
            CleanUp(main)
        End Try
    End Sub

    ''' <summary>Attaches a video through the attach menu, as the user does; the row is selected.</summary>
    Private Shared Function AttachVideo(main As FrmMain) As String
        Dim video = Path.Combine(Path.GetTempPath(), "template-clip-" & Guid.NewGuid().ToString("N") & ".mp4")
        File.WriteAllBytes(video, {0, 0, 0, 24})
        Ui.AnswerFile(video)
        Ui.Run(Sub()
                   main.cmVideos.PerformClick()
                   main.listAttachment.Items(0).Selected = True
               End Sub)
        Return video
    End Function

    <Fact>
    Public Sub SaveTemplateKeepsMessageButtonsAndAttachments()
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo(main)
        Try
            Ui.Run(Sub()
                       main.MessageTextBox.Text = "Hello from the template"
                       main.AddButtonCheckBox.Checked = True
                       main.Combo1.SelectedIndex = 0
                       main.Title1TextBox.Text = "Shop"
                       main.Payload1TextBox.Text = "https://shop.example"
                   End Sub)
            AnswerName("Tpl saved")
            Ui.Run(Sub() main.btnSave.PerformClick())
            Ui.Settle()
            Dim saved = main.TemplateList.Last()
            Assert.Equal({"Tpl saved", "Hello from the template", "Shop", "https://shop.example"}, {saved.Name, saved.Message, saved.Title1, saved.Value1})
            Assert.True(saved.Setbutton)
            Assert.Equal(0, saved.Type1)
            Assert.Equal(video, saved.Attachment.Single().File)
            Assert.Equal(3, saved.Attachment.Single().Buttons.Count)
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            Ui.Run(Sub() main.MessageTextBox.Text = "")
            CleanUp(main)
        End Try
    End Sub

    <Fact>
    Public Sub TemplateFillsMessageAndCaptionAndCaptionIsSavedAsTemplate()
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo(main)
        Try
            Dim first = main.TemplateList.Count
            Ui.Run(Sub()
                       main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl A", .Message = "Message A", .Type1 = 2, .Title1 = "A1", .Value1 = "", .Type2 = -1, .Type3 = -1, .Attachment = New List(Of ClsAttachment)})
                       main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl B", .Message = "Message B", .Setbutton = True, .Type1 = 1, .Title1 = "Call us", .Value1 = "+15550100", .Type2 = 0, .Title2 = "Site", .Value2 = "https://b.example", .Type3 = 2, .Title3 = "Code", .Value3 = "", .Attachment = New List(Of ClsAttachment)})
                   End Sub)
            ' The main window's Templates button: the chosen template's message fills the message box.
            Ui.Answer(Sub(f)
                          Dim grid = CType(f, FrmMessageTemplate).GridTemplates
                          Assert.Equal("Message A", CType(f, FrmMessageTemplate).TxtMessage.Text)
                          grid.CurrentCell = grid.Rows(first + 1).Cells(0)
                          CType(f, FrmMessageTemplate).BtnOk.PerformClick()
                      End Sub)
            Ui.Run(Sub() main.Button1.PerformClick())
            Ui.Run(Sub() Assert.Equal("Message B", main.MessageTextBox.Text))
            ' The caption editor: Import fills the caption and the buttons, Save keeps them as a template.
            Dim captionTemplate As ClsMessageTemplateModel = Nothing
            Ui.Answer(Sub(editor)
                          editor.BeginInvoke(Sub()
                                                 Dim caption = CType(editor, FrmSetCaption)
                                                 caption.BtnImport.PerformClick()
                                                 caption.BtnSave.PerformClick()
                                                 Dim saveAs = MyProject.Forms.FrmCaptionTemplate
                                                 saveAs.cbx_template.Text = "Tpl caption"
                                                 saveAs.BtnOk.PerformClick()
                                                 captionTemplate = main.TemplateList.Last()
                                                 caption.BtnOk.PerformClick()
                                             End Sub)
                      End Sub)
            Ui.Answer(Sub(f)
                          Dim grid = CType(f, FrmMessageTemplate).GridTemplates
                          grid.CurrentCell = grid.Rows(first + 1).Cells(0)
                          CType(f, FrmMessageTemplate).BtnOk.PerformClick()
                      End Sub)
            Ui.Run(Sub() main.cmSetCaption.PerformClick())
            Ui.Run(Sub()
                       Dim row = main.listAttachment.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).Skip(2).ToArray()
                       Assert.Equal({"Message B", App.Resources.StringTable.TrueValue(), "1", "Call us", "+15550100", "0", "Site", "https://b.example", "2", "Code", ""}, row)
                   End Sub)
            Assert.Equal({"Tpl caption", "Message B", "Call us", "Site", "Code"}, {captionTemplate.Name, captionTemplate.Message, captionTemplate.Title1, captionTemplate.Title2, captionTemplate.Title3})
            Assert.Equal({1, 0, 2}, {captionTemplate.Type1, captionTemplate.Type2, captionTemplate.Type3})
            Assert.Empty(captionTemplate.Attachment)
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            Ui.Run(Sub() main.MessageTextBox.Text = "")
            CleanUp(main)
        End Try
    End Sub

    <Theory>
    <InlineData("campaign")>
    <InlineData("rename")>
    <InlineData("template")>
    <InlineData("caption")>
    Public Sub DuplicateNameGivesTheMessageAndChangesNothing(kind As String)
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo(main)
        Try
            Ui.Run(Sub()
                       AddCampaigns(main, {Contact("Ann", "111")}, {Contact("Bob", "222")})
                       main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl 0", .Message = "First", .Attachment = New List(Of ClsAttachment)})
                       main.saveTemplate()
                       main.listNumbers.Items.Add(Contact("Cy", "333"))
                   End Sub)
            Dim files = Function() File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.CampaignConfiguration) & File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.TemplateConfiguration)
            Dim before = files()
            Dim message As String = Nothing
            Dim stayedOpen As Boolean
            Select Case kind
                Case "campaign"
                    AnswerName("Camp 0", Sub(open) stayedOpen = open)
                    AnswerAndRead(Sub(text) message = text)
                    Ui.Run(Sub() main.btnSaveCampaign.PerformClick())
                Case "rename"
                    AnswerAndRead(Sub(text) message = text)
                    Ui.Run(Sub()
                               main.btnCampaigns.PerformClick()
                               ClickCampaign(MyProject.Forms.FrmCampaign, main.CampaignList.Count - 1, 2)
                               Dim rename = MyProject.Forms.RenameCampaign
                               rename.TxtName.Text = "Camp 0"
                               rename.BtnOk.PerformClick()
                               stayedOpen = rename.Visible
                               rename.Close()
                           End Sub)
                Case "template"
                    AnswerName("Tpl 0", Sub(open) stayedOpen = open)
                    AnswerAndRead(Sub(text) message = text)
                    Ui.Run(Sub() main.btnSave.PerformClick())
                Case "caption"
                    Ui.Answer(Sub(editor)
                                  editor.BeginInvoke(Sub()
                                                         CType(editor, FrmSetCaption).BtnSave.PerformClick()
                                                         Dim saveAs = MyProject.Forms.FrmCaptionTemplate
                                                         saveAs.cbx_template.Text = "Tpl 0"
                                                         saveAs.BtnOk.PerformClick()
                                                         stayedOpen = saveAs.Visible
                                                         saveAs.Close()
                                                         CType(editor, FrmSetCaption).BtnCancel.PerformClick()
                                                     End Sub)
                              End Sub)
                    AnswerAndRead(Sub(text) message = text)
                    Ui.Run(Sub() main.cmSetCaption.PerformClick())
            End Select
            Ui.Settle()
            Assert.Equal(frmdefault.line("18"), message)
            Assert.True(stayedOpen)
            Assert.Equal(before, files())
            Assert.Equal({"Camp 0", "Camp 1"}, main.CampaignList.Where(Function(c) c.CampaignName.StartsWith("Camp")).Select(Function(c) c.CampaignName))
            Assert.Equal("First", main.TemplateList.Single(Function(t) t.Name.StartsWith("Tpl")).Message)
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            CleanUp(main)
        End Try
    End Sub

    <Fact>
    Public Sub SavedFilesAreReadBackIntoTheSameRows()
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo(main)
        Try
            Ui.Run(Sub()
                       main.listNumbers.Items.AddRange({Contact("Ann", "111"), Contact("Bob", "222")})
                       main.MessageTextBox.Text = "Read back"
                       main.Combo2.SelectedIndex = 1
                       main.Title2TextBox.Text = "Call"
                       main.Payload2TextBox.Text = "+15550100"
                   End Sub)
            Dim rows = Ui.Run(Function() RowTexts(main.listNumbers))
            AnswerName("Camp read back")
            Ui.Run(Sub() main.btnSaveCampaign.PerformClick())
            AnswerName("Tpl read back")
            Ui.Settle()
            Ui.Run(Sub() main.btnSave.PerformClick())
            Dim template = Newtonsoft.Json.JsonConvert.SerializeObject(main.TemplateList.Last())
            ' As at a new start: both lists are read from their files again.
            Ui.Run(Sub()
                       main.CampaignList.Clear()
                       main.LoadCampaignList()
                       main.TemplateList.Clear()
                       main.LoadTemplateList()
                   End Sub)
            Assert.Equal(template, Newtonsoft.Json.JsonConvert.SerializeObject(main.TemplateList.Single(Function(t) t.Name = "Tpl read back")))
            Dim reopened = Ui.Run(Function()
                                      main.btnCampaigns.PerformClick()
                                      Dim frm = MyProject.Forms.FrmCampaign
                                      ClickCampaign(frm, main.CampaignList.FindIndex(Function(c) c.CampaignName = "Camp read back"), 0)
                                      Return RowTexts(frm.listNumbers)
                                  End Function)
            Assert.Equal(rows, reopened)
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            Ui.Run(Sub() main.MessageTextBox.Text = "")
            CleanUp(main)
        End Try
    End Sub
End Class
