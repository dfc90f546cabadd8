''' <summary>
''' Holds an account's name, number and login flag, all as strings.
''' </summary>
Public Class IntanceDetails
    Public Property Name As String
    Public Property isloggedin As String
    Property Number As String
End Class
