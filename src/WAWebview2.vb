Imports System.IO
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' The program's WhatsApp Web client: a browser with its own data folder for one account. It puts a
''' small helper object (WAH) into every WhatsApp Web page and asks it through scripts whose string
''' arguments go through AppState.EncodeForJavaScript; the answers are JSON. Sends run in the page
''' after the script returns, so they go through WAH.start (a ticket) and WAH.result (its outcome).
''' </summary>
Public Class WAWebview2
    Inherits WebView2

    ''' <summary>A message that arrived in WhatsApp, raised on the UI thread.</summary>
    Public Event MessageReceived(chatId As String, message As ReceivedMsg)

    Private Const Helper As String = "window.WAH={r:{},n:0,q:[]," &
        "m:function(x){return window.require(x)},c:function(){return this.m('WAWebCollections')}," &
        "u:function(){try{return this.m('WAWebUserPrefsMeUser').getMaybeMeUser()}catch(e){return null}}," &
        "loggedIn:function(){return !!this.u()},me:function(){var u=this.u();return u?u.user:''}," &
        "contacts:function(){return this.c().Contact.getModelsArray().map(function(x){var i=x.id;return {id:{_serialized:i._serialized,server:i.server,user:i.user}," &
        "name:x.name,shortName:x.shortName,formattedName:x.formattedName,displayName:x.displayName,isMe:!!x.isMe,isUser:!!x.isUser,isWAContact:!!x.isWAContact,isBusiness:!!x.isBusiness,isEnterprise:!!x.isEnterprise}})}," &
        "groups:function(){return this.c().Chat.getModelsArray().filter(function(x){return x.id.server=='g.us'}).map(function(x){return {id:x.id._serialized,name:x.formattedTitle}})}," &
        "chat:function(i){return this.m('WAWebFindChatAction').findOrCreateLatestChat(this.m('WAWebWidFactory').createWid(i)).then(function(r){return r.chat})}," &
        "text:function(s,b){b=JSON.parse(b);return b.length?s+'\n\n'+b.map(function(x){return x.title+': '+x.payload}).join('\n'):s}," &
        "sendText:function(i,s,b){var t=this;return t.chat(i).then(function(c){return t.m('WAWebSendTextMsgChatAction').sendTextMsgToChat(c,t.text(s,b))})}," &
        "sendFile:function(i,p,y,d,s,b){var t=this,a=atob(d),u=new Uint8Array(a.length);for(var k=0;k<a.length;k++)u[k]=a.charCodeAt(k);" &
        "var f=new File([u],p.split(/[\\/]/).pop(),{type:y});return t.chat(i).then(function(c){var mc=new (t.m('WAWebMediaCollection'))();" &
        "return mc.processAttachments([{file:f}],1,c).then(function(){return mc.getModelsArray()[0].sendToChat(c,{caption:t.text(s,b)})})})}," &
        "start:function(f){var t=this,k=++t.n,a=[].slice.call(arguments,1);Promise.resolve().then(function(){return t[f].apply(t,a)}).then(function(){t.r[k]=true},function(){t.r[k]=false});return k}," &
        "result:function(k){var v=this.r[k];delete this.r[k];return v===undefined?null:v}," &
        "newMessages:function(){var t=this;if(!t.h&&t.u()){t.h=1;t.c().Msg.on('add',function(x){if(x.isNewMsg&&!x.id.fromMe)" &
        "t.q.push({chatId:x.id.remote._serialized,sender:x.notifyName||x.from.user,text:x.body||x.caption||'',time:x.t})})}return t.q.splice(0)}};"

    Private Shared ReadOnly Lenient As New JsonSerializerSettings With {.NullValueHandling = NullValueHandling.Ignore}
    Private WithEvents Poll As New Timer With {.Interval = 2000}
    Private polling As Boolean

    ''' <summary>Gives the browser the account's own data folder and opens WhatsApp Web in it.</summary>
    Public Async Sub Initialize(accountName As String)
        Try
            Dim env = Await CoreWebView2Environment.CreateAsync(Nothing, ClsSpecialDirectories.GetAccountFolder() & "\" & accountName)
            Await EnsureCoreWebView2Async(env)
            Await CoreWebView2.AddScriptToExecuteOnDocumentCreatedAsync(Helper)
            CoreWebView2.Navigate("https://web.whatsapp.com/")
            Poll.Start()
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Public Function IsWAPILoggedIn() As Boolean
        Return RunNow(Js("loggedIn")) = "true"
    End Function

    Public Function GetMyNumber() As String
        Return If(JsonConvert.DeserializeObject(Of String)(RunNow(Js("me"))), "")
    End Function

    Public Async Function GetAllContact() As Task(Of List(Of whatsAppContactModel))
        Return ParseList(Of whatsAppContactModel)(Await RunAsync(Js("contacts")))
    End Function

    Public Async Function GetAllGroups() As Task(Of List(Of WhatsAppGroupModel))
        Return ParseList(Of WhatsAppGroupModel)(Await RunAsync(Js("groups")))
    End Function

    ''' <summary>Sends the text to the chat; buttons follow it as lines "title: payload".</summary>
    Public Async Function SendMessage(chatId As String, text As String, Optional buttons As List(Of ClsButtonModel) = Nothing) As Task(Of Boolean)
        Return Await Perform(Js("start", "sendText", chatId, text, JsonConvert.SerializeObject(If(buttons, New List(Of ClsButtonModel)))))
    End Function

    Public Async Function SendFile(chatId As String, filePath As String, caption As String, Optional buttons As List(Of ClsButtonModel) = Nothing) As Task(Of Boolean)
        Dim data = Convert.ToBase64String(File.ReadAllBytes(filePath))
        Return Await Perform(Js("start", "sendFile", chatId, filePath, System.Web.MimeMapping.GetMimeMapping(filePath), data, caption, JsonConvert.SerializeObject(If(buttons, New List(Of ClsButtonModel)))))
    End Function

    ''' <summary>
    ''' The answer of a script that returns a list, as the models; an empty list when the page gave
    ''' none ("null": not signed in or not ready). Null fields keep the model's defaults.
    ''' </summary>
    Public Shared Function ParseList(Of T)(answer As String) As List(Of T)
        Return If(JsonConvert.DeserializeObject(Of List(Of T))(answer, Lenient), New List(Of T))
    End Function

    ''' <summary>A call of the helper, each argument a JavaScript string.</summary>
    Private Shared Function Js(method As String, ParamArray args() As String) As String
        Return "WAH." & method & "(" & String.Join(",", args.Select(Function(a) """" & Core.AppState.EncodeForJavaScript(a) & """")) & ")"
    End Function

    Private Async Function RunAsync(script As String) As Task(Of String)
        If CoreWebView2 Is Nothing Then Return "null"
        Return Await CoreWebView2.ExecuteScriptAsync(script)
    End Function

    ''' <summary>
    ''' Runs a script and waits for its answer, letting the window's messages run meanwhile (the
    ''' browser answers through them); "null" with no page or no answer within 10 seconds.
    ''' </summary>
    Private Function RunNow(script As String) As String
        If CoreWebView2 Is Nothing Then Return "null"
        Dim answer = CoreWebView2.ExecuteScriptAsync(script)
        Dim limit = Now.AddSeconds(10)
        Do Until answer.IsCompleted OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return If(answer.Status = TaskStatus.RanToCompletion, answer.Result, "null")
    End Function

    ''' <summary>Starts a send in the page, then asks for its outcome until there is one (a minute at most).</summary>
    Private Async Function Perform(script As String) As Task(Of Boolean)
        Dim ticket = Await RunAsync(script)
        If ticket = "null" Then Return False
        For i = 1 To 240
            Dim outcome = Await RunAsync(Js("result", ticket))
            If outcome <> "null" Then Return outcome = "true"
            Await Task.Delay(250)
        Next
        Return False
    End Function

    ''' <summary>Hands the page's new incoming messages on, one MessageReceived each.</summary>
    Private Async Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        If polling Then Return
        polling = True
        Try
            For Each m In ParseList(Of JObject)(Await RunAsync(Js("newMessages")))
                Dim received = DateTimeOffset.FromUnixTimeSeconds(m.Value(Of Long)("time")).LocalDateTime.ToString()
                RaiseEvent MessageReceived(m.Value(Of String)("chatId"), New ReceivedMsg With {.ReceivedDate = received, .Sender = m.Value(Of String)("sender"), .Message = m.Value(Of String)("text")})
            Next
        Finally
            polling = False
        End Try
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Poll.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
