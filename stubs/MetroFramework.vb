' Stand-in for MetroFramework (MetroModernUI), which no registry here serves: the Metro forms and
' controls that the designers use, as plain Windows Forms controls with only the members they set.
Namespace Global.MetroFramework
    Public Enum MetroColorStyle
        [Default]
        Black
    End Enum
    Public Enum MetroLabelSize
        Small
        Medium
        Tall
    End Enum
    Public Enum MetroLabelWeight
        Light
        Regular
        Bold
    End Enum
End Namespace

Namespace Global.MetroFramework.Forms
    Public Class MetroForm
        Inherits System.Windows.Forms.Form

        ''' <summary>Whether the user can resize the window by its border.</summary>
        Public Property Resizable As Boolean
            Get
                Return FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            End Get
            Set(value As Boolean)
                FormBorderStyle = If(value, System.Windows.Forms.FormBorderStyle.Sizable, System.Windows.Forms.FormBorderStyle.FixedSingle)
            End Set
        End Property
    End Class
End Namespace

Namespace Global.MetroFramework.Controls
    Public Class MetroTextBox
        Inherits System.Windows.Forms.TextBox

        ''' <summary>The hint for an empty box.</summary>
        Public Property PromptText As String
        Public Property Style As MetroColorStyle
    End Class

    Public Class MetroComboBox
        Inherits System.Windows.Forms.ComboBox

        Public Sub New()
            DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        End Sub
    End Class

    Public Class MetroToggle
        Inherits System.Windows.Forms.CheckBox

        Public Sub New()
            Appearance = System.Windows.Forms.Appearance.Button
        End Sub
    End Class

    Public Class MetroLabel
        Inherits System.Windows.Forms.Label

        Private _size As MetroLabelSize = MetroLabelSize.Medium
        Private _weight As MetroLabelWeight = MetroLabelWeight.Light

        Public Property FontSize As MetroLabelSize
            Get
                Return _size
            End Get
            Set(value As MetroLabelSize)
                _size = value
                UpdateFont()
            End Set
        End Property

        Public Property FontWeight As MetroLabelWeight
            Get
                Return _weight
            End Get
            Set(value As MetroLabelWeight)
                _weight = value
                UpdateFont()
            End Set
        End Property

        Private Sub UpdateFont()
            Font = New System.Drawing.Font(Font.FontFamily, {11.0F, 14.0F, 18.0F}(_size), If(_weight = MetroLabelWeight.Bold, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular))
        End Sub
    End Class

    Public Class MetroLink
        Inherits System.Windows.Forms.LinkLabel
    End Class

    Public Class MetroPanel
        Inherits System.Windows.Forms.Panel

        Public Property HorizontalScrollbarBarColor As Boolean
        Public Property HorizontalScrollbarHighlightOnWheel As Boolean
        Public Property HorizontalScrollbarSize As Integer
        Public Property VerticalScrollbarBarColor As Boolean
        Public Property VerticalScrollbarHighlightOnWheel As Boolean
        Public Property VerticalScrollbarSize As Integer
    End Class
End Namespace
