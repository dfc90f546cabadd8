''' <summary>
''' Asks for the country code that is put before every number (its digits only).
''' </summary>
Public Class FrmInsertCountryCode
    Inherits Form
    Public CountryCode As String = ""
    Friend txtCode As New TextBox
    Friend btnOK As New Button
    Friend btnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        txtCode.SetBounds(110, 12, 80, 23)
        btnOK.SetBounds(24, 48, 82, 27)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnCancel.SetBounds(110, 48, 82, 27)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({New Label With {.Text = "Country code:", .Location = New Point(12, 15), .AutoSize = True}, txtCode, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(206, 86)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Insert country code"
        AddHandler btnOK.Click, Sub() CountryCode = New String(txtCode.Text.Where(AddressOf Char.IsDigit).ToArray())
    End Sub
End Class
