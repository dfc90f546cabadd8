Imports App.Resources

''' <summary>
''' The main window's message area: variants, formatting, emoji, placeholders, spintax, the
''' message file, the button rows and the attachment list with its caption editor.
''' </summary>
Public Class ComposeTests
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "lordania-compose")

    ''' <summary>A file of the given size; the name is joined with a backslash as on Windows.</summary>
    Private Shared Function NewFile(name As String, Optional size As Integer = 10) As String
        Directory.CreateDirectory(Dir)
        Dim p = Dir & "\" & name
        File.WriteAllBytes(p, New Byte(size - 1) {})
        Return p
    End Function

    Private Shared Function Cells(it As ListViewItem) As String()
        Return it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>The main window's control of that name.</summary>
    Private Shared Function Member(main As FrmMain, name As String) As Object
        Return main.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase).GetValue(main)
    End Function

    Private Shared Function Message(main As FrmMain, text As String, start As Integer, length As Integer) As TextBox
        main.TabMessages.SelectedIndex = 0
        main.MessageTextBox.Text = text
        main.MessageTextBox.Select(start, length)
        Return main.MessageTextBox
    End Function

    <Fact>
    Public Sub AddTabAndRemoveTabKeepOne()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   main.btnAddMessage.PerformClick()
                   Assert.Equal(2, main.TabMessages.TabPages.Count)
                   Assert.IsType(Of TextBox)(main.TabMessages.SelectedTab.Controls(0))
                   main.btnDeleteMessage.PerformClick()
                   main.btnDeleteMessage.PerformClick()
                   Assert.Equal(1, main.TabMessages.TabPages.Count)
               End Sub)
    End Sub

    ''' <summary>The opening tag goes at the selection start, the closing one after the selection
    ''' shifted by one place; with no selection both sit at the caret.</summary>
    <Theory>
    <InlineData("btnBold", 6, 5)>
    <InlineData("BtnStrike", 0, 11)>
    <InlineData("BtnItalic", 11, 0)>
    Public Sub WrapOffsetsWithAndWithoutSelection(button As String, start As Integer, length As Integer)
        Ui.Reset()
        Dim main = Ui.Main
        Dim tag = If(button = "btnBold", StringTable.OpenTag, If(button = "BtnStrike", StringTable.SeparatorTag, "_"))
        Ui.Run(Sub()
                   Dim tb = Message(main, "hello world", start, length)
                   CType(Member(main, button), Button).PerformClick()
                   Assert.Equal("hello world".Insert(start, tag).Insert(start + length + 1, tag), tb.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmojiGoesInAtTheCaret()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   Dim tb = Message(main, "ab", 1, 0)
                   main.CntxtMsg.Items(0).PerformClick()
                   Assert.Equal("a" & main.CntxtMsg.Items(0).Text & "b", tb.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("cmInsertFullName", "CachedString878")>
    <InlineData("cmInsertFirstName", "CachedString879")>
    <InlineData("cmInsertVariable10", "CachedString890")>
    Public Sub PlaceholderItemInsertsItsMember(item As String, stringMember As String)
        Ui.Reset()
        Dim main = Ui.Main
        Dim placeholder = CStr(GetType(StringTable).GetProperty(stringMember).GetValue(Nothing))
        Ui.Run(Sub()
                   Dim tb = Message(main, "ab", 1, 0)
                   CType(Member(main, item), ToolStripItem).PerformClick()
                   Assert.Equal("a" & placeholder & "b", tb.Text)
               End Sub)
    End Sub

    ''' <summary>Runs the spintax item with the lines typed into the dialog and OK clicked, or with
    ''' Cancel clicked when lines is Nothing; returns the message text and what the dialog showed.</summary>
    Private Shared Function Spin(lines As String, ByRef shown As String) As String
        Dim main = Ui.Main
        Dim seen As String = Nothing
        Ui.Settle(250) ' the default instance opens again: let the dialog watcher see it closed
        Ui.Answer(Sub(f)
                      Dim s = CType(f, FrmSpintax)
                      seen = s.TxtAlternatives.Text
                      s.TxtAlternatives.Text = If(lines, "stale")
                      If lines Is Nothing Then s.BtnCancel.PerformClick() Else s.BtnOk.PerformClick()
                  End Sub)
        Dim result = Ui.Run(Function()
                                Message(main, "A B", 2, 0)
                                main.cmInsertSpintax.PerformClick()
                                Return main.MessageTextBox.Text
                            End Function)
        shown = seen
        Return result
    End Function

    ''' <summary>Blank lines and spaces around an alternative are dropped; nothing entered, or
    ''' Cancel, inserts nothing. Each opening starts with an empty box.</summary>
    <Theory>
    <InlineData("a" & vbCrLf & vbCrLf & "  b " & vbCrLf & "c" & vbCrLf, "A {a|b|c}B")>
    <InlineData(" " & vbCrLf, "A B")>
    <InlineData(Nothing, "A B")>
    Public Sub SpintaxTextFromTheDialog(lines As String, expected As String)
        Ui.Reset()
        Dim shown As String = Nothing
        Spin(Nothing, shown)
        Assert.Equal(expected, Spin(lines, shown))
        Assert.Equal("", shown)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub LoadAndClearMessage()
        Ui.Reset()
        Dim main = Ui.Main
        Dim f = NewFile("message.txt")
        File.WriteAllText(f, "Hello there")
        Ui.AnswerFile(f)
        Ui.Run(Sub() main.menuImportMessage.PerformClick())
        Assert.Equal("Hello there", Ui.Run(Function() main.MessageTextBox.Text))
        Ui.Run(Sub() main.menuClearMessage.PerformClick())
        Assert.Equal(StringTable.GetString55, Ui.Run(Function() main.MessageTextBox.Text))
    End Sub

    <Fact>
    Public Sub ButtonRowsFilledAtLoad()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   Assert.Equal({0, 1, 2}, {main.Combo1.SelectedIndex, main.Combo2.SelectedIndex, main.Combo3.SelectedIndex})
                   Assert.Equal(StringTable.GetString55, main.Title3TextBox.Text)
                   Assert.Equal(StringTable.GetString55, main.Payload3TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddVideoWithSizeAndDuplicatePrompts()
        Ui.Reset()
        Dim main = Ui.Main
        Dim big = NewFile("big.mp4", 1100000)
        Ui.AnswerFile(big) : Ui.AnswerMessage(DialogResult.No)
        Ui.Run(Sub() main.cmVideos.PerformClick())
        Assert.Equal(0, Ui.Run(Function() main.listAttachment.Items.Count))
        Ui.AnswerFile(big) : Ui.AnswerMessage(DialogResult.Yes)
        Ui.Run(Sub() main.cmVideos.PerformClick())
        Ui.AnswerFile(big) : Ui.AnswerMessage(DialogResult.Yes) : Ui.AnswerMessage(DialogResult.No)
        Ui.Run(Sub() main.cmVideos.PerformClick())
        Ui.AnswerFile(big) : Ui.AnswerMessage(DialogResult.Yes) : Ui.AnswerMessage(DialogResult.Yes)
        Ui.Run(Sub() main.cmVideos.PerformClick())
        Assert.Equal(2, Ui.Run(Function() main.listAttachment.Items.Count))
        Assert.Empty(Ui.Unanswered)
        Ui.Run(Sub() main.listAttachment.Items.Clear())
    End Sub

    ''' <summary>Tag the full path, Text the file name, then type, caption, show-buttons marker and
    ''' three (type index, title, payload) triples.</summary>
    <Fact>
    Public Sub AttachmentRowLayoutAfterAdd()
        Ui.Reset()
        Dim main = Ui.Main
        Dim f = NewFile("clip.mp4")
        Ui.AnswerFile(f)
        Ui.Run(Sub()
                   main.cmVideos.PerformClick()
                   Dim row = main.listAttachment.Items(0)
                   Assert.Equal(f, row.Tag)
                   Assert.Equal({"clip.mp4", WTMediaType.Video, "", RndStatus.ToBeSent, "0", "", "", "1", "", "", "1", "", ""}, Cells(row))
                   main.listAttachment.Items.Clear()
               End Sub)
    End Sub

    Private Shared Sub AddDocument(main As FrmMain)
        Ui.AnswerFile(NewFile("caption.pdf"))
        Ui.Run(Sub() main.cmPDF.PerformClick())
        Ui.Run(Sub() main.listAttachment.Items(0).Selected = True)
    End Sub

    <Fact>
    Public Sub SetCaptionAndButtonsWritesTheRowBack()
        Ui.Reset()
        Dim main = Ui.Main
        AddDocument(main)
        Ui.Answer(Sub(f)
                      Dim c = CType(f, FrmSetCaption)
                      c.TxtCaption.Text = "Hi"
                      c.AddButtonsCheck.Checked = True
                      c.TitleBox1.Text = "Site" : c.Payload1Box.Text = "https://example.org"
                      c.TypeCombo2.SelectedIndex = 2 : c.TitleBox2.Text = "Code"
                      c.BtnOk.PerformClick()
                  End Sub)
        Ui.Run(Sub() main.cmSetCaption.PerformClick())
        Ui.Run(Sub()
                   Assert.Equal({"caption.pdf", WTMediaType.Document, "Hi", StringTable.TrueValue, "0", "Site", "https://example.org", "2", "Code", "", "1", "", ""}, Cells(main.listAttachment.Items(0)))
                   Assert.True(main.Enabled)
                   main.listAttachment.Items.Clear()
               End Sub)
    End Sub

    ''' <summary>The editor opens on the row's values; its bold wraps like the main window's, Reset
    ''' empties the caption and buttons, and Cancel leaves the row as it was.</summary>
    <Fact>
    Public Sub CaptionEditorReadsTheRowAndCancelKeepsIt()
        Ui.Reset()
        Dim main = Ui.Main
        AddDocument(main)
        Ui.Run(Sub() main.listAttachment.Items(0).SubItems(2).Text = "my text")
        Dim seen As String = Nothing
        Ui.Answer(Sub(f)
                      Dim c = CType(f, FrmSetCaption)
                      c.TxtCaption.Select(3, 4)
                      c.BtnBold.PerformClick()
                      seen = String.Join(",", c.TxtCaption.Text, c.AddButtonsCheck.Checked, c.TypeCombo1.SelectedIndex, c.TypeCombo2.SelectedIndex, c.TypeCombo3.SelectedIndex)
                      c.BtnReset.PerformClick()
                      seen &= "," & c.TxtCaption.Text & "," & c.AddButtonsCheck.Checked
                      c.BtnCancel.PerformClick()
                  End Sub)
        Ui.Run(Sub() main.cmSetCaption.PerformClick())
        Dim m = StringTable.BoldMarker
        Assert.Equal(String.Join(",", "my text".Insert(3, m).Insert(8, m), False, 0, 1, 1, StringTable.GetString55, False), seen)
        Ui.Run(Sub()
                   Assert.Equal("my text", main.listAttachment.Items(0).SubItems(2).Text)
                   Assert.Equal(RndStatus.ToBeSent, main.listAttachment.Items(0).SubItems(3).Text)
                   main.listAttachment.Items.Clear()
               End Sub)
    End Sub

    <Fact>
    Public Sub AudioRowsTakeNoCaption()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.AnswerFile(NewFile("song.mp3"))
        Ui.Run(Sub()
                   main.cmAudios.PerformClick()
                   main.listAttachment.Items(0).Selected = True
                   main.cmSetCaption.PerformClick()
                   main.listAttachment.Items.Clear()
               End Sub)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub DeleteOpenAndClearAttachments()
        Ui.Reset()
        Dim main = Ui.Main
        Dim gone = NewFile("gone.pdf")
        Ui.AnswerFile(NewFile("kept.pdf"))
        Ui.Run(Sub() main.cmPDF.PerformClick())
        Ui.AnswerFile(gone)
        Ui.Run(Sub() main.cmPDF.PerformClick())
        File.Delete(gone)
        ' A file that can no longer be opened gives a message, not an unhandled error.
        Ui.AnswerMessage(DialogResult.OK)
        Ui.Run(Sub()
                   main.listAttachment.Items(1).Selected = True
                   main.cmOpenFile.PerformClick()
                   main.cmDeleteFile.PerformClick()
                   Assert.Equal("kept.pdf", main.listAttachment.Items.Cast(Of ListViewItem).Single().Text)
               End Sub)
        Ui.AnswerMessage(DialogResult.No)
        Ui.Run(Sub() main.cmClearAttachmentList.PerformClick())
        Assert.Equal(1, Ui.Run(Function() main.listAttachment.Items.Count))
        Ui.AnswerMessage(DialogResult.Yes)
        Ui.Run(Sub() main.cmClearAttachmentList.PerformClick())
        Assert.Equal(0, Ui.Run(Function() main.listAttachment.Items.Count))
        Assert.Empty(Ui.Unanswered)
    End Sub
End Class
