Imports System.Globalization
Imports System.IO
Imports CsvHelper
Imports CsvHelper.Configuration

''' <summary>
''' Imports contacts from a CSV or text file. Each row holds name, number and up to ten variables
''' (the layout FrmCampaign's export writes), split by the chosen delimiter; quoted fields may hold
''' the delimiter, and the first row can be skipped as a header.
''' </summary>
Public Class FrmImportFromFiles
    Inherits Form
    Public dlgResult As DialogResult = DialogResult.Cancel
    Public Contacts As New List(Of WhatsAppContact)
    Friend txtFile As New TextBox
    Friend btnBrowse As New Button
    Friend TextBoxDelimeter As New TextBox
    Friend CheckBoxFirstRow As New CheckBox
    Friend btnImport As New Button
    Friend btnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        txtFile.SetBounds(80, 12, 300, 23)
        btnBrowse.SetBounds(386, 11, 82, 25)
        btnBrowse.Text = "Browse..."
        TextBoxDelimeter.SetBounds(80, 45, 40, 23)
        TextBoxDelimeter.Text = ","
        CheckBoxFirstRow.SetBounds(140, 45, 220, 23)
        CheckBoxFirstRow.Text = "First row is a header"
        btnImport.SetBounds(300, 85, 82, 27)
        btnImport.Text = "Import"
        btnCancel.SetBounds(386, 85, 82, 27)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({New Label With {.Text = "File:", .Location = New Point(12, 15), .AutoSize = True}, txtFile, btnBrowse,
                           New Label With {.Text = "Delimiter:", .Location = New Point(12, 48), .AutoSize = True}, TextBoxDelimeter, CheckBoxFirstRow, btnImport, btnCancel})
        AcceptButton = btnImport
        CancelButton = btnCancel
        ClientSize = New Size(480, 124)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Import from file"
        AddHandler btnBrowse.Click, AddressOf Browse
        AddHandler btnImport.Click, AddressOf Import
    End Sub

    Private Sub Browse(sender As Object, e As EventArgs)
        Using ofd As New OpenFileDialog With {.Filter = "CSV or text files|*.csv;*.txt|All files|*.*"}
            If ofd.ShowDialog(Me) = DialogResult.OK Then txtFile.Text = ofd.FileName
        End Using
    End Sub

    ''' <summary>Closes with OK when the file gave contacts; otherwise says why and stays open.</summary>
    Private Sub Import(sender As Object, e As EventArgs)
        Try
            Contacts = ReadContacts(txtFile.Text, TextBoxDelimeter.Text, CheckBoxFirstRow.Checked)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application.ProductName)
            Return
        End Try
        If Contacts.Count = 0 Then
            MsgBox(Core.Localization.TranslateText("The file holds no row with a name and a number."), MsgBoxStyle.Exclamation, Application.ProductName)
        Else
            dlgResult = DialogResult.OK
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The file's rows as contacts: field 1 is the name, field 2 the number, fields 3 to 12 Var1 to
    ''' Var10 (missing ones empty). A row whose number field has no digit is skipped. An empty
    ''' delimiter means a comma.
    ''' </summary>
    Public Shared Function ReadContacts(file As String, delimiter As String, firstRowIsHeader As Boolean) As List(Of WhatsAppContact)
        Dim result As New List(Of WhatsAppContact)
        Dim config As New CsvConfiguration(CultureInfo.InvariantCulture) With {.Delimiter = If(delimiter = "", ",", delimiter), .BadDataFound = Nothing, .TrimOptions = TrimOptions.Trim}
        Using reader As New StreamReader(file), parser As New CsvParser(reader, config)
            If firstRowIsHeader Then parser.Read()
            While parser.Read()
                Dim f = parser.Record.Concat(Enumerable.Repeat("", 12)).ToArray()
                Dim c = ManualImport.NewContact(f(0), If(parser.Record.Length > 1, f(1), ""))
                If c Is Nothing Then Continue While
                c.Var1 = f(2) : c.Var2 = f(3) : c.Var3 = f(4) : c.Var4 = f(5) : c.Var5 = f(6)
                c.Var6 = f(7) : c.Var7 = f(8) : c.Var8 = f(9) : c.Var9 = f(10) : c.Var10 = f(11)
                result.Add(c)
            End While
        End Using
        Return result
    End Function
End Class
