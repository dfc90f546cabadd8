''' <summary>
''' The WhatsApp window: the main account's WhatsApp Web client. The main window's load makes it
''' (Show, then Hide), which initializes WA; closing it only hides it, so WA stays signed in.
''' </summary>
Public Class FrmBrowser
    Inherits Form
    Public WA As New WAWebview2
    ''' <summary>The main account's name; the "-" keeps every added account's name (FrmAddEngagerInstance.IsValidName) from taking it.</summary>
    Public Const MainAccount As String = "main-account"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        WA.Dock = DockStyle.Fill
        ClientSize = New Size(1000, 700)
        Controls.Add(WA)
        StartPosition = FormStartPosition.CenterScreen
        Text = "WhatsApp"
    End Sub

    Private Sub FrmBrowser_Load(sender As Object, e As EventArgs) Handles Me.Load
        WA.Initialize(MainAccount)
    End Sub

    Private Sub FrmBrowser_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
