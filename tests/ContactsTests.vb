Imports System.Reflection
Imports App.Resources

''' <summary>
''' The contact list's jobs from FrmMain's menus, and the rules of the file importer and the manual
''' parser that they rest on.
''' </summary>
Public Class ContactsTests
    Private Shared Function TempFile(text As String) As String
        Dim p = Path.GetTempFileName()
        File.WriteAllText(p, text)
        Return p
    End Function

    Private Shared Function Rows(main As FrmMain) As String()
        Return Ui.Run(Function() main.listNumbers.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text)) & "|" & i.Tag.ToString()).ToArray())
    End Function

    Private Shared Function Counts(main As FrmMain) As String
        Return Ui.Run(Function() main.LblTotalRow.Text & "/" & main.LblContactsCount.Text & "/" & main.LblGroupsCount.Text)
    End Function

    ''' <summary>Puts rows straight into the list (name, number, id) and counts them.</summary>
    Private Shared Sub Fill(main As FrmMain, ParamArray rows()() As String)
        Ui.Run(Sub()
                   main.listNumbers.Items.Clear()
                   For Each r In rows
                       Dim it As New ListViewItem(r(0)) With {.Tag = r(2)}
                       it.SubItems.Add(r(1))
                       For n = 1 To 10 : it.SubItems.Add("") : Next
                       main.listNumbers.Items.Add(it)
                   Next
                   main.Statistics()
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportFromFileMenuAddsTheFileRows()
        Ui.Reset()
        Dim main = Ui.Main
        Dim csv = TempFile("Name,Number,City" & vbCrLf & """Smith, Ann"",""+1 555 0100"",""Paris, FR""" & vbCrLf & "Bob,5550101,Rome" & vbCrLf)
        ' A dialog that the answered one opens is answered only after the answer has returned, so
        ' the clicks that open it are posted.
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmImportFromFiles)
                      d.BeginInvoke(Sub()
                                        d.btnBrowse.PerformClick()
                                        d.CheckBoxFirstRow.Checked = True
                                        d.btnImport.PerformClick()
                                    End Sub)
                  End Sub)
        Ui.AnswerFile(csv)
        Ui.Run(Sub() main.menuFromFiles.PerformClick())
        Assert.Empty(Ui.Unanswered)
        Assert.Equal({"Smith, Ann|15550100|Paris, FR|15550100" & StringTable.CachedString848(), "Bob|5550101|Rome|5550101" & StringTable.CachedString848()}, Rows(main))
        Assert.Equal("2/2/0", Counts(main))
        Fill(main)
    End Sub

    <Fact>
    Public Sub ImportOfAFileWithoutUsableRowSaysSoAndAddsNothing()
        Ui.Reset()
        Dim main = Ui.Main
        Fill(main, {"Ann", "111", "111@g.us"})
        Dim bad = TempFile("Name,Number" & vbCrLf & "no number here" & vbCrLf)
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmImportFromFiles)
                      d.txtFile.Text = bad
                      d.BeginInvoke(Sub()
                                        d.btnImport.PerformClick()
                                        d.btnCancel.PerformClick()
                                    End Sub)
                  End Sub)
        Ui.AnswerMessage(DialogResult.OK)
        Ui.Run(Sub() main.cmImportFromFile.PerformClick())
        Assert.Empty(Ui.Unanswered)
        Assert.Single(Rows(main))
        Assert.Equal("1/0/1", Counts(main))
        Fill(main)
    End Sub

    <Fact>
    Public Sub ManualImportMenuAddsTheTypedContacts()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Answer(Sub(f)
                      Dim d = CType(f, ManualImport)
                      d.txtNumbers.Text = "Ann, 111 222" & vbCrLf & "333444" & vbCrLf
                      d.btnOK.PerformClick()
                  End Sub)
        Ui.Run(Sub() main.cmManualImport.PerformClick())
        Assert.Empty(Ui.Unanswered)
        ' ManualImports fills the variables with a hidden string.
        Assert.Equal({"Ann|111222|" & StringTable.GetString55() & "|111222" & StringTable.CachedString848(), "|333444|" & StringTable.GetString55() & "|333444" & StringTable.CachedString848()}, Rows(main))
        Assert.Equal("2/2/0", Counts(main))
        Fill(main)
    End Sub

    <Fact>
    Public Sub InsertCountryCodeRunsEveryNumberThroughFixnumber()
        Ui.Reset()
        Dim main = Ui.Main
        Fill(main, {"Ann", "7911123456", "x"})
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmInsertCountryCode)
                      d.txtCode.Text = "+44"
                      d.btnOK.PerformClick()
                  End Sub)
        Ui.Run(Sub() main.cmInsertCountryCode.PerformClick())
        Assert.Empty(Ui.Unanswered)
        ' fixnumber parses behind a hidden prefix, so the number comes back as it was; the Tag's
        ' suffix is a hidden string.
        Assert.Equal({"Ann|7911123456||7911123456" & frmdefault.line("129")}, Rows(main))
        Fill(main)
    End Sub

    <Fact>
    Public Sub RemoveSelectedAndTheDeleteKeyUpdateTheCounts()
        Ui.Reset()
        Dim main = Ui.Main
        Fill(main, {"Ann", "111", "111@c"}, {"Grp", "9", "9@g.us"}, {"Cy", "333", "333@c"})
        Ui.Run(Sub() main.listNumbers.Items(0).Selected = True)
        Ui.AnswerMessage(DialogResult.Yes)
        Ui.Run(Sub() main.cmDeleteNumber.PerformClick())
        Assert.Equal("2/1/1", Counts(main))
        Ui.Run(Sub()
                   main.listNumbers.Items(0).Selected = True
                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.listNumbers, {New KeyEventArgs(Keys.Delete)})
               End Sub)
        Assert.Empty(Ui.Unanswered)
        Assert.Equal({"Cy|333||333@c"}, Rows(main))
        Assert.Equal("1/1/0", Counts(main))
        Fill(main)
    End Sub

    <Fact>
    Public Sub ClearAsksFirstAndZeroesTheCounts()
        Ui.Reset()
        Dim main = Ui.Main
        Fill(main, {"Ann", "111", "111@c"}, {"Grp", "9", "9@g.us"})
        Ui.AnswerMessage(DialogResult.No)
        Ui.Run(Sub() main.cmClearList.PerformClick())
        Assert.Equal("2/1/1", Counts(main))
        Ui.AnswerMessage(DialogResult.Yes)
        Ui.Run(Sub() main.cmClearList.PerformClick())
        Assert.Empty(Ui.Unanswered)
        Assert.Empty(Rows(main))
        Assert.Equal("0/0/0", Counts(main))
    End Sub

    <Theory>
    <InlineData("Ann,111,x" & vbCrLf & "Bob,222,y", ",", False, "Ann|111|x;Bob|222|y")>
    <InlineData("Ann;111;x", ";", False, "Ann|111|x")>
    <InlineData("Ann,111", "", False, "Ann|111|")>
    <InlineData("Ann,111", ";", False, "")>
    <InlineData("Name,Phone" & vbCrLf & "Ann,111", ",", True, "Ann|111|")>
    <InlineData("Ann,111" & vbCrLf & "Bob,222", ",", True, "Bob|222|")>
    <InlineData("Name,Phone" & vbCrLf & "Ann,111", ",", False, "Ann|111|")>
    <InlineData("""Smith, Ann"", ""+1 (555) 01"",""say """"hi"""", a """, ",", False, "Smith, Ann|155501|say ""hi"", a ")>
    <InlineData("Ann,111" & vbCrLf & "lone line" & vbCrLf & vbCrLf & "Bob,none" & vbCrLf & "Cy,333,z", ",", False, "Ann|111|;Cy|333|z")>
    Public Sub ImporterReadsDelimiterHeaderAndQuotes(content As String, delimiter As String, header As Boolean, expected As String)
        Dim got = FrmImportFromFiles.ReadContacts(TempFile(content), delimiter, header)
        Assert.Equal(expected, String.Join(";", got.Select(Function(c) c.WhatsAppName & "|" & c.WhatsAppNumber & "|" & c.Var1)))
        Assert.All(got, Sub(c) Assert.Equal(c.WhatsAppNumber & StringTable.CachedString848(), c.WhatsAppID))
    End Sub

    <Fact>
    Public Sub CampaignExportLayoutImportsBackTheSame()
        ' FrmCampaign's export: name, number and ten variables joined by commas, CRLF, no header.
        Dim back = FrmImportFromFiles.ReadContacts(TempFile("Ann,111,a,b,c,d,e,f,g,h,i,j" & vbCrLf), ",", False).Single()
        Assert.Equal({"Ann", "111", "a", "b", "c", "d", "e", "f", "g", "h", "i", "j"}, {back.WhatsAppName, back.WhatsAppNumber, back.Var1, back.Var2, back.Var3, back.Var4, back.Var5, back.Var6, back.Var7, back.Var8, back.Var9, back.Var10})
    End Sub

    <Theory>
    <InlineData("111222333", "|111222333")>
    <InlineData("Ann,+44 7911-123", "Ann|447911123")>
    <InlineData(" Ann , 111 ,extra", "Ann|111")>
    <InlineData("111" & vbCrLf & vbCrLf & "   " & vbLf & "Bob" & vbCr & "Cy,none" & vbCrLf & "Dee,222", "|111;Dee|222")>
    <InlineData("", "")>
    Public Sub ManualParserLineForms(text As String, expected As String)
        Dim got = ManualImport.ParseLines(text)
        Assert.Equal(expected, String.Join(";", got.Select(Function(c) c.WhatsAppName & "|" & c.WhatsAppNumber)))
        Assert.All(got, Sub(c) Assert.Equal(c.WhatsAppNumber & StringTable.CachedString848(), c.WhatsAppID))
    End Sub
End Class
