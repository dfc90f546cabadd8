Imports System.Reflection
Imports LordaNia

''' <summary>Auto-reply rules, received messages and the rule matching that auto-reply rests on.</summary>
Public Class RulesTests
    Private Shared Function RulesFile() As String
        Return ClsSpecialDirectories.Getdata & ClsSpecialDirectories.RuleOptionsSavePath
    End Function

    Private Shared Sub DoubleClick(list As ListView, index As Integer)
        list.SelectedItems.Clear()
        list.Items(index).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    Private Shared Sub FillRule(name As String, operand As String, keyword As String, reply As String)
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmRules)
                      d.RuleNameTxt.Text = name
                      d.OperandList.SelectedItem = operand
                      d.KeywordListView.Text = keyword
                      d.TemplateList.Text = reply
                      d.BtnOK.PerformClick()
                  End Sub)
    End Sub

    <Fact>
    Public Sub AddedRuleIsSavedAndReadBack()
        Ui.Reset()
        Dim main = Ui.Main
        FillRule("Prices", "Starts with", "price", "See our list")
        Ui.Run(Sub() main.cmAddAutoReplyRule.PerformClick())
        Ui.Run(Sub()
                   main.LstRules.Items.Clear()
                   main.LoadAutoReplyRules()
                   Dim row = main.LstRules.Items(0)
                   Dim rule = CType(row.Tag, ClsRuleModel)
                   Assert.Equal({"Prices", "Starts with price......", "Enabled"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                   Assert.Equal("See our list", rule.Reply)
                   Assert.False(rule.AllMessages)
                   main.LstRules.Items.Clear()
                   main.SaveAutoReplyRules()
               End Sub)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub DoubleClickEditsTheRuleAndCancelKeepsIt()
        Ui.Reset()
        Dim main = Ui.Main
        Dim shown As String = Nothing
        Ui.Run(Sub() main.LstRules.Items.Add(New ListViewItem({"Hello", "Contains hi......", "Enabled"}) With {
                   .Tag = New ClsRuleModel With {.RuleName = "Hello", .Operand = "Contains", .RuleKeyword = "hi", .RuleStatus = "Enabled", .Reply = "Hi!"}}))
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmRules)
                      shown = d.RuleNameTxt.Text & "|" & d.OperandList.Text & "|" & d.KeywordListView.Text & "|" & d.TemplateList.Text & "|" & d.cbx_RuleStatus.Text
                      d.KeywordListView.Text = "changed"
                      d.BtnCancel.PerformClick()
                  End Sub)
        Ui.Run(Sub() DoubleClick(main.LstRules, 0))
        Assert.Equal("Hello|Contains|hi|Hi!|Enabled", shown)
        Assert.Equal("hi", Ui.Run(Function() CType(main.LstRules.Items(0).Tag, ClsRuleModel).RuleKeyword))
        Ui.Answer(Sub(f)
                      Dim d = CType(f, FrmRules)
                      d.checkboxListView.Checked = True
                      d.cbx_RuleStatus.SelectedItem = "Disabled"
                      d.BtnOK.PerformClick()
                  End Sub)
        Ui.Run(Sub() main.cmModifyRule.PerformClick())
        Ui.Run(Sub()
                   Dim rule = CType(main.LstRules.Items(0).Tag, ClsRuleModel)
                   Assert.True(rule.AllMessages)
                   Assert.Equal("Disabled", main.LstRules.Items(0).SubItems(2).Text)
                   main.LstRules.Items.Clear()
                   main.SaveAutoReplyRules()
               End Sub)
    End Sub

    <Theory>
    <InlineData(DialogResult.No, 1)>
    <InlineData(DialogResult.Yes, 0)>
    Public Sub DeleteAsksFirst(answer As DialogResult, rowsLeft As Integer)
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   main.LstRules.Items.Add(New ListViewItem({"A", "Contains a......", "Enabled"}) With {.Tag = New ClsRuleModel With {.RuleName = "A"}, .Selected = True})
                   main.SaveAutoReplyRules()
               End Sub)
        Ui.AnswerMessage(answer)
        Ui.Run(Sub() main.cmDeleteRule.PerformClick())
        Assert.Equal(rowsLeft, Ui.Run(Function() main.LstRules.Items.Count))
        Assert.Equal(rowsLeft, Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ClsRuleModel))(File.ReadAllText(RulesFile)).Count)
        Ui.Run(Sub() main.LstRules.Items.Clear())
    End Sub

    <Fact>
    Public Sub ResetDeletesTheRulesFile()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub() main.SaveAutoReplyRules())
        Ui.AnswerMessage(DialogResult.OK)
        Ui.Run(Sub() main.cmResetAutoReply.PerformClick())
        Assert.False(File.Exists(RulesFile))
    End Sub

    ''' <summary>A logged-in stand-in account whose inbox holds the messages (chat id, sender, text).</summary>
    Private Shared Function WriteInbox(ParamArray messages As String()()) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "wa-rules-" & Guid.NewGuid().ToString("N"))
        Dim account = Directory.CreateDirectory(Path.Combine(dir, FrmBrowser.MainAccount)).FullName
        File.WriteAllText(Path.Combine(account, "state.json"), "{""loggedIn"": true, ""me"": ""15550000001""}")
        File.WriteAllLines(Path.Combine(account, "inbox.jsonl"), messages.Select(Function(m) "{""chatId"": """ & m(0) & """, ""sender"": """ & m(1) & """, ""text"": """ & m(2) & """}"))
        Environment.SetEnvironmentVariable("WHATSAPP_STANDIN_DIR", dir)
        Return account
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ReceivedMessagesAreListedAndAnsweredWhenAutoReplyIsOn(autoReply As Boolean)
        Ui.Reset()
        Dim main = Ui.Main
        Dim received = Ui.Run(Function() LordaNia.My.MyProject.Forms.FrmReceived)
        Ui.Run(Sub()
                   main.AutoReplyToggle.Checked = autoReply
                   main.LstRules.Items.Add(New ListViewItem("Prices") With {.Tag = New ClsRuleModel With {.RuleName = "Prices", .Operand = "Contains", .RuleKeyword = "price", .RuleStatus = "Enabled", .Reply = "Our prices"}})
                   main.LstRules.Items.Add(New ListViewItem("All") With {.Tag = New ClsRuleModel With {.RuleName = "All", .AllMessages = True, .RuleStatus = "Enabled", .Reply = "Thanks"}})
               End Sub)
        Dim account = WriteInbox({"15550000002@c.us", "Ann", "What is the price?"}, {"15550000003@c.us", "Bob", "hello"}, {"15550000002@c.us", "Ann", "PRICE list"})
        Ui.Settle(5000)
        Ui.Run(Sub()
                   Assert.Equal({"Ann|What is the price?|15550000002@c.us", "Bob|hello|15550000003@c.us", "Ann|PRICE list|15550000002@c.us"},
                                main.LstChats.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & "|" & r.SubItems(2).Text & "|" & CStr(r.Tag)))
                   Assert.Equal(3, received.MessageList.Items.Count)
                   Assert.Equal(If(autoReply, App.Resources.StringTable.EnabledValue(), ""), GetSetting(main.ProductName, App.Resources.StringTable.GetString1519(), App.Resources.StringTable.StartText()))
                   main.LstRules.Items.Clear()
                   main.AutoReplyToggle.Checked = False
               End Sub)
        Dim outbox = Path.Combine(account, "outbox.jsonl")
        Dim sent = If(File.Exists(outbox), File.ReadAllLines(outbox).Select(Function(l) Newtonsoft.Json.Linq.JObject.Parse(l)).Select(Function(o) o.Value(Of String)("chatId") & "|" & o.Value(Of String)("text")).ToArray(), {})
        Assert.Equal(If(autoReply, {"15550000002@c.us|Our prices", "15550000003@c.us|Thanks", "15550000002@c.us|Our prices"}, {}), sent)
        Ui.Run(Sub() received.ClearMenuItem.PerformClick())
        Ui.Run(Sub() main.cmClearReceivedMessageList.PerformClick())
        Assert.Equal(0, Ui.Run(Function() main.LstChats.Items.Count + received.MessageList.Items.Count))
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub DoubleClickShowsTheMessage(inReceivedWindow As Boolean)
        Ui.Reset()
        Dim main = Ui.Main
        Dim shown = Ui.Run(Function()
                               If inReceivedWindow Then main.menuReceivedMessage.PerformClick()
                               Dim list = If(inReceivedWindow, LordaNia.My.MyProject.Forms.FrmReceived.MessageList, main.LstChats)
                               list.Items.Add(New ListViewItem({"01/05/2024 10:00", "Ann", "Hi there"}) With {.Tag = "15550000002@c.us"})
                               DoubleClick(list, 0)
                               list.Items.Clear()
                               Dim details = Application.OpenForms.OfType(Of FrmReceivedMessage).Single()
                               details.Close()
                               LordaNia.My.MyProject.Forms.FrmReceived.Close()
                               Return {details.LblContactName.Text, details.LblPhoneNumber.Text, details.LblDate.Text, details.txtMessage.Text, details.WhatsAppID}
                           End Function)
        Assert.Equal({"Ann", "15550000002", "01/05/2024 10:00", "Hi there", "15550000002@c.us"}, shown)
    End Sub

    <Theory>
    <InlineData("Contains", "price", "What is the PRICE?", True)>
    <InlineData("Contains", "price", "hello", False)>
    <InlineData("", "hello", "Hello world", True)>
    <InlineData("Equals", "hi", " Hi ", True)>
    <InlineData("Equals", "hi", "hi there", False)>
    <InlineData("Starts with", "order", "Order 15", True)>
    <InlineData("Starts with", "order", "my order", False)>
    <InlineData("Ends with", "thanks", "ok THANKS", True)>
    <InlineData("Ends with", "thanks", "thanks ok", False)>
    <InlineData("Contains", "foo, bar", "a bar b", True)>
    <InlineData("Contains", "", "anything", False)>
    Public Sub KeywordsMatchUnderTheOperand(operand As String, keyword As String, message As String, expected As Boolean)
        Dim rule As New ClsRuleModel With {.Operand = operand, .RuleKeyword = keyword, .RuleStatus = "Enabled"}
        Assert.Equal(expected, rule.Matches(message))
    End Sub

    <Theory>
    <InlineData(True, "Enabled", True)>
    <InlineData(True, "Disabled", False)>
    <InlineData(False, "Disabled", False)>
    Public Sub AllMessagesAndStatus(allMessages As Boolean, status As String, expected As Boolean)
        Dim rule As New ClsRuleModel With {.Operand = "Contains", .RuleKeyword = "zzz", .AllMessages = allMessages, .RuleStatus = status}
        Assert.Equal(expected, rule.Matches(If(allMessages, "anything", "zzz")))
    End Sub
End Class
