' Stand-in for the maker's licence server, which can't be had. It has issued no key, so it refuses
' every key, activation and licence that it is asked about, and says why from what it was sent.
' Start: LicenseServer.exe <port>; it listens on http://127.0.0.1:<port>/ for the actions that
' Core.AppContext posts (validate, activate, license, client).
Imports System.Collections.Specialized
Imports System.Net
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json

Public Module Program
    Sub Main(args As String())
        Dim listener = Start(CInt(args(0)))
        Console.WriteLine("Licence server stand-in listening on " & listener.Prefixes.First())
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts listening on the local port and answers requests until the listener is stopped.</summary>
    Public Function Start(port As Integer) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Task.Run(Sub() Serve(listener))
        Return listener
    End Function

    Private Sub Serve(listener As HttpListener)
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When Not listener.IsListening
                Return
            End Try
            Dim action = context.Request.Url.AbsolutePath.Trim("/"c)
            Dim fields As NameValueCollection
            Using reader As New StreamReader(context.Request.InputStream)
                fields = Web.HttpUtility.ParseQueryString(reader.ReadToEnd())
            End Using
            Dim body = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(Answer(action, fields)))
            Console.WriteLine(action & " " & fields.ToString() & " -> " & Encoding.UTF8.GetString(body))
            context.Response.ContentType = "application/json"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>The refusal for one action, with the reason drawn from the fields sent.</summary>
    Private Function Answer(action As String, fields As NameValueCollection) As Object
        Dim key = fields("key")
        Dim reason = If(String.IsNullOrEmpty(key), "no key was sent", "key " & key & " was not issued by this server")
        Select Case action
            Case "validate"
                Return New With {.valid = False, .days = 0, .message = reason}
            Case "activate"
                Dim missing = {"company", "country", "phone", "city", "email"}.Where(Function(n) String.IsNullOrEmpty(fields(n))).ToArray()
                If missing.Length > 0 Then reason = "missing " & String.Join(", ", missing)
                Return New With {.status = 0, .message = "activation refused: " & reason}
            Case "license"
                Return New With {.valid = False, .days = 0, .expiry = "", .message = reason}
            Case "client"
                Return New With {.client = CObj(Nothing), .reseller = CObj(Nothing), .config = CObj(Nothing), .message = "no client is registered for this installation"}
            Case Else
                Return New With {.message = "unknown action " & action}
        End Select
    End Function
End Module
