''' <summary>
''' The second table of the program's own hidden strings, looked up by number. Its values are not
''' part of this source: each line returns an opaque token made of its number, not the hidden
''' text, and nothing decodes it.
''' </summary>
Public Module frmdefault
    Public Function line(number As String) As String
        Return NameOf(line) & number
    End Function
End Module
