''' <summary>
''' Code half of the tab form; declares no members here.
''' </summary>
Public Class FrmIntances
    Public Sub AddBrowsertoTab(channel As WaChannel)
    End Sub
End Class
