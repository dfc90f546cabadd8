Imports System.IO
Imports CsvHelper
Imports CsvHelper.Configuration
Imports App.Resources
Imports Core

''' <summary>
''' Lists received messages and acts on the rows of MessageList. The export menu item copies the
''' rows into ReceivedMsg records and writes them to a CSV file with CsvHelper. The clear menu item
''' empties the list, and double-clicking a row opens a FrmReceivedMessage filled from that row.
''' Pressing the export button opens the context menu, and closing the window only hides it, so this
''' instance and its rows stay alive.
''' </summary>
Public Class FrmReceived
    'MenuReceivedMsg 
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMenuItem.Click
        ' An empty list exits before any dialog opens, so no empty file is written.
        If MessageList.Items.Count = 0 Then
            Exit Sub
        End If

        Dim lsReceivedMsg As New List(Of ReceivedMsg)
        ' Only the first three sub-items are copied, so the type column never reaches the file.
        For Each lsitem In MessageList.Items
            lsReceivedMsg.Add(New ReceivedMsg With {
                              .ReceivedDate = lsitem.Subitems(0).Text,
                              .Sender = lsitem.Subitems(1).Text,
                              .Message = lsitem.Subitems(2).Text}
                              )
        Next

        Dim savefile As New SaveFileDialog
        savefile.Filter = StringTable.GetString127()
        savefile.FileName = StringTable.GetCachedString1202()
        If savefile.ShowDialog = DialogResult.OK Then
            Dim CsvWriter = New StreamWriter(savefile.FileName)
            Dim csvConfig = New CsvConfiguration(Globalization.CultureInfo.InvariantCulture)
            With csvConfig
                ' Every field is quoted, so commas or line breaks inside a message stay within one
                ' field.
                .ShouldQuote = Function() True
            End With
            Using WriteData = New CsvHelper.CsvWriter(CsvWriter, csvConfig, False)
                WriteData.WriteRecords(lsReceivedMsg)
            End Using
            CsvWriter.Close()
            CsvWriter.Dispose()
        End If

    End Sub

    Private Sub ClearMenuItem_Click(sender As Object, e As EventArgs) Handles ClearMenuItem.Click
        MessageList.Items.Clear()
    End Sub


    Private Sub FrmReceived_Load(sender As Object, e As EventArgs) Handles Me.Load

        ThemeColors.ApplyTheme(Me)
    End Sub

    Private Sub MessageList_DoubleClick(sender As Object, e As EventArgs) Handles MessageList.DoubleClick
        Try
            If MessageList.SelectedItems.Count > 0 Then

                ' A row whose first cell equals this StringTable value opens no detail window.
                If MessageList.SelectedItems(0).Text <> StringTable.GetString55() Then
                    Dim receivedMessageForm As New FrmReceivedMessage()
                    receivedMessageForm.LblContactName.Text = MessageList.SelectedItems(0).SubItems(1).Text
                    receivedMessageForm.LblPhoneNumber.Text = Split(CStr(MessageList.SelectedItems(0).Tag), "@")(0)
                    receivedMessageForm.txtMessage.Text = MessageList.SelectedItems(0).SubItems(2).Text
                    receivedMessageForm.LblDate.Text = MessageList.SelectedItems(0).Text
                    ' The row's Tag is passed on unchanged.
                    receivedMessageForm.WhatsAppID = MessageList.SelectedItems(0).Tag
                    receivedMessageForm.Show()

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                   Application.ProductName)
        End Try
    End Sub

    Private Sub FrmReceived_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the user's close and hiding instead keeps the form usable for a later Show;
        ' an application exit or shutdown closes it.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub ExportButton_MouseDown(sender As Object, e As MouseEventArgs) Handles ExportButton.MouseDown
        ' The menu opens on any mouse button press, at the pointer position relative to the
        ' button.
        ContextMenu.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click

    End Sub
End Class
