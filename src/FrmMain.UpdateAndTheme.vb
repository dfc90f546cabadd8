Imports App.Resources

Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Tells the user when the published version, the text that AppState.DownloadRemoteText
    ''' fetches, is newer than this one. A fetch that fails gives no version and reports nothing.
    ''' </summary>
    Sub CheckUpdate()
        Dim published = Core.AppState.DownloadRemoteText().Trim()
        If IsNewerVersion(published) Then
            MsgBox(Core.Localization.TranslateText("A new version is available: ") & published, MsgBoxStyle.Information, Core.ThemeColors.VersionLabel)
        End If
    End Sub

    Function IsNewerVersion(published As String) As Boolean
        Dim remote As Version = Nothing
        Return Version.TryParse(published, remote) AndAlso remote > New Version(localversion)
    End Function

    ''' <summary>
    ''' Switches the open windows to the dark or the light theme and stores the choice where
    ''' HandleFormLoad reads it.
    ''' </summary>
    Private Sub SwitchDarkMode(sender As Object, e As EventArgs) Handles DarkModeToggle.CheckedChanged
        Core.ThemeColors.SetCustomThemeFlag(DarkModeToggle.Checked)
        For Each frm As Form In Application.OpenForms
            Core.ThemeColors.ApplyTheme(frm)
        Next
        SaveSetting(Core.ThemeColors.VersionLabel, StringTable.CachedString832(), StringTable.GetString1507(), DarkModeToggle.Checked.ToString())
    End Sub
End Class
