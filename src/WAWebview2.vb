Imports Microsoft.Web.WebView2.WinForms

''' <summary>
''' The program's WhatsApp Web client: a browser with its own data folder for one account.
''' </summary>
Public Class WAWebview2
    Inherits WebView2

    ''' <summary>A message that arrived in WhatsApp, raised on the UI thread.</summary>
    Public Event MessageReceived(chatId As String, message As ReceivedMsg)

    Public Sub Initialize(accountName As String)
    End Sub

    Public Function IsWAPILoggedIn() As Boolean
        Return False
    End Function

    Public Function GetMyNumber() As String
        Return ""
    End Function

    Public Async Function GetAllContact() As Task(Of List(Of whatsAppContactModel))
        Return New List(Of whatsAppContactModel)
    End Function

    Public Async Function GetAllGroups() As Task(Of List(Of WhatsAppGroupModel))
        Return New List(Of WhatsAppGroupModel)
    End Function

    Public Async Function SendMessage(chatId As String, text As String, Optional buttons As List(Of ClsButtonModel) = Nothing) As Task(Of Boolean)
        Return False
    End Function

    Public Async Function SendFile(chatId As String, filePath As String, caption As String, Optional buttons As List(Of ClsButtonModel) = Nothing) As Task(Of Boolean)
        Return False
    End Function
End Class
