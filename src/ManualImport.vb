Imports App.Resources

''' <summary>
''' Contacts typed or pasted by hand: one a line, a number alone or name,number.
''' </summary>
Public Class ManualImport
    Inherits Form
    Public Contacts As New List(Of WhatsAppContact)
    Friend txtNumbers As New TextBox
    Friend btnOK As New Button
    Friend btnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        txtNumbers.Multiline = True
        txtNumbers.ScrollBars = ScrollBars.Both
        txtNumbers.WordWrap = False
        txtNumbers.AcceptsReturn = True
        txtNumbers.SetBounds(12, 32, 376, 260)
        btnOK.SetBounds(220, 302, 82, 27)
        btnOK.Text = "OK"
        btnCancel.SetBounds(306, 302, 82, 27)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({New Label With {.Text = "One contact a line: number, or name,number", .Location = New Point(12, 10), .AutoSize = True}, txtNumbers, btnOK, btnCancel})
        CancelButton = btnCancel
        ClientSize = New Size(400, 340)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Manual import"
        AddHandler btnOK.Click, AddressOf Accept
    End Sub

    ''' <summary>Closes with OK when a line gave a contact; otherwise says so and stays open.</summary>
    Private Sub Accept(sender As Object, e As EventArgs)
        Contacts = ParseLines(txtNumbers.Text)
        If Contacts.Count = 0 Then
            MsgBox(Core.Localization.TranslateText("No line holds a number."), MsgBoxStyle.Exclamation, Application.ProductName)
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' A contact a line: one field is the number, two or more are name and number (the rest is
    ''' ignored). Blank lines and lines whose number has no digit are skipped.
    ''' </summary>
    Public Shared Function ParseLines(text As String) As List(Of WhatsAppContact)
        Dim result As New List(Of WhatsAppContact)
        For Each row In text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts = row.Split(","c)
            Dim c = If(parts.Length = 1, NewContact("", parts(0)), NewContact(parts(0), parts(1)))
            If c IsNot Nothing Then result.Add(c)
        Next
        Return result
    End Function

    ''' <summary>
    ''' A contact of the name and the digits of number, its WhatsAppID the number and the contact-id
    ''' suffix; Nothing when number holds no digit.
    ''' </summary>
    Friend Shared Function NewContact(name As String, number As String) As WhatsAppContact
        Dim digits As New String(number.Where(AddressOf Char.IsDigit).ToArray())
        If digits = "" Then Return Nothing
        Return New WhatsAppContact With {.WhatsAppID = digits & StringTable.CachedString848(), .WhatsAppName = name.Trim(), .WhatsAppNumber = digits}
    End Function
End Class
