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
End Class
