Imports System.Text.RegularExpressions
Imports App.Resources

''' <summary>
''' The sending window. Each Show from StartBulkSend starts a send with the lists as they are then:
''' it waits until RefDate, then goes through the destinations one after another (message variants
''' in turn, then every attachment), pausing between destinations, and shows and logs each result.
''' </summary>
Public Class FrmBulkSender
    Inherits Form
    Public RefDate As Date
    Public BulkDestinations As New List(Of DestinationModel)
    Public BulkMessages As New List(Of String)
    Public BulkButton As New List(Of ClsButtonModel)
    Public BulkAttachments As New List(Of AttachmentModel)
    Public isButtons As Boolean
    ''' <summary>1: the main account sends everything; 2: the main account and every logged-in
    ''' account of the Multi Channel window send in turn, one destination each.</summary>
    Public DeliveryMode As Integer

    Friend lblStatus As Label
    Friend Progress As ProgressBar
    Friend lvResults As ListView
    Friend nudMinPause As NumericUpDown
    Friend nudMaxPause As NumericUpDown
    Friend WithEvents btnStop As Button
    Private _running, _stop, _closeWhenDone As Boolean
    Private Shared ReadOnly Rand As New Random()
    Private Shared ReadOnly Spin As New Regex("\{([^{}]*\|[^{}]*)\}")

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        lblStatus = New Label With {.Location = New Point(12, 12), .Size = New Size(536, 20)}
        Progress = New ProgressBar With {.Location = New Point(12, 36), .Size = New Size(536, 20)}
        lvResults = New ListView With {.Location = New Point(12, 62), .Size = New Size(536, 270), .View = View.Details, .FullRowSelect = True}
        lvResults.Columns.Add("Name", 200)
        lvResults.Columns.Add("Number", 170)
        lvResults.Columns.Add("Result", 140)
        Dim lblPause As New Label With {.Text = "Pause (s):", .Location = New Point(12, 346), .AutoSize = True}
        nudMinPause = New NumericUpDown With {.Location = New Point(85, 343), .Width = 50, .Value = 1}
        Dim lblTo As New Label With {.Text = "to", .Location = New Point(140, 346), .AutoSize = True}
        nudMaxPause = New NumericUpDown With {.Location = New Point(165, 343), .Width = 50, .Value = 3}
        btnStop = New Button With {.Text = "Stop", .Location = New Point(448, 340), .Size = New Size(100, 28), .Enabled = False}
        Controls.AddRange(New Control() {lblStatus, Progress, lvResults, lblPause, nudMinPause, lblTo, nudMaxPause, btnStop})
        ClientSize = New Size(560, 380)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Bulk send"
    End Sub

    ''' <summary>
    ''' Shows the window and starts a send; while one is running, a new one is refused.
    ''' </summary>
    Public Shadows Sub Show()
        MyBase.Show()
        Activate()
        If _running Then
            MsgBox("A send is still running: stop it first.", MsgBoxStyle.Information, Application.ProductName)
        Else
            SendAll()
        End If
    End Sub

    Private Async Sub SendAll()
        ' Later hand-offs replace these fields, so the run keeps its own references.
        Dim startAt = RefDate, dests = BulkDestinations, msgs = BulkMessages, atts = BulkAttachments
        Dim buttons = If(isButtons, Rows(BulkButton), Nothing)
        Dim senders = Accounts(DeliveryMode)
        _running = True
        _stop = False
        btnStop.Enabled = True
        lvResults.Items.Clear()
        For Each d In dests
            lvResults.Items.Add(New ListViewItem({d.Fullname, d.Number, "Waiting"}))
        Next
        Progress.Maximum = Math.Max(dests.Count, 1)
        Progress.Value = 0
        Do While Now < startAt AndAlso Not _stop
            lblStatus.Text = "Scheduled for " & startAt.ToString() & ", " & CLng((startAt - Now).TotalSeconds) & " s to go"
            Await Task.Delay(200)
        Loop
        Dim sent = 0, failed = 0
        For i = 0 To dests.Count - 1
            If i > 0 Then Await Pause()
            If _stop Then Exit For
            Dim d = dests(i)
            lvResults.Items(i).SubItems(2).Text = "Sending"
            lblStatus.Text = "Sending " & (i + 1) & " of " & dests.Count
            Dim text = If(msgs.Count > 0, msgs(i Mod msgs.Count), "")
            Dim ok = Await SendTo(senders(i Mod senders.Count), d, text, buttons, atts)
            If ok Then sent += 1 Else failed += 1
            Dim result = If(ok, "Sent", "Failed")
            lvResults.Items(i).SubItems(2).Text = result
            Progress.Value = i + 1
            Core.AppState.AppendTextSafe(My.Forms.FrmMain.TxtLog, Now.ToString() & "  " & d.Fullname & "  " & d.Number & "  " & result & StringTable.GetString130())
        Next
        For Each row As ListViewItem In lvResults.Items
            If row.SubItems(2).Text = "Waiting" Then row.SubItems(2).Text = "Not sent"
        Next
        lblStatus.Text = If(_stop, "Stopped: ", "Done: ") & sent & " sent, " & failed & " failed of " & dests.Count
        _running = False
        btnStop.Enabled = False
        If _closeWhenDone Then Close()
    End Sub

    ''' <summary>
    ''' Sends the text with the buttons, then every attachment with its caption filled the same
    ''' way and its own buttons when ShowButtons. True when every part went out.
    ''' </summary>
    Private Shared Async Function SendTo(wa As WAWebview2, d As DestinationModel, text As String, buttons As List(Of ClsButtonModel), atts As List(Of AttachmentModel)) As Task(Of Boolean)
        Try
            Dim ok = True
            If text <> "" Then ok = Await wa.SendMessage(d.WhatsAppID, Compose(text, d), buttons)
            For Each a In atts
                ok = Await wa.SendFile(d.WhatsAppID, a.FileName, Compose(a.Caption, d), If(a.ShowButtons, Rows(a.Buttons), Nothing)) And ok
            Next
            Return ok
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves the spintax, innermost {a|b|c} first with one alternative at random, then fills the
    ''' placeholders that the insert menus put in from the destination; the random tag gets a new
    ''' number for every text.
    ''' </summary>
    Public Shared Function Compose(text As String, d As DestinationModel) As String
        Do While Spin.IsMatch(text)
            text = Spin.Replace(text, Function(m)
                                          Dim options = m.Groups(1).Value.Split("|"c)
                                          Return options(Rand.Next(options.Length))
                                      End Function)
        Loop
        Dim tags = {StringTable.CachedString878, StringTable.CachedString879, StringTable.CachedString880, StringTable.CachedString881, StringTable.CachedString882, StringTable.CachedString883, StringTable.CachedString884, StringTable.CachedString885, StringTable.CachedString886, StringTable.CachedString887, StringTable.CachedString888, StringTable.CachedString889, StringTable.CachedString890, StringTable.CachedString891}
        Dim values = {d.Fullname, d.FirstName, d.LastName, d.Var1, d.Var2, d.Var3, d.Var4, d.Var5, d.Var6, d.Var7, d.Var8, d.Var9, d.Var10, CStr(Rand.Next(100000, 1000000))}
        For k = 0 To tags.Length - 1
            text = text.Replace(tags(k), values(k))
        Next
        Return text
    End Function

    ''' <summary>The button rows in use: those with a title (unused rows hold GetString55).</summary>
    Private Shared Function Rows(buttons As List(Of ClsButtonModel)) As List(Of ClsButtonModel)
        Return buttons.Where(Function(b) b.title <> StringTable.GetString55()).ToList()
    End Function

    ''' <summary>
    ''' The accounts that send, taken in turn: the main account, and in mode 2 also every logged-in
    ''' account of AccountRegistry.Channels.
    ''' </summary>
    Friend Shared Function Accounts(mode As Integer) As List(Of WAWebview2)
        Dim list As New List(Of WAWebview2) From {Core.AppServices.Forms.GetWhatsAppAPI()}
        If mode = 2 Then list.AddRange(Core.AccountRegistry.Channels.Select(Function(c) c.WA).Where(Function(w) w IsNot Nothing AndAlso w.IsWAPILoggedIn()))
        Return list
    End Function

    ''' <summary>Waits a random whole number of seconds between the two pause boxes, or until Stop.</summary>
    Private Async Function Pause() As Task
        Dim low = CInt(Math.Min(nudMinPause.Value, nudMaxPause.Value)), high = CInt(Math.Max(nudMinPause.Value, nudMaxPause.Value))
        Dim until = Now.AddSeconds(Rand.Next(low, high + 1))
        Do While Now < until AndAlso Not _stop
            Await Task.Delay(100)
        Loop
    End Function

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        _stop = True
    End Sub

    Private Sub FrmBulkSender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Core.ThemeColors.ApplyTheme(Me)
    End Sub

    ''' <summary>Closing during a send stops it first; the window closes once the current destination is done.</summary>
    Private Sub FrmBulkSender_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _running Then
            e.Cancel = True
            _stop = True
            _closeWhenDone = True
        End If
    End Sub
End Class
