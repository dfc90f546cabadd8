Imports System.Net
Imports System.Net.Sockets
Imports App.Resources

Public Class ShellTests
    <Theory>
    <InlineData(DialogResult.Yes, True)>
    <InlineData(DialogResult.No, False)>
    Public Sub ClearingTheLogAsksFirst(answer As DialogResult, cleared As Boolean)
        Ui.Reset()
        Dim main = Ui.Main
        Dim text = Ui.Run(Function()
                              main.TxtLog.Text = "sent to 123"
                              Ui.AnswerMessage(answer)
                              main.menuClearLog.PerformClick()
                              Return main.TxtLog.Text
                          End Function)
        Assert.Equal(If(cleared, StringTable.GetString55, "sent to 123"), text)
    End Sub

    <Fact>
    Public Sub ExitAndCloseAskAndStayOnNo()
        Ui.Reset()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   Ui.AnswerMessage(DialogResult.No)
                   main.menuExit.PerformClick()
                   Ui.AnswerMessage(DialogResult.No)
                   Ui.Raise(main.CloseButton, "OnClick", EventArgs.Empty)
               End Sub)
        Assert.True(Ui.Run(Function() main.Visible))
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub DarkModeThemesTheWindowAndIsStored()
        Dim main = Ui.Main
        Dim light = Ui.Run(Function() main.MainPanel.BackColor)
        Ui.Run(Sub() main.DarkModeToggle.Checked = True)
        Assert.Equal(Color.FromArgb(45, 45, 48), Ui.Run(Function() main.MainPanel.BackColor))
        Assert.Equal("True", GetSetting(Core.ThemeColors.VersionLabel, StringTable.CachedString832, StringTable.GetString1507))
        Ui.Run(Sub() main.DarkModeToggle.Checked = False)
        Assert.Equal(light, Ui.Run(Function() main.MainPanel.BackColor))
        Assert.Equal("False", GetSetting(Core.ThemeColors.VersionLabel, StringTable.CachedString832, StringTable.GetString1507))
    End Sub

    <Fact>
    Public Sub ConnectionLabelFollowsTheHostInTheSettings()
        Dim main = Ui.Main
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        LordaNia.My.Settings.ConnectionHost = "localhost:" & CType(listener.LocalEndpoint, IPEndPoint).Port
        Ui.Settle(2500)
        Assert.Equal(frmdefault.line("72"), Ui.Run(Function() main.ConnectionStatusLabel.Text))
        listener.Stop()
        Ui.Settle(2500)
        Assert.Equal(frmdefault.line("6"), Ui.Run(Function() main.ConnectionStatusLabel.Text))
    End Sub

    <Theory>
    <InlineData("99.0", True)>
    <InlineData("1.0.0.0", False)>
    <InlineData("GetString55", False)>
    Public Sub UpdateIsReportedOnlyForANewerVersion(published As String, newer As Boolean)
        Assert.Equal(newer, Ui.Run(Function() Ui.Main.IsNewerVersion(published)))
    End Sub

    <Theory>
    <InlineData("Çalışma-2.b_x", True)>
    <InlineData("a/b", False)>
    Public Sub ProfileNamesAllowOnlyTheListedCharacters(name As String, allowed As Boolean)
        Assert.Equal(allowed, Ui.Run(Function() New FrmProfile().AllowedString(name)))
    End Sub

    <Fact>
    Public Sub ProfileShortcutIsWrittenOnTheDesktop()
        Ui.Reset()
        Dim main = Ui.Main
        Dim desktop = Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)).FullName
        Dim link = Path.Combine(desktop, "Work 7.lnk")
        File.Delete(link)
        Ui.Run(Sub()
                   Ui.Answer(Sub(f)
                                 Dim profile = CType(f, FrmProfile)
                                 profile.TextBox1.Text = "a/b"
                                 Ui.AnswerMessage(DialogResult.OK)
                                 ' Posted, so that the message box it opens is answered by a later tick.
                                 f.BeginInvoke(Sub()
                                                   profile.Button1.PerformClick()
                                                   profile.TextBox1.Text = "Work 7"
                                                   profile.Button1.PerformClick()
                                               End Sub)
                             End Sub)
                   main.menuCreateNewProfile.PerformClick()
               End Sub)
        Dim content = Text.Encoding.Unicode.GetString(File.ReadAllBytes(link))
        File.Delete(link)
        Assert.Contains("work 7", content)
        Assert.Contains(Application.ExecutablePath, content)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub DraggingTheTitleBarMovesTheWindow()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   Ui.Raise(main.Panel11, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 40, 10, 0))
                   Ui.Raise(main.Panel11, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 41, 11, 0))
                   Ui.Raise(main.Panel11, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 41, 11, 0))
                   Assert.Equal(New Point(Control.MousePosition.X - 40, Control.MousePosition.Y - 10), main.Location)
               End Sub)
    End Sub
End Class
