Namespace Global.Core
''' <summary>
''' The light and dark themes. VersionLabel is the program's name as message boxes and the stored
''' settings show it.
''' </summary>
Module ThemeColors
    Public ReadOnly VersionLabel As String = Application.ProductName
    Public IsLoggingEnabled As Boolean = False
    Private _darkMode As Boolean = False

    Public Sub SetCustomThemeFlag(dark As Boolean)
        _darkMode = dark
    End Sub

    ''' <summary>
    ''' Colours the control and everything on it in the current theme.
    ''' </summary>
    Public Sub ApplyTheme(target As Control)
        If TypeOf target Is ButtonBase AndAlso target.BackColor <> SystemColors.Control AndAlso target.BackColor <> Color.FromArgb(45, 45, 48) Then Exit Sub
        target.BackColor = If(_darkMode, Color.FromArgb(45, 45, 48), If(TypeOf target Is TextBoxBase OrElse TypeOf target Is ListView, SystemColors.Window, SystemColors.Control))
        target.ForeColor = If(_darkMode, Color.White, SystemColors.ControlText)
        For Each child As Control In target.Controls
            ApplyTheme(child)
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
