Imports Core

''' <summary>
''' The Multi Channel window: one tab an account with its WhatsApp browser. It hides instead of
''' closing, so the browsers that LoadAccounts put on its tabs live on.
''' </summary>
Public Class FrmIntances
    Public Sub AddBrowsertoTab(channel As WaChannel)
        Dim page As New TabPage(channel.AccountName)
        channel.WA.Dock = DockStyle.Fill
        page.Controls.Add(channel.WA)
        MainTabs.TabPages.Add(page)
    End Sub

    ''' <summary>
    ''' Adds the account that FrmAddEngagerInstance accepted; a dialog closed without OK gives its
    ''' preset name, which adds nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New FrmAddEngagerInstance
        frm.ShowDialog(Me)
        If frm.AccountName = "New Account Name" Then Exit Sub
        Dim channel As New WaChannel With {.AccountName = frm.AccountName, .WA = New WAWebview2}
        channel.WA.Initialize(channel.AccountName)
        AccountRegistry.Channels.Add(channel)
        AccountRegistry.SaveAccounts()
        AddBrowsertoTab(channel)
    End Sub

    Private Sub FrmIntances_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Hide()
    End Sub
End Class
