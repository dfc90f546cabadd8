Imports System.Runtime.CompilerServices

Namespace Global.Core
''' <summary>
''' The light and dark themes. VersionLabel is the program's name as message boxes and the stored
''' settings show it.
''' </summary>
Module ThemeColors
    Public ReadOnly VersionLabel As String = Application.ProductName
    Public IsLoggingEnabled As Boolean = False
    Private _darkMode As Boolean = False
    ' The colours a control had before the dark theme, given back by the light one.
    Private ReadOnly _lightColors As New ConditionalWeakTable(Of Control, Color())

    Public Sub SetCustomThemeFlag(dark As Boolean)
        _darkMode = dark
    End Sub

    ''' <summary>
    ''' Colours the control and everything on it in the current theme.
    ''' </summary>
    Public Sub ApplyTheme(target As Control)
        If _darkMode Then RememberLightColors(target)
        Dim light As Color() = Nothing
        If _darkMode Then
            target.BackColor = Color.FromArgb(45, 45, 48)
            target.ForeColor = Color.White
        ElseIf _lightColors.TryGetValue(target, light) Then
            target.BackColor = light(0)
            target.ForeColor = light(1)
        End If
        For Each child As Control In target.Controls
            ApplyTheme(child)
        Next
    End Sub

    ' Read before any parent changes, since a control that sets no colour shows its parent's.
    Private Sub RememberLightColors(target As Control)
        _lightColors.GetValue(target, Function(c) {c.BackColor, c.ForeColor})
        For Each child As Control In target.Controls
            RememberLightColors(child)
        Next
    End Sub

    ''' <summary>
    ''' Stores the date of the first run, once.
    ''' </summary>
    Public Sub RecordFirstRun()
        If GetSetting(VersionLabel, "Install", "FirstRun") = "" Then SaveSetting(VersionLabel, "Install", "FirstRun", Now.ToString("o"))
    End Sub
End Module
End Namespace
