Imports LordaNia
Imports Newtonsoft.Json.Linq

Public Class WhatsAppTests
    ''' <summary>Writes the stand-in's data folder of the main account and points the stand-in at it.</summary>
    Private Shared Function WriteAccount(loggedIn As Boolean) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "wa-standin-" & Guid.NewGuid().ToString("N"))
        Dim account = Directory.CreateDirectory(Path.Combine(dir, FrmBrowser.MainAccount)).FullName
        File.WriteAllText(Path.Combine(account, "state.json"), "{""loggedIn"": " & loggedIn.ToString().ToLower() & ", ""me"": ""15550000001""}")
        File.WriteAllText(Path.Combine(account, "contacts.json"), "[" &
            Contact("15550000001", "Me", "true", "true") & "," & Contact("15550000002", "Ann", "false", "true") & "," &
            Contact("15550000003", "Bob", "false", "true") & "," & Contact("15550000004", "Shop", "false", "false") & "]")
        File.WriteAllText(Path.Combine(account, "groups.json"), "[{""id"": ""120363000000000001@g.us"", ""name"": ""Team""}, {""id"": ""120363000000000002@g.us"", ""name"": ""Family""}]")
        Environment.SetEnvironmentVariable("WHATSAPP_STANDIN_DIR", dir)
        Return account
    End Function

    Private Shared Function Contact(user As String, name As String, isMe As String, isUser As String) As String
        Return "{""id"": {""_serialized"": """ & user & "@c.us"", ""server"": ""c.us"", ""user"": """ & user & """}, ""formattedName"": """ & name & """, ""isMe"": " & isMe & ", ""isUser"": " & isUser & "}"
    End Function

    <Fact>
    Public Sub ImportsWhatsAppContactsAndGroups()
        Ui.Reset()
        WriteAccount(True)
        Dim main = Ui.Main
        Ui.Run(Sub()
                   main.cmImportFromWhatsAppContacts.PerformClick()
                   main.cmImportFromWhatsAppGroups.PerformClick()
               End Sub)
        Ui.Settle()
        Ui.Run(Sub()
                   Dim rows = main.ListNumbers.Items.Cast(Of ListViewItem).ToList()
                   Assert.Equal({"Ann|15550000002|15550000002@c.us", "Bob|15550000003|15550000003@c.us", "Team|120363000000000001@g.us|120363000000000001@g.us", "Family|120363000000000002@g.us|120363000000000002@g.us"},
                                rows.Select(Function(r) r.Text & "|" & r.SubItems(1).Text & "|" & CStr(r.Tag)))
                   Assert.Equal({"4", "2", "2"}, {main.LblTotalRow.Text, main.LblContactsCount.Text, main.LblGroupsCount.Text})
                   main.ListNumbers.Items.Clear()
                   main.Statistics()
               End Sub)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ImportWhenLoggedOutShowsTheMessageAndAddsNothing(groups As Boolean)
        Ui.Reset()
        WriteAccount(False)
        Dim main = Ui.Main
        Dim message As String = Nothing
        Ui.AnswerMessageAndRead(Sub(text) message = text)
        Ui.Run(Sub() CType(If(groups, main.cmImportFromWhatsAppGroups, main.cmImportFromWhatsAppContacts), ToolStripItem).PerformClick())
        Ui.Settle()
        Assert.Equal(Core.Localization.TranslateText(App.Resources.StringTable.GetString2163()), message)
        Assert.Equal(0, Ui.Run(Function() main.ListNumbers.Items.Count))
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Theory>
    <InlineData("null", 0)>
    <InlineData("[]", 0)>
    <InlineData("[{""id"":{""_serialized"":""15550000002@c.us"",""server"":""c.us"",""user"":""15550000002""},""name"":null,""isMe"":null,""isUser"":true,""isContactSyncCompleted"":1}]", 1)>
    Public Sub ParsesTheContactsAnswer(answer As String, count As Integer)
        Dim list = WAWebview2.ParseList(Of whatsAppContactModel)(answer)
        Assert.Equal(count, list.Count)
        If count = 1 Then
            Assert.Equal("15550000002", list(0).id.user)
            Assert.Equal("15550000002@c.us", list(0).id._serialized)
            Assert.True(list(0).isUser)
            Assert.False(list(0).isMe)
        End If
    End Sub

    <Fact>
    Public Sub SendKeepsTheTextAndButtonsAsWritten()
        Ui.Reset()
        Dim account = WriteAccount(True)
        Dim main = Ui.Main
        Dim text = "He said ""hi"" it's a\b" & vbCrLf & "ünï <b> & {x}"
        Dim buttons As New List(Of ClsButtonModel) From {New ClsButtonModel With {.type = "0", .title = "Site", .payload = "https://example.com/?a=1&b='2'"}}
        Dim sent = Ui.Run(Function() Core.AppServices.Forms.GetWhatsAppAPI().SendMessage("15550000002@c.us", text, buttons))
        Ui.Settle()
        Assert.True(sent.Result)
        Dim entry = JObject.Parse(File.ReadAllLines(Path.Combine(account, "outbox.jsonl")).Single())
        Assert.Equal(text, entry.Value(Of String)("text"))
        Assert.Equal("https://example.com/?a=1&b='2'", entry("buttons")(0).Value(Of String)("payload"))
    End Sub
End Class
