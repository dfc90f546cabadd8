''' <summary>
''' Runs a timer that calls Core.AccountValidator.RefreshDashboard on each tick and re-rolls its own interval from
''' the two delay spinners. StartButton enables the timer and StopButton disables it, and the first
''' tick comes after the designer's 1000 ms.
''' </summary>
Public Class FrmDashboard
    Private Sub FrmDashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Core.ThemeColors.ApplyTheme(Me)
    End Sub

    Private Sub StopButton_Click(sender As Object, e As EventArgs) Handles StopButton.Click
        StartButton.Enabled = True
        StopButton.Enabled = False
        RefreshTimer.Enabled = False
    End Sub

    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        StartButton.Enabled = False
        StopButton.Enabled = True
        RefreshTimer.Enabled = True
    End Sub

    Private Sub RefreshTimer_Tick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        Randomize()
        ' Seconds are the whole part of Rnd times max, plus min; for example, max 3, min 1 and Rnd
        ' 0.5 give Int(1.5)+1 = 2, so 2000 ms.
        RefreshTimer.Interval = CInt((Int(Rnd() * CSng(MaxDelayUpDown.Value)) + CSng(MinDelayUpDown.Value)) * 1000)
        Call Core.AccountValidator.RefreshDashboard()
    End Sub

    Private Sub ClearButton_Click(sender As Object, e As EventArgs) Handles ClearButton.Click
        AccountsListView.Items.Clear()
    End Sub

    Private Sub StatusGroupBox_Enter(sender As Object, e As EventArgs) Handles StatusGroupBox.Enter

    End Sub


End Class
