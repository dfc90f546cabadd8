''' <summary>
''' Asks when a scheduled send starts: DatetoSend after OK.
''' </summary>
Public Class FrmSendingMode
    Inherits Form
    Public DatetoSend As Date = Now
    Friend dtpSendAt As DateTimePicker
    Friend WithEvents btnOK As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim lblSendAt As New Label With {.Text = "Send at:", .Location = New Point(16, 19), .AutoSize = True}
        dtpSendAt = New DateTimePicker With {.Location = New Point(80, 16), .Width = 236, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy-MM-dd HH:mm:ss", .Value = DatetoSend.AddMinutes(1)}
        btnOK = New Button With {.Text = "OK", .Location = New Point(130, 56), .Size = New Size(90, 28)}
        Dim btnCancel As New Button With {.Text = "Cancel", .Location = New Point(226, 56), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {lblSendAt, dtpSendAt, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(332, 96)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Schedule"
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DatetoSend = dtpSendAt.Value
        DialogResult = DialogResult.OK
    End Sub
End Class
