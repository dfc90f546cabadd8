Imports App.Resources
Imports LordaNia
Imports Newtonsoft.Json.Linq

Public Class SendTests
    Private Shared ReadOnly Ana As New DestinationModel With {.Fullname = "Ana Lopez", .FirstName = "Ana", .LastName = "Lopez", .Var1 = "v1", .Var2 = "v2", .Var3 = "v3", .Var4 = "v4", .Var5 = "v5", .Var6 = "v6", .Var7 = "v7", .Var8 = "v8", .Var9 = "v9", .Var10 = "v10"}

    ''' <summary>A stand-in data folder whose main account is logged in or not; returns its outbox path.</summary>
    Private Shared Function StandIn(loggedIn As Boolean) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "send-standin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, FrmBrowser.MainAccount))
        File.WriteAllText(Path.Combine(dir, FrmBrowser.MainAccount, "state.json"), "{""loggedIn"": " & loggedIn.ToString().ToLower() & "}")
        Environment.SetEnvironmentVariable("WHATSAPP_STANDIN_DIR", dir)
        Return Path.Combine(dir, FrmBrowser.MainAccount, "outbox.jsonl")
    End Function

    Private Shared Function Hidden(member As String) As String
        Return CStr(GetType(StringTable).GetProperty(member).GetValue(Nothing))
    End Function

    Private Shared Function Outbox(file As String) As List(Of JObject)
        If Not IO.File.Exists(file) Then Return New List(Of JObject)
        Return IO.File.ReadAllLines(file).Where(Function(l) l <> "").Select(Function(l) JObject.Parse(l)).ToList()
    End Function

    ''' <summary>Contact rows as the imports make them: name, number, ten variables; Tag the chat id.</summary>
    Private Shared Sub AddContact(main As FrmMain, name As String, number As String, ParamArray vars() As String)
        Dim row As New ListViewItem(name) With {.Tag = number & "@c.us"}
        row.SubItems.Add(number)
        For k = 0 To 9
            row.SubItems.Add(If(k < vars.Length, vars(k), StringTable.GetString55()))
        Next
        main.ListNumbers.Items.Add(row)
    End Sub

    ''' <summary>
    ''' Clicks a send button with the answers queued: keep the numbers, the time when scheduled, then
    ''' the delivery mode (0: cancel).
    ''' </summary>
    Private Shared Sub ClickSend(button As Button, Optional mode As Integer = 1, Optional time As Date = Nothing, Optional pause As Integer = 0)
        Ui.AnswerMessage(DialogResult.No)
        If time <> Nothing Then
            Ui.Answer(Sub(f)
                          CType(f, FrmSendingMode).dtpSendAt.Value = time
                          CType(f, FrmSendingMode).btnOK.PerformClick()
                      End Sub)
        End If
        Ui.Answer(Sub(f)
                      Dim dlg = CType(f, FrmSelectDeliveryMode)
                      If mode = 0 Then dlg.DialogResult = DialogResult.Cancel : Return
                      dlg.rbAllAccounts.Checked = (mode = 2)
                      dlg.btnOK.PerformClick()
                  End Sub)
        Ui.Run(Sub()
                   Dim sender = LordaNia.My.MyProject.Forms.FrmBulkSender
                   sender.nudMinPause.Value = pause
                   sender.nudMaxPause.Value = pause
                   button.PerformClick()
               End Sub)
    End Sub

    Private Shared Sub WaitUntilDone()
        Dim limit = Now.AddSeconds(30)
        Do
            Ui.Settle(200)
        Loop Until Now > limit OrElse Not Ui.Run(Function() LordaNia.My.MyProject.Forms.FrmBulkSender.btnStop.Enabled)
    End Sub

    Private Shared Sub CleanUp(main As FrmMain)
        Ui.Run(Sub()
                   main.ListNumbers.Items.Clear()
                   main.ListAttachment.Items.Clear()
                   Do While main.TabMessages.TabPages.Count > 1
                       main.TabMessages.TabPages.RemoveAt(1)
                   Loop
                   main.MessageTextBox.Text = ""
                   main.AddButtonCheckBox.Checked = False
                   main.initButtons()
                   LordaNia.My.MyProject.Forms.FrmBulkSender.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SendNowSendsEachContactItsFilledVariantAndTheImage()
        Ui.Reset()
        Dim box = StandIn(True)
        Dim image = Path.Combine(Path.GetDirectoryName(box), "photo.png")
        File.WriteAllBytes(image, {137, 80, 78, 71})
        Dim main = Ui.Main
        Ui.Run(Sub()
                   AddContact(main, "Ana Lopez", "15551230001", "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "A10")
                   AddContact(main, "Ben", "15551230002")
                   AddContact(main, "Cy", "15551230003")
                   main.MessageTextBox.Text = "Hi " & StringTable.CachedString878 & " " & StringTable.CachedString881 & "/" & StringTable.CachedString890
                   main.btnAddMessage.PerformClick()
                   main.TabMessages.SelectedTab.Controls(0).Text = "{Hello|Dear} " & StringTable.CachedString878
                   main.AddButtonCheckBox.Checked = True
                   main.Title1TextBox.Text = "Shop"
                   main.Payload1TextBox.Text = "https://example.com"
                   Dim att As New ListViewItem("photo.png") With {.Tag = image}
                   For Each cell In {StringTable.MediaType1, "Photo of " & StringTable.CachedString878, StringTable.TrueValue, "0", "Call", "15559990000", "1", StringTable.GetString55, StringTable.GetString55, "2", StringTable.GetString55, StringTable.GetString55}
                       att.SubItems.Add(cell)
                   Next
                   main.ListAttachment.Items.Add(att)
                   main.TxtLog.Text = ""
               End Sub)
        ClickSend(main.btnSendNow)
        WaitUntilDone()
        Dim sent = Outbox(box)
        Dim log = Ui.Run(Function() main.TxtLog.Text)
        CleanUp(main)

        Assert.Empty(Ui.Unanswered)
        Assert.Equal({"15551230001@c.us", "15551230001@c.us", "15551230002@c.us", "15551230002@c.us", "15551230003@c.us", "15551230003@c.us"}, sent.Select(Function(s) s.Value(Of String)("chatId")))
        Assert.Equal("Hi Ana Lopez A1/A10", sent(0).Value(Of String)("text"))
        Assert.Contains(sent(2).Value(Of String)("text"), {"Hello Ben", "Dear Ben"})
        Assert.StartsWith("Hi Cy ", sent(4).Value(Of String)("text"))
        Assert.Equal("Shop", sent(0)("buttons").Single().Value(Of String)("title"))
        Assert.Equal({image, "Photo of Ben", "Call"}, {sent(1).Value(Of String)("file"), sent(3).Value(Of String)("caption"), sent(3)("buttons").Single().Value(Of String)("title")})
        Assert.Equal(3, Split(log, StringTable.GetString130()).Length - 1)
    End Sub

    <Theory>
    <InlineData("@878|@879|@880", "Ana Lopez|Ana|Lopez")>
    <InlineData("@881 @885 @889 @890", "v1 v5 v9 v10")>
    <InlineData("{same|same} {name}", "same {name}")>
    <InlineData("{a{x|x}|a{x|x}}!", "ax!")>
    <InlineData("{@879|@879}, hi", "Ana, hi")>
    Public Sub ComposeFillsPlaceholdersAndResolvesSpintax(template As String, expected As String)
        ' @878 stands for the placeholder StringTable.CachedString878.
        template = Text.RegularExpressions.Regex.Replace(template, "@(\d+)", Function(m) Hidden("CachedString" & m.Groups(1).Value))
        Assert.Equal(expected, FrmBulkSender.Compose(template, Ana))
    End Sub

    <Fact>
    Public Sub SpintaxPicksEveryAlternativeAndTheRandomTagChanges()
        Dim texts = Enumerable.Range(0, 200).Select(Function(k) FrmBulkSender.Compose("{a|b|c}", Ana)).Distinct().OrderBy(Function(t) t)
        Assert.Equal({"a", "b", "c"}, texts)
        Dim tags = Enumerable.Range(0, 5).Select(Function(k) FrmBulkSender.Compose(StringTable.CachedString891, Ana)).ToList()
        Assert.All(tags, Sub(t) Assert.Matches("^\d{6}$", t))
        Assert.True(tags.Distinct().Count() > 1)
    End Sub

    <Fact>
    Public Sub SendNowAfterACancelledScheduleSendsAtOnceAndAScheduleWaits()
        Ui.Reset()
        Dim box = StandIn(True)
        Dim main = Ui.Main
        Ui.Run(Sub()
                   AddContact(main, "Ana", "15551230001")
                   main.MessageTextBox.Text = "Hello"
               End Sub)
        ' A schedule whose delivery mode is cancelled leaves its time on the default instance.
        ClickSend(main.btnScheduleSend, 0, Now.AddHours(1))
        ClickSend(main.btnSendNow)
        Ui.Settle(1000)
        Dim immediate = Outbox(box).Count
        WaitUntilDone()
        ClickSend(main.btnScheduleSend, 1, Now.AddSeconds(2))
        Ui.Settle(1000)
        Dim early = Outbox(box).Count
        WaitUntilDone()
        Dim scheduled = Outbox(box).Count
        CleanUp(main)

        Assert.Empty(Ui.Unanswered)
        Assert.Equal({1, 1, 2}, {immediate, early, scheduled})
    End Sub

    <Theory>
    <InlineData(False, 1, "GetString1477")>
    <InlineData(True, 0, "GetString1478")>
    <InlineData(True, 1, "")>
    Public Sub NoSendWhenLoggedOutTheListIsEmptyOrTheModeIsCancelled(loggedIn As Boolean, contacts As Integer, message As String)
        Ui.Reset()
        Dim box = StandIn(loggedIn)
        Dim main = Ui.Main
        Dim shown = ""
        Ui.Run(Sub()
                   If contacts > 0 Then AddContact(main, "Ana", "15551230001")
                   main.MessageTextBox.Text = "Hello"
               End Sub)
        If message <> "" Then
            Ui.Answer(Sub(f)
                          ' Mono's message box draws its text, which it keeps in a field of its own.
                          shown = String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))))
                          f.DialogResult = DialogResult.OK
                      End Sub)
            Ui.Run(Sub() main.btnSendNow.PerformClick())
        Else
            ClickSend(main.btnSendNow, 0)
        End If
        Ui.Settle(500)
        CleanUp(main)

        Assert.Empty(Ui.Unanswered)
        If message <> "" Then Assert.Contains(Hidden(message), shown)
        Assert.Empty(Outbox(box))
    End Sub

    <Fact>
    Public Sub AllAccountsModeSendsThroughTheLoggedInAccountsInTurn()
        Ui.Reset()
        Dim box = StandIn(True)
        Dim second = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(box)), "second")
        Directory.CreateDirectory(second)
        File.WriteAllText(Path.Combine(second, "state.json"), "{""loggedIn"": true}")
        Dim main = Ui.Main
        Dim added = Ui.Run(Function()
                               Dim list = {"second", "third"}.Select(Function(n) New WaChannel With {.AccountName = n, .WA = New WAWebview2}).ToList()
                               list.ForEach(Sub(c) c.WA.Initialize(c.AccountName))
                               Core.AccountRegistry.Channels.AddRange(list)
                               For k = 1 To 3
                                   AddContact(main, "C" & k, "1555123000" & k)
                               Next
                               main.MessageTextBox.Text = "Hello"
                               Return list
                           End Function)
        Ui.Settle(500)
        ClickSend(main.btnSendNow, 2)
        WaitUntilDone()
        CleanUp(main)
        Ui.Run(Sub() added.ForEach(Sub(c)
                                       Core.AccountRegistry.Channels.Remove(c)
                                       c.WA.Dispose()
                                   End Sub))

        Assert.Equal({"15551230001@c.us", "15551230003@c.us"}, Outbox(box).Select(Function(s) s.Value(Of String)("chatId")))
        Assert.Equal({"15551230002@c.us"}, Outbox(Path.Combine(second, "outbox.jsonl")).Select(Function(s) s.Value(Of String)("chatId")))
    End Sub

    <Fact>
    Public Sub EachSendAsksForTheCountryCodeWhileANumberIsUnparsable()
        Ui.Reset()
        StandIn(True)
        Dim main = Ui.Main
        Dim asked = ""
        Ui.Run(Sub()
                   AddContact(main, "Ana", "no number")
                   main.MessageTextBox.Text = "Hello"
               End Sub)
        ' The first send takes a country code, the second keeps the numbers; both cancel the mode.
        Ui.AnswerMessage(DialogResult.Yes)
        Ui.Answer(Sub(f) CType(f, FrmInsertCountryCode).btnOK.PerformClick())
        Ui.AnswerMessage(DialogResult.Cancel)
        Ui.Run(Sub() main.btnSendNow.PerformClick())
        Ui.AnswerMessageAndRead(Sub(text) asked = text)
        Ui.AnswerMessage(DialogResult.Cancel)
        Ui.Run(Sub() main.btnSendNow.PerformClick())
        CleanUp(main)

        Assert.Empty(Ui.Unanswered)
        Assert.Equal(Hidden("GetString1479"), asked)
    End Sub

    <Fact>
    Public Sub StopLeavesTheRemainingContactsUnsent()
        Ui.Reset()
        Dim box = StandIn(True)
        Dim main = Ui.Main
        Ui.Run(Sub()
                   AddContact(main, "Ana", "15551230001")
                   AddContact(main, "Ben", "15551230002")
                   main.MessageTextBox.Text = "Hello"
               End Sub)
        ClickSend(main.btnSendNow, pause:=5)
        Ui.Settle(500)
        Ui.Run(Sub() LordaNia.My.MyProject.Forms.FrmBulkSender.btnStop.PerformClick())
        WaitUntilDone()
        Dim results = Ui.Run(Function() LordaNia.My.MyProject.Forms.FrmBulkSender.lvResults.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(2).Text).ToList())
        CleanUp(main)

        Assert.Equal({"Sent", "Not sent"}, results)
        Assert.Single(Outbox(box))
    End Sub
End Class
