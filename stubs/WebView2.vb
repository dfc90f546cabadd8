' Stand-in for Microsoft.Web.WebView2 (the WebView2 control and its CoreWebView2), which cannot run
' under Mono. It runs no JavaScript: it plays WhatsApp Web for WAWebview2's scripts, answering the calls
' "Helper.method(args)" of a helper object that a script given to AddScriptToExecuteOnDocumentCreatedAsync
' defines ("window.Helper="), once the page is web.whatsapp.com. All it answers comes from a data folder:
' the one that the environment variable WHATSAPP_STANDIN_DIR names (read at each call), in it one folder an
' account, named like the last part of the account's browser data folder (the main account: main-account):
'   state.json     {"loggedIn": true, "me": "15550000001"}        missing or loggedIn false: logged out
'   contacts.json  [{"id": {"_serialized": "15550000002@c.us", "server": "c.us", "user": "15550000002"},
'                    "formattedName": "Ann", "isUser": true, "isMe": false}, ...]  (whatsAppContactModel)
'   groups.json    [{"id": "120363000000000001@g.us", "name": "Team"}, ...]
'   outbox.jsonl   every send appended as a line: {"chatId","text","buttons"} or
'                  {"chatId","file","bytes","caption","buttons"}, buttons [{"type","title","payload"}];
'                  a send goes to "digits@c.us" or a group of groups.json, else it fails
'   inbox.jsonl    incoming messages, a line each: {"chatId","sender","text","time"} (time ISO, missing:
'                  now); each line is delivered once, inbox.delivered counts the lines delivered
Imports System.IO
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace Global.Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits System.Windows.Forms.Control

        Public ReadOnly Property CoreWebView2 As Core.CoreWebView2

        Public Function EnsureCoreWebView2Async(Optional environment As Core.CoreWebView2Environment = Nothing) As Task
            If _CoreWebView2 Is Nothing Then _CoreWebView2 = New Core.CoreWebView2(If(environment, Core.CoreWebView2Environment.CreateAsync().Result))
            Return Task.CompletedTask
        End Function
    End Class
End Namespace

Namespace Global.Microsoft.Web.WebView2.Core
    Public Class CoreWebView2Environment
        Public ReadOnly Property UserDataFolder As String

        Public Shared Function CreateAsync(Optional browserExecutableFolder As String = Nothing, Optional userDataFolder As String = Nothing) As Task(Of CoreWebView2Environment)
            If userDataFolder IsNot Nothing Then Directory.CreateDirectory(userDataFolder)
            Return Task.FromResult(New CoreWebView2Environment With {._UserDataFolder = If(userDataFolder, "")})
        End Function
    End Class

    Public Class CoreWebView2
        Private ReadOnly account As String
        Private ReadOnly helpers As New List(Of String)
        Private ReadOnly results As New Dictionary(Of String, Object)
        Private tickets As Integer
        Public ReadOnly Property Source As String = "about:blank"

        Friend Sub New(environment As CoreWebView2Environment)
            account = environment.UserDataFolder.Split("\"c, "/"c).LastOrDefault(Function(p) p <> "")
        End Sub

        Public Sub Navigate(uri As String)
            _Source = uri
        End Sub

        Public Function AddScriptToExecuteOnDocumentCreatedAsync(javaScript As String) As Task(Of String)
            helpers.AddRange(Regex.Matches(javaScript, "window\.(\w+)\s*=").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
            Return Task.FromResult(helpers.Count.ToString())
        End Function

        ''' <summary>The answer as JSON, "null" where the page would throw (no helper, not signed in).</summary>
        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            Dim m = Regex.Match(javaScript, "^\s*(\w+)\.(\w+)\(([\s\S]*)\)\s*;?\s*$")
            If Not m.Success OrElse Not helpers.Contains(m.Groups(1).Value) OrElse New Uri(Source).Host <> "web.whatsapp.com" Then Return Task.FromResult("null")
            Dim args = JArray.Parse("[" & m.Groups(3).Value & "]").Select(Function(a) a.ToString()).ToList()
            Return Task.FromResult(JsonConvert.SerializeObject(Answer(m.Groups(2).Value, args)))
        End Function

        Private Function Answer(method As String, a As List(Of String)) As Object
            Dim state = Read("state.json")
            Dim loggedIn = state IsNot Nothing AndAlso state.Value(Of Boolean)("loggedIn")
            If method = "loggedIn" Then Return loggedIn
            If Not loggedIn Then Return Nothing
            Select Case method
                Case "me" : Return state.Value(Of String)("me")
                Case "contacts", "groups" : Return If(Read(method & ".json"), New JArray)
                Case "newMessages" : Return Incoming()
                Case "start"
                    tickets += 1
                    results(tickets.ToString()) = If(Answer(a(0), a.Skip(1).ToList()), False)
                    Return tickets
                Case "result"
                    Dim r As Object = Nothing
                    If results.TryGetValue(a(0), r) Then results.Remove(a(0))
                    Return r
                Case "sendText" : Return Send(New JObject From {{"chatId", a(0)}, {"text", a(1)}, {"buttons", JArray.Parse(a(2))}})
                Case "sendFile" : Return Send(New JObject From {{"chatId", a(0)}, {"file", a(1)}, {"bytes", Convert.FromBase64String(a(3)).Length}, {"caption", a(4)}, {"buttons", JArray.Parse(a(5))}})
            End Select
            Return Nothing
        End Function

        Private Function Send(entry As JObject) As Boolean
            Dim chat = entry.Value(Of String)("chatId")
            Dim groups = If(Read("groups.json"), New JArray)
            If Not Regex.IsMatch(chat, "^\d+@c\.us$") AndAlso Not groups.Any(Function(g) g.Value(Of String)("id") = chat) Then Return False
            File.AppendAllText(PathOf("outbox.jsonl"), entry.ToString(Formatting.None) & vbLf)
            Return True
        End Function

        Private Function Incoming() As JArray
            Dim inbox = PathOf("inbox.jsonl"), mark = PathOf("inbox.delivered")
            Dim lines = If(File.Exists(inbox), File.ReadAllLines(inbox).Where(Function(l) l.Trim() <> "").ToArray(), {})
            Dim done = If(File.Exists(mark), CInt(File.ReadAllText(mark)), 0)
            If lines.Length > done Then File.WriteAllText(mark, lines.Length.ToString())
            Return New JArray(lines.Skip(done).Select(Function(l)
                                                          Dim o = JObject.Parse(l)
                                                          o("time") = If(o("time") Is Nothing, DateTimeOffset.Now, New DateTimeOffset(o.Value(Of DateTime)("time"))).ToUnixTimeSeconds()
                                                          Return o
                                                      End Function))
        End Function

        Private Function PathOf(name As String) As String
            Return Path.Combine(If(Environment.GetEnvironmentVariable("WHATSAPP_STANDIN_DIR"), ""), If(account, ""), name)
        End Function

        Private Function Read(name As String) As JToken
            Dim file = PathOf(name)
            If Environment.GetEnvironmentVariable("WHATSAPP_STANDIN_DIR") = "" OrElse Not IO.File.Exists(file) Then Return Nothing
            Return JToken.Parse(IO.File.ReadAllText(file))
        End Function
    End Class
End Namespace
