Imports App.Resources

''' <summary>
''' Received messages and auto-reply. Each message that the main account's WhatsApp client raises
''' becomes a row (date, sender, message; the chat id in Tag) of LstChats and of the Received
''' window's list. With the auto-reply toggle on, the first rule of LstRules that matches the
''' message sends its reply back to the chat: the saved template of that name, else the reply's
''' own text. The toggle is stored under the key that HandleFormLoad reads.
''' </summary>
Partial Public Class FrmMain
    Private Sub HookReceivedMessages(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Core.AppServices.Forms.GetWhatsAppAPI().MessageReceived, AddressOf ReceiveMessage
    End Sub

    Private Async Sub ReceiveMessage(chatId As String, message As ReceivedMsg)
        Dim row As New ListViewItem({message.ReceivedDate, message.Sender, message.Message}) With {.Tag = chatId}
        LstChats.Items.Add(row)
        My.Forms.FrmReceived.MessageList.Items.Add(CType(row.Clone(), ListViewItem))
        If Not AutoReplyToggle.Checked Then Return
        Dim rule = LstRules.Items.Cast(Of ListViewItem).Select(Function(i) CType(i.Tag, ClsRuleModel)).FirstOrDefault(Function(r) r.Matches(message.Message))
        If rule Is Nothing Then Return
        Dim template = TemplateList.FirstOrDefault(Function(t) t.Name = rule.Reply)
        Await Core.AppServices.Forms.GetWhatsAppAPI().SendMessage(chatId, If(template Is Nothing, rule.Reply, template.Message))
    End Sub

    Private Sub SaveAutoReplyToggle(sender As Object, e As EventArgs) Handles AutoReplyToggle.CheckedChanged
        SaveSetting(Application.ProductName, StringTable.GetString1519(), StringTable.StartText(), If(AutoReplyToggle.Checked, StringTable.EnabledValue(), ""))
    End Sub
End Class
