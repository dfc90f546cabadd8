Public Class WAcatalog
    Public Property title As String
    ''' <summary>
    ''' Starts as Nothing, so callers must assign a list before adding rows.
    ''' </summary>
    Public Property rows As List(Of ItemRow)
End Class
