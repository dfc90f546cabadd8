''' <summary>
''' One button row: the type index of its combo, its title and its payload.
''' </summary>
Public Class ClsButtonModel
    Public Property type As String
    Public Property title As String
    Public Property payload As String
End Class
