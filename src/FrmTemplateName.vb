''' <summary>
''' Asks for the name under which the message is saved as a template.
''' </summary>
Public Class FrmTemplateName
    Inherits Form
    Friend cbx_template As New ComboBox
End Class
