''' <summary>
''' Asks for the name under which the message is saved as a template; OK runs
''' FrmMain.Templatesave, which reads the name from this default instance. FrmCaptionTemplate is
''' the same window saving a caption.
''' </summary>
Public Class FrmTemplateName
    Inherits NameDialog

    Public Sub New()
        MyBase.New("Template name", "Save template")
    End Sub

    Friend ReadOnly Property cbx_template As ComboBox
        Get
            Return Names
        End Get
    End Property

    Protected Overrides Function SavedNames() As List(Of String)
        Return FrmMain.TemplateList.Select(Function(t) t.Name).ToList()
    End Function

    Protected Overrides Sub Save()
        FrmMain.Templatesave()
    End Sub
End Class
