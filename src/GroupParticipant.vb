Imports Newtonsoft.Json
''' <summary>
''' Plain holder of three identifier strings, with no validation; unset properties stay Nothing.
''' </summary>
Public Class GroupParticipant
    Public Property _serialized As String
    Public Property server As String
    Public Property user As String
End Class
