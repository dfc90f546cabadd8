''' <summary>
''' Asks for the country code that is put before every number.
''' </summary>
Public Class FrmInsertCountryCode
    Inherits Form
    Public CountryCode As String = ""
End Class
