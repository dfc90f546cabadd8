''' <summary>
''' One received message in full: the sender, the number, the date, the message and the chat's
''' WhatsApp id.
''' </summary>
Public Class FrmReceivedMessage
    Inherits Form
    Public WhatsAppID As String
    Friend LblContactName As New Label
    Friend LblPhoneNumber As New Label
    Friend LblDate As New Label
    Friend txtMessage As New TextBox

    Public Sub New()
        Dim captions = {"Sender", "Number", "Date"}
        Dim values = {LblContactName, LblPhoneNumber, LblDate}
        For i = 0 To 2
            Controls.Add(New Label With {.Text = captions(i), .Location = New Point(12, 12 + 26 * i), .AutoSize = True})
            values(i).SetBounds(90, 12 + 26 * i, 310, 20)
        Next
        Controls.AddRange(values)
        txtMessage.Multiline = True
        txtMessage.ReadOnly = True
        txtMessage.ScrollBars = ScrollBars.Vertical
        txtMessage.SetBounds(12, 92, 388, 140)
        Controls.Add(txtMessage)
        ClientSize = New Size(414, 246)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Received message"
    End Sub
End Class
