''' <summary>
''' Lists the saved message templates and shows the chosen one.
''' </summary>
Public Class FrmMessageTemplate
    Inherits Form
    Friend GridTemplates As New DataGridView
    Friend TxtMessage As New TextBox
    Friend TypeCombo1 As New ComboBox
    Friend TypeCombo2 As New ComboBox
    Friend TypeCombo3 As New ComboBox
    Friend TitleBox1 As New TextBox
    Friend TitleBox2 As New TextBox
    Friend TitleBox3 As New TextBox
    Friend Payload1Box As New TextBox
    Friend Payload2Box As New TextBox
    Friend Payload3Box As New TextBox
End Class
