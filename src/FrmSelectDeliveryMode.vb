''' <summary>
''' Asks how a bulk send delivers its messages: Result 1 through the main account, 2 through the
''' main account and the Multi Channel window's logged-in accounts in turn; 0 when cancelled.
''' </summary>
Public Class FrmSelectDeliveryMode
    Inherits Form
    Public Result As Integer = 0
    Friend rbMainAccount As RadioButton
    Friend rbAllAccounts As RadioButton
    Friend WithEvents btnOK As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        rbMainAccount = New RadioButton With {.Text = "Main account only", .Location = New Point(16, 16), .Size = New Size(300, 24), .Checked = True}
        rbAllAccounts = New RadioButton With {.Text = "All logged-in accounts in turn", .Location = New Point(16, 44), .Size = New Size(300, 24)}
        btnOK = New Button With {.Text = "OK", .Location = New Point(130, 84), .Size = New Size(90, 28)}
        Dim btnCancel As New Button With {.Text = "Cancel", .Location = New Point(226, 84), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {rbMainAccount, rbAllAccounts, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(332, 124)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Delivery mode"
    End Sub

    ''' <summary>The default instance is shown again for every send, so each showing starts at 0.</summary>
    Private Sub FrmSelectDeliveryMode_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Result = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Result = If(rbAllAccounts.Checked, 2, 1)
        DialogResult = DialogResult.OK
    End Sub
End Class
