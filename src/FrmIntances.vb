''' <summary>
''' Code half of the tab form; declares no members here.
''' </summary>
Public Class FrmIntances

End Class
