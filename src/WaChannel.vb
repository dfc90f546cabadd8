''' <summary>
''' Pairs an account name with its browser; only the name is saved to waChannels.json.
''' </summary>
Public Class WaChannel
    Public AccountName As String
    Public WA As WAWebview2
End Class
