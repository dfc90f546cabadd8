Imports App.Resources

Namespace Global.Core
''' <summary>
''' Options of the licence window: SettingsKey is the buy-now address used when the licence server
''' sent none (none is known here), ShowHints shows the buy-now link, UseThemeColors lets a
''' reseller's poster open at start.
''' </summary>
Module ThemeSettings
    Public SettingsKey As String = StringTable.GetString55
    Public ShowHints As Boolean = True
    Public UseThemeColors As Boolean = False
End Module
End Namespace
