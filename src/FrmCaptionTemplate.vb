''' <summary>
''' Saves a caption as a message template.
''' </summary>
Public Class FrmCaptionTemplate
    Inherits Form
End Class
