''' <summary>
''' One row of a WhatsApp catalog section (WAcatalog.rows).
''' </summary>
Public Class ItemRow
End Class
