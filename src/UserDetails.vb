''' <summary>
''' The signed-in user's details that AppState keeps as CurrentUser.
''' </summary>
Public Class UserDetails
End Class
