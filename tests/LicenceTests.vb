Imports System.Net
Imports System.Net.Sockets
Imports App.Resources
Imports LordaNia

''' <summary>
''' The licence window and the main window's licence label against the licence server stand-in,
''' which each test starts on a free local port and points the LicenseServer setting at.
''' </summary>
Public Class LicenceTests
    Implements IDisposable

    Private ReadOnly _server As HttpListener
    Private ReadOnly _address As String = LordaNia.My.MySettings.Default.LicenseServer
    Private _licence As frmLicense

    Public Sub New()
        Ui.Reset()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        _server = LicenseServer.Program.Start(port)
        LordaNia.My.MySettings.Default.LicenseServer = "http://127.0.0.1:" & port & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _server.Close()
        LordaNia.My.MySettings.Default.LicenseServer = _address
        ' Activate goes back off, as the window leaves it, and the window hides.
        If _licence Is Nothing Then Return
        Ui.Run(Sub()
                   _licence.btnActivateLic.Enabled = False
                   _licence.Hide()
               End Sub)
    End Sub

    Private Function Licence() As frmLicense
        _licence = Ui.Run(Function()
                          Dim frm = LordaNia.My.MyProject.Forms.frmLicense
                          frm.Show()
                          Return frm
                      End Function)
        Return _licence
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub KeyIsRefusedWithAReason(serverRunning As Boolean)
        If Not serverRunning Then _server.Stop()
        Core.AppContext.ValidateLicenseKey("ABCD-EFGH-IJKL-MNOP")
        Assert.False(Core.AppContext.License)
        Assert.NotEmpty(Core.AppContext.errormsg)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub EmptyFieldGivesItsMessage(empty As Integer)
        Dim frm = Licence()
        Dim shown As String = Nothing, expected As String = Nothing
        Ui.AnswerMessageAndRead(Sub(text) shown = text)
        Ui.Run(Sub()
                   Fill(frm)
                   Select Case empty
                       Case 0 : frm.company_name.Text = "" : expected = StringTable.GetString368()
                       Case 1 : frm.country.SelectedIndex = -1 : expected = StringTable.GetString369()
                       Case 2 : frm.phone_number.Text = "" : expected = StringTable.GetString370()
                       Case 3 : frm.place.Text = "" : expected = StringTable.GetString371()
                       Case 4 : frm.email.Text = "" : expected = StringTable.GetString372()
                   End Select
                   frm.btnActivateLic.PerformClick()
               End Sub)
        Assert.Equal(expected, shown)
        Assert.Empty(Ui.Unanswered)
    End Sub

    ''' <summary>With every field filled the activation goes to the server, which refuses it: the window stays.</summary>
    <Fact>
    Public Sub ActivationIsRefusedAndTheWindowStays()
        Dim frm = Licence()
        Ui.Run(Sub()
                   Fill(frm)
                   frm.btnActivateLic.PerformClick()
               End Sub)
        Dim until = Now.AddSeconds(30)
        Do While Ui.Run(Function() frm.BackgroundWorker1.IsBusy) AndAlso Now < until
            Ui.Settle(100)
        Loop
        Ui.Run(Sub()
                   Assert.True(Core.AppContext.Trylicense)
                   Assert.Equal(0, Core.AppContext.Status)
                   Assert.False(Core.AppContext.IsDefault)
                   Assert.True(frm.Visible)
                   Assert.True(frm.btnActivateLic.Enabled)
                   Assert.Equal(StringTable.GetString376(), frm.btnActivateLic.Text)
               End Sub)
        Assert.Empty(Ui.Unanswered)
    End Sub

    <Fact>
    Public Sub MainWindowsLicenceLabelStaysEmptyWhenRefused()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   main.fetchLicense()
                   Assert.False(Core.AppContext.IsDefault)
                   Assert.Equal("", main.DateRemainingLabel.Text)
               End Sub)
    End Sub

    ''' <summary>Fills every field, and turns Activate on as an accepted key would.</summary>
    Private Sub Fill(frm As frmLicense)
        frm.company_name.Text = "Acme"
        frm.country.SelectedIndex = 0
        frm.phone_number.Text = "+15550100"
        frm.place.Text = "Springfield"
        frm.email.Text = "a@example.com"
        frm.btnActivateLic.Enabled = True
    End Sub
End Class
