''' <summary>
''' Prompts for an account name and accepts it only if every character is allowed and
''' Core.AccountRegistry.AccountExists reports no match. OkResult records whether OK succeeded, and the Closed handler
''' turns it into AccountName, so callers should read that field only after the dialog closes.
''' </summary>
Public Class FrmAddEngagerInstance
    Dim OkResult As Integer
    Public AccountName As String

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub FrmAddEngagerInstance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OkResult = 0
        NameTextBox.Text = "New Account Name"
    End Sub
    ''' <summary>
    ''' Lowercase letters and spaces fail, so the preset text is rejected, and so does an empty
    ''' name.
    ''' </summary>
    Public Function IsValidName(ByVal Name As String) As Boolean
        Dim Chars = "()*&^%$#@!{}[]:;<>,.?|/1234567890QWERTYUIOPASDFGHJKLZXCVBNM"
        Dim IsValid As Boolean = Name <> ""
        For Each V As Char In Name
            If Not Chars.Contains(V) Then
                IsValid = False
            End If
        Next
        Return IsValid
    End Function
    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        OkResult = 0
        Me.Close()
    End Sub
    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        If IsValidName(NameTextBox.Text) = False Then
            MsgBox("Invalid AccountName", vbCritical, Application.ProductName)
            NameTextBox.SelectAll()
            NameTextBox.Focus()
            Exit Sub
        ElseIf Core.AccountRegistry.AccountExists(NameTextBox.Text) = True Then
            MsgBox("Account already exists", vbCritical, Application.ProductName)
            NameTextBox.SelectAll()
            NameTextBox.Focus()
            Exit Sub
        Else
            OkResult = 1
            Me.Close()
        End If
    End Sub
    Private Sub FrmAddEngagerInstance_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Any close without a successful OK, including the title-bar button, yields the default
        ' name.
        If OkResult = 0 Then
            AccountName = "New Account Name"
        Else
            AccountName = NameTextBox.Text
        End If
    End Sub
End Class
