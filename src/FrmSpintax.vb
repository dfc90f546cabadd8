''' <summary>
''' Builds a spintax text from alternatives.
''' </summary>
Public Class FrmSpintax
    Inherits Form
    Public spintax As String = ""
End Class
