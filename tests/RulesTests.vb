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
