''' <summary>
''' Contacts typed or pasted by hand.
''' </summary>
Public Class ManualImport
    Inherits Form
    Public Contacts As New List(Of WhatsAppContact)
End Class
