Imports Core
Imports LordaNia

Public Class AccountsTests
    Private ReadOnly Property Instances As FrmIntances
        Get
            Return LordaNia.My.MyProject.Forms.FrmIntances
        End Get
    End Property

    ''' <summary>Drops the named accounts and their tabs, and saves the list as it was.</summary>
    Private Sub Forget(ParamArray names() As String)
        Ui.Run(Sub()
                   AccountRegistry.Channels.RemoveAll(Function(c) names.Contains(c.AccountName))
                   For Each page In Instances.MainTabs.TabPages.Cast(Of TabPage).Where(Function(p) names.Contains(p.Text)).ToList()
                       Instances.MainTabs.TabPages.Remove(page)
                   Next
                   AccountRegistry.SaveAccounts()
               End Sub)
    End Sub

    ''' <summary>Answers the next Add Account dialog: tries each name with OK, a message box answered
    ''' for each but the last; records whether the dialog stayed open after each rejected one. The
    ''' clicks are posted, so that the answering timer is free to answer the message boxes.</summary>
    Private Sub AnswerAdd(stayedOpen As List(Of Boolean), ParamArray names() As String)
        Ui.Answer(Sub(f) f.BeginInvoke(Sub()
                                           Dim frm = DirectCast(f, FrmAddEngagerInstance)
                                           For Each name In names
                                               frm.NameTextBox.Text = name
                                               frm.OkButton.PerformClick()
                                               If name IsNot names.Last() Then stayedOpen.Add(frm.Visible)
                                           Next
                                       End Sub))
        For i = 2 To names.Length
            Ui.AnswerMessage(DialogResult.OK)
        Next
    End Sub

    <Fact>
    Public Sub AddChannelAddsSavesAndTabsOnlyAGoodNewName()
        Ui.Reset()
        Dim main = Ui.Main
        Dim stayedOpen As New List(Of Boolean)
        Try
            Ui.Run(Sub() main.menuAccounts.PerformClick())
            AnswerAdd(stayedOpen, "bad name", "ONE")
            Ui.Run(Sub() Instances.Button1.PerformClick())
            AnswerAdd(stayedOpen, "ONE", "TWO")
            Ui.Run(Sub() Instances.Button1.PerformClick())
            ' Closed without OK: nothing is added.
            Ui.Run(Sub() Instances.Button1.PerformClick())
            Assert.Equal({True, True}, stayedOpen)
            Assert.Equal({"Add Account"}, Ui.Unanswered)
            Ui.Run(Sub()
                       Assert.Equal({"ONE", "TWO"}, AccountRegistry.Channels.Select(Function(c) c.AccountName).Where(Function(n) n = "ONE" OrElse n = "TWO"))
                       Assert.Contains("TWO", Instances.MainTabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                       Assert.Same(AccountRegistry.Channels.Last().WA, Instances.MainTabs.TabPages.Cast(Of TabPage).Last().Controls(0))
                   End Sub)
            Dim saved = File.ReadAllText(Path.Combine(ClsSpecialDirectories.GetAccountFolder(), "waChannels.json"))
            Assert.Contains("""ONE"",""TWO""", saved)
            Assert.DoesNotContain("New Account Name", saved)
        Finally
            Forget("ONE", "TWO")
            Ui.Run(Sub() Instances.Hide())
        End Try
    End Sub

    <Fact>
    Public Sub DashboardStartRefreshesOneRowAnAccountStopAndClear()
        Ui.Reset()
        Dim main = Ui.Main
        ' The stand-in's data: DASH1 logged in as 15550000011, DASH2 with no state (logged out).
        Dim dir = Path.Combine(Path.GetTempPath(), "wa-standin-" & Guid.NewGuid().ToString("N"))
        File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(dir, "DASH1")).FullName, "state.json"), "{""loggedIn"": true, ""me"": ""15550000011""}")
        Directory.CreateDirectory(Path.Combine(dir, "DASH2"))
        Environment.SetEnvironmentVariable("WHATSAPP_STANDIN_DIR", dir)
        Try
            Ui.Run(Sub()
                       For Each name In {"DASH1", "DASH2"}
                           Dim channel As New WaChannel With {.AccountName = name, .WA = New WAWebview2}
                           channel.WA.Initialize(name)
                           AccountRegistry.Channels.Add(channel)
                       Next
                       main.menuDashboard.PerformClick()
                       LordaNia.My.MyProject.Forms.FrmDashboard.StartButton.PerformClick()
                   End Sub)
            Ui.Settle(1500)
            Ui.Run(Sub()
                       Dim dash = LordaNia.My.MyProject.Forms.FrmDashboard
                       Assert.True(dash.RefreshTimer.Enabled)
                       Dim rows = dash.AccountsListView.Items.Cast(Of ListViewItem).Where(Function(r) r.Text.StartsWith("DASH")).ToList()
                       Assert.Equal({"DASH1", "DASH2"}, rows.Select(Function(r) r.Text))
                       Assert.Equal({"15550000011", "True", "", "False"}, {rows(0).SubItems(1).Text, rows(0).SubItems(2).Text, rows(1).SubItems(1).Text, rows(1).SubItems(2).Text})
                       dash.StopButton.PerformClick()
                       Assert.False(dash.RefreshTimer.Enabled)
                       dash.ClearButton.PerformClick()
                       Assert.Equal(0, dash.AccountsListView.Items.Count)
                       dash.Close()
                   End Sub)
        Finally
            Ui.Run(Sub() AccountRegistry.Channels.RemoveAll(Function(c) c.AccountName.StartsWith("DASH")))
        End Try
    End Sub

    <Theory>
    <InlineData("SALES1", True)>
    <InlineData("Sales1", False)>
    Public Sub IsValidNameTakesOnlyCapitalsDigitsAndSigns(name As String, expected As Boolean)
        Assert.Equal(expected, Ui.Run(Function() New FrmAddEngagerInstance().IsValidName(name)))
    End Sub

    <Theory>
    <InlineData("EXA", True)>
    <InlineData("exa", False)>
    Public Sub AccountExistsMatchesAnyEntryExactly(name As String, expected As Boolean)
        Ui.Run(Sub() AccountRegistry.Channels.AddRange({New WaChannel With {.AccountName = "EXA"}, New WaChannel With {.AccountName = "EXB"}}))
        Try
            Assert.Equal(expected, AccountRegistry.AccountExists(name))
        Finally
            Ui.Run(Sub() AccountRegistry.Channels.RemoveAll(Function(c) c.AccountName.StartsWith("EX")))
        End Try
    End Sub

    <Fact>
    Public Sub SaveThenLoadBringsBackEachAccountWithItsBrowserAndTab()
        Ui.Reset()
        Dim main = Ui.Main
        Dim before As List(Of WaChannel) = Nothing
        Try
            Ui.Run(Sub()
                       before = AccountRegistry.Channels.ToList()
                       AccountRegistry.Channels.Clear()
                       AccountRegistry.Channels.AddRange({New WaChannel With {.AccountName = "RT1"}, New WaChannel With {.AccountName = "RT2"}})
                       AccountRegistry.SaveAccounts()
                       AccountRegistry.Channels.Clear()
                       AccountRegistry.LoadAccounts()
                       Assert.Equal({"RT1", "RT2"}, AccountRegistry.Channels.Select(Function(c) c.AccountName))
                       Assert.All(AccountRegistry.Channels, Sub(c) Assert.NotNull(c.WA))
                       Assert.Equal({"RT1", "RT2"}, Instances.MainTabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).Where(Function(t) t.StartsWith("RT")))
                   End Sub)
        Finally
            Ui.Run(Sub()
                       AccountRegistry.Channels.Clear()
                       AccountRegistry.Channels.AddRange(before)
                   End Sub)
            Forget("RT1", "RT2")
        End Try
    End Sub
End Class
