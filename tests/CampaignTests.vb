Imports System.Reflection
Imports LordaNia.My
Imports Newtonsoft.Json

''' <summary>
''' Campaigns and templates: saving them under a name and reading them back, the campaigns window,
''' using a saved template in the message and in a caption, and the duplicate-name rule.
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

    Private Shared Function Rows(list As ListView, Optional column As Integer = -1) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) If(column < 0, CStr(r.Tag) & "|" & String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text)), r.SubItems(column).Text)).ToArray()
    End Function

    ''' <summary>
    ''' Answers a name dialog: types the name, then clicks OK after the poll has returned, so that a
    ''' message box that OK opens is answered too; a dialog that stayed open is then closed.
    ''' </summary>
    Private Shared Sub AnswerName(name As String, Optional stayedOpen As Action(Of Boolean) = Nothing)
        Ui.Answer(Sub(f)
                      Ui.Descendants(f).First(Function(c) TypeOf c Is ComboBox).Text = name
                      f.BeginInvoke(Sub()
                                        Ui.Descendants(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                        stayedOpen?.Invoke(f.Visible)
                                        If f.Visible Then f.Close()
                                    End Sub)
                  End Sub)
    End Sub


    ''' <summary>Opens the campaigns window from the main window and clicks a cell of its grid.</summary>
    Private Shared Function ClickCampaign(row As Integer, column As Integer) As FrmCampaign
        If Not MyProject.Forms.FrmCampaign.Visible Then Ui.Main.btnCampaigns.PerformClick()
        Dim grid = MyProject.Forms.FrmCampaign.gvCampaign
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
        Return MyProject.Forms.FrmCampaign
    End Function

    ''' <summary>Saves campaigns "Camp 0", "Camp 1", ... as datasave does; returns the first index.</summary>
    Private Shared Function AddCampaigns(ParamArray campaigns As ListViewItem()()) As Integer
        Dim main = Ui.Main
        Dim first = main.CampaignList.Count
        For i = 0 To campaigns.Length - 1
            main.CampaignList.Add(New ClsCampaign With {.CampaignName = "Camp " & i, .CampaignData = campaigns(i).Select(Function(r) New WhatsAppContact With {.WhatsAppID = r.Tag, .WhatsAppName = r.Text, .WhatsAppNumber = r.SubItems(1).Text, .Var1 = r.SubItems(2).Text, .Var10 = r.SubItems(11).Text}).ToList()})
        Next
        main.saveCampaign()
        Return first
    End Function

    ''' <summary>Attaches a video through the attach menu, as the user does; its row is selected.</summary>
    Private Shared Function AttachVideo() As String
        Dim video = Path.Combine(Path.GetTempPath(), "clip-" & Guid.NewGuid().ToString("N") & ".mp4")
        File.WriteAllBytes(video, {0, 0, 0, 24})
        Ui.AnswerFile(video)
        Ui.Run(Sub()
                   Ui.Main.cmVideos.PerformClick()
                   Ui.Main.listAttachment.Items(0).Selected = True
               End Sub)
        Return video
    End Function

    ''' <summary>Puts the saved lists and the main window back as the other tests expect them.</summary>
    Private Shared Sub CleanUp()
        Ui.Run(Sub()
                   Dim main = Ui.Main
                   main.CampaignList.RemoveAll(Function(c) c.CampaignName.StartsWith("Camp"))
                   main.TemplateList.RemoveAll(Function(t) t.Name.StartsWith("Tpl"))
                   main.saveCampaign()
                   main.saveTemplate()
                   main.listNumbers.Items.Clear()
                   main.listAttachment.Items.Clear()
                   main.MessageTextBox.Text = ""
                   MyProject.Forms.FrmCampaign.Close()
               End Sub)
        ' The name dialogs open again in the next test: the answering poll must see them hidden.
        Ui.Settle()
    End Sub

    <Fact>
    Public Sub SavedCampaignIsReadBackIntoTheSameRows()
        Ui.Reset()
        Dim main = Ui.Main
        Try
            Dim original = Ui.Run(Function()
                                      main.listNumbers.Items.AddRange({Contact("Ann", "111"), Contact("Bob", "222")})
                                      Return Rows(main.listNumbers)
                                  End Function)
            AnswerName("Camp saved")
            Ui.Run(Sub() main.btnSaveCampaign.PerformClick())
            ' As at a new start, the campaigns are read from their file again.
            Ui.Run(Sub()
                       main.CampaignList.Clear()
                       main.LoadCampaignList()
                   End Sub)
            Dim index = main.CampaignList.FindIndex(Function(c) c.CampaignName = "Camp saved")
            Assert.Equal(original, Ui.Run(Function() Rows(ClickCampaign(index, 0).listNumbers)))
            Assert.Empty(Ui.Unanswered)
        Finally
            CleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub CampaignsWindowOpensRenamesDeletesAndImports()
        Ui.Reset()
        Dim main = Ui.Main
        Try
            Dim first = Ui.Run(Function() AddCampaigns({Contact("Ann", "111")}, {Contact("Bob", "222"), Contact("Cy", "333")}))
            Ui.Run(Sub() Assert.Equal({"Bob", "Cy"}, Rows(ClickCampaign(first + 1, 0).listNumbers, 0)))
            Ui.Run(Sub()
                       ClickCampaign(first + 1, 2)
                       Dim rename = MyProject.Forms.RenameCampaign
                       Assert.Equal("Camp 1", rename.TxtName.Text)
                       rename.TxtName.Text = "Camp renamed"
                       rename.BtnOk.PerformClick()
                       Assert.Equal("Camp renamed", MyProject.Forms.FrmCampaign.gvCampaign.Rows(first + 1).Cells(0).Value)
                   End Sub)
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub() ClickCampaign(first, 1))
            Assert.Equal({"Camp renamed"}, main.CampaignList.Skip(first).Select(Function(c) c.CampaignName))
            Assert.Contains("Camp renamed", File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.CampaignConfiguration))
            Ui.Run(Sub() ClickCampaign(first, 0).btnImport.PerformClick())
            Ui.Run(Sub() Assert.Equal({"Bob", "Cy"}, Rows(main.listNumbers, 0)))
            Assert.False(MyProject.Forms.FrmCampaign.Visible)
            Assert.Empty(Ui.Unanswered)
        Finally
            CleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub CampaignRowsAreEditedSavedExportedAndImported()
        Ui.Reset()
        Dim main = Ui.Main
        Dim csv = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            Dim first = Ui.Run(Function()
                                   main.listNumbers.Items.Add(Contact("Zed", "999"))
                                   Return AddCampaigns({Contact("Ann", "111"), Contact("Bob", "222"), Contact("Cy", "333"), Contact("Di", "444"), Contact("Ed, Jr", "555")}, {Contact("Fay", "666")})
                               End Function)
            Dim frm = Ui.Run(Function()
                                 Dim f = ClickCampaign(first, 0)
                                 f.btnSelectAll.PerformClick()
                                 f.btnDeselectAll.PerformClick()
                                 For i = 0 To 2
                                     f.listNumbers.Items(i).Checked = True
                                 Next
                                 f.btnDelete.PerformClick()
                                 f.listNumbers.Items(0).Selected = True
                                 f.cmDelete.PerformClick()
                                 Return f
                             End Function)
            ' Ann, Bob and Cy were checked, then Di was selected: Save writes back Ed alone.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() frm.btnSave.PerformClick())
            Assert.Equal({"Ed, Jr"}, main.CampaignList(first).CampaignData.Select(Function(c) c.WhatsAppName))
            ' Saved to another campaign, the rows are added to it and the opened one keeps them.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub()
                       frm.gvCampaign.CurrentCell = frm.gvCampaign.Rows(first + 1).Cells(0)
                       frm.btnSave.PerformClick()
                   End Sub)
            Assert.Equal({"Ed, Jr", "Fay|Ed, Jr"}, {main.CampaignList(first), main.CampaignList(first + 1)}.Select(Function(c) String.Join("|", c.CampaignData.Select(Function(x) x.WhatsAppName))))
            Ui.Run(Sub()
                       ClickCampaign(first, 0)
                       frm.btnSelectAll.PerformClick()
                   End Sub)
            Ui.AnswerFile(csv)
            Ui.Run(Sub() frm.btnExport.PerformClick())
            Assert.Equal("""Ed, Jr"",555,""Ed, Jr var1"",,,,,,,,,""Ed, Jr var10""" & vbCrLf, File.ReadAllText(csv))
            ' With nothing checked, the main list stays as it was.
            Ui.Run(Sub()
                       frm.btnDeselectAll.PerformClick()
                       frm.btnImportSelected.PerformClick()
                       Assert.Equal({"999"}, Rows(main.listNumbers, 1))
                       frm.btnSelectAll.PerformClick()
                       frm.btnImportSelected.PerformClick()
                   End Sub)
            Ui.Run(Sub() Assert.Equal({"555"}, Rows(main.listNumbers, 1)))
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(csv)
            CleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub SavedTemplateIsReadBackWithButtonsAndAttachment()
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo()
        Try
            Ui.Run(Sub()
                       main.MessageTextBox.Text = "Hello"
                       main.AddButtonCheckBox.Checked = True
                       main.Combo1.SelectedIndex = 0
                       main.Title1TextBox.Text = "Shop"
                       main.Payload1TextBox.Text = "https://shop.example"
                   End Sub)
            AnswerName("Tpl saved")
            Ui.Run(Sub() main.btnSave.PerformClick())
            Dim saved = main.TemplateList.Last()
            Assert.Equal({"Tpl saved", "Hello", "True", "0", "Shop", "https://shop.example", video, "3"}, {saved.Name, saved.Message, CStr(saved.Setbutton), CStr(saved.Type1), saved.Title1, saved.Value1, saved.Attachment.Single().File, CStr(saved.Attachment.Single().Buttons.Count)})
            Ui.Run(Sub()
                       main.TemplateList.Clear()
                       main.LoadTemplateList()
                   End Sub)
            Assert.Equal(JsonConvert.SerializeObject(saved), JsonConvert.SerializeObject(main.TemplateList.Last()))
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            CleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub TemplateFillsMessageAndCaptionAndCaptionIsSavedAsTemplate()
        Ui.Reset()
        Dim main = Ui.Main
        Dim video = AttachVideo()
        Try
            Dim b = main.TemplateList.Count + 1
            main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl A", .Message = "Message A", .Type1 = 2, .Type2 = -1, .Type3 = -1})
            main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl B", .Message = "Message B", .Setbutton = True, .Type1 = 1, .Title1 = "Call", .Value1 = "+15550100", .Type2 = 0, .Title2 = "Site", .Value2 = "https://b.example", .Type3 = 2, .Title3 = "Code", .Value3 = ""})
            Dim chooseB = Sub(f As Form)
                              Dim grid = CType(f, FrmMessageTemplate).GridTemplates
                              grid.CurrentCell = grid.Rows(b).Cells(0)
                              CType(f, FrmMessageTemplate).BtnOk.PerformClick()
                          End Sub
            ' The main window's Templates button fills the message.
            Ui.Answer(chooseB)
            Ui.Run(Sub() main.Button1.PerformClick())
            Ui.Run(Sub() Assert.Equal("Message B", main.MessageTextBox.Text))
            ' The caption editor: Import fills the caption and buttons, Save keeps them as a template.
            Ui.Answer(Sub(editor)
                          editor.BeginInvoke(Sub()
                                                 Dim caption = CType(editor, FrmSetCaption)
                                                 caption.BtnImport.PerformClick()
                                                 caption.BtnSave.PerformClick()
                                                 MyProject.Forms.FrmCaptionTemplate.cbx_template.Text = "Tpl caption"
                                                 MyProject.Forms.FrmCaptionTemplate.BtnOk.PerformClick()
                                                 caption.BtnOk.PerformClick()
                                             End Sub)
                      End Sub)
            Ui.Answer(chooseB)
            Ui.Run(Sub() main.cmSetCaption.PerformClick())
            Ui.Run(Sub() Assert.Equal({"Message B", App.Resources.StringTable.TrueValue(), "1", "Call", "+15550100", "0", "Site", "https://b.example", "2", "Code", ""}, main.listAttachment.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(2).Select(Function(c) c.Text)))
            Dim captionTemplate = main.TemplateList.Last()
            Assert.Equal({"Tpl caption", "Message B", "1", "Call", "0", "Site", "2", "Code", "0"}, {captionTemplate.Name, captionTemplate.Message, CStr(captionTemplate.Type1), captionTemplate.Title1, CStr(captionTemplate.Type2), captionTemplate.Title2, CStr(captionTemplate.Type3), captionTemplate.Title3, CStr(captionTemplate.Attachment.Count)})
            Assert.Empty(Ui.Unanswered)
        Finally
            File.Delete(video)
            CleanUp()
        End Try
    End Sub

    <Theory>
    <InlineData("campaign")>
    <InlineData("rename")>
    <InlineData("template")>
    Public Sub DuplicateNameGivesTheMessageAndChangesNothing(kind As String)
        Ui.Reset()
        Dim main = Ui.Main
        Try
            Ui.Run(Sub()
                       AddCampaigns({Contact("Ann", "111")}, {Contact("Bob", "222")})
                       main.TemplateList.Add(New ClsMessageTemplateModel With {.Name = "Tpl 0", .Message = "First"})
                       main.saveTemplate()
                       main.listNumbers.Items.Add(Contact("Cy", "333"))
                   End Sub)
            Dim files = Function() File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.CampaignConfiguration) & File.ReadAllText(ClsSpecialDirectories.Getdata & ClsSpecialDirectories.TemplateConfiguration)
            Dim before = files()
            Dim message As String = Nothing
            Dim stayedOpen As Boolean
            If kind = "campaign" OrElse kind = "template" Then AnswerName(If(kind = "campaign", "Camp 0", "Tpl 0"), Sub(open) stayedOpen = open)
            Ui.AnswerMessageAndRead(Sub(text) message = text)
            Ui.Run(Sub()
                       Select Case kind
                           Case "campaign" : main.btnSaveCampaign.PerformClick()
                           Case "template" : main.btnSave.PerformClick()
                           Case "rename"
                               ClickCampaign(main.CampaignList.Count - 1, 2)
                               Dim rename = MyProject.Forms.RenameCampaign
                               rename.TxtName.Text = "Camp 0"
                               rename.BtnOk.PerformClick()
                               stayedOpen = rename.Visible
                               rename.Close()
                       End Select
                   End Sub)
            Assert.Equal(frmdefault.line("18"), message)
            Assert.True(stayedOpen)
            Assert.Equal(before, files())
            Assert.Equal({"Camp 0", "Camp 1"}, main.CampaignList.Select(Function(c) c.CampaignName).Where(Function(n) n.StartsWith("Camp")))
            Assert.Equal("First", main.TemplateList.Single(Function(t) t.Name.StartsWith("Tpl")).Message)
            Assert.Empty(Ui.Unanswered)
        Finally
            CleanUp()
        End Try
    End Sub
End Class
