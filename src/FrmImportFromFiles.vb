''' <summary>
''' Imports contacts from a CSV or text file.
''' </summary>
Public Class FrmImportFromFiles
    Inherits Form
    Public dlgResult As DialogResult = DialogResult.Cancel
    Public Contacts As New List(Of WhatsAppContact)
End Class
