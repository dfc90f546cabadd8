Namespace Global.Core
''' <summary>
''' The program's texts in the chosen language. Only the program's own language is installed, so a
''' text translates to itself.
''' </summary>
Module Localization
    Public Function TranslateText(text As String) As String
        Return text
    End Function

    ' Prompt texts of a button row: its title, a URL payload and a phone-number payload.
    Public ReadOnly Property SelectedLanguage As String
        Get
            Return TranslateText("Title")
        End Get
    End Property
    Public ReadOnly Property LabelSecondary As String
        Get
            Return TranslateText("URL")
        End Get
    End Property
    Public ReadOnly Property LabelQuaternary As String
        Get
            Return TranslateText("Phone number")
        End Get
    End Property

    ''' <summary>
    ''' Puts every control text of the open windows through TranslateText.
    ''' </summary>
    Public Sub ApplyLanguageToControls()
        For Each frm As Form In Application.OpenForms
            TranslateControls(frm)
        Next
    End Sub

    Private Sub TranslateControls(parent As Control)
        For Each ctl As Control In parent.Controls
            If TypeOf ctl IsNot TextBoxBase AndAlso TypeOf ctl IsNot ComboBox Then ctl.Text = TranslateText(ctl.Text)
            TranslateControls(ctl)
        Next
    End Sub

    ''' <summary>
    ''' Translates the items of the button type combos, keeping each selection.
    ''' </summary>
    Public Sub RefreshLanguageCombos(ParamArray combos() As ComboBox)
        For Each cb In combos
            For i = 0 To cb.Items.Count - 1
                Dim translated = TranslateText(CStr(cb.Items(i)))
                If translated <> CStr(cb.Items(i)) Then cb.Items(i) = translated
            Next
        Next
    End Sub
End Module
End Namespace
