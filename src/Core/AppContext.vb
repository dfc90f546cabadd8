Imports System.Collections.Specialized
Imports System.Net
Imports System.Text
Imports LordaNia
Imports Newtonsoft.Json.Linq

Namespace Global.Core
''' <summary>
''' The licence and the client's details. Every check asks the maker's licence server at the
''' address that the settings name (LicenseServer) and keeps its answer here; nothing here grants a
''' licence on its own, and a server that can't be reached leaves the licence off.
''' </summary>
Module AppContext
    Public Message As String
    Public ReadOnly BuildTag As String = My.Application.Info.Version.ToString()
    Public ClientData As Dictionary(Of String, Object)
    Public ResellerData As Dictionary(Of String, Object)
    Public RemoteConfig As Dictionary(Of String, Object)
    Public License As Boolean
    Public Trylicense As Boolean
    Public notrynextrelease As Boolean
    Public Status As Integer
    Public IsDefault As Boolean
    Public LicenseDays As Integer
    Public Expiry As String = ""
    Public errordays, errormsg As String
    Public clientName, phoneNumber, emailaddress, city, countryname As String

    Public Function getversion() As String
        Return My.Application.Info.Version.ToString()
    End Function

    ''' <summary>
    ''' Posts the fields to one of the server's actions and returns its JSON answer.
    ''' </summary>
    Private Function AskServer(action As String, fields As NameValueCollection) As JObject
        Using web As New WebClient()
            Return JObject.Parse(Encoding.UTF8.GetString(web.UploadValues(My.Settings.LicenseServer & action, fields)))
        End Using
    End Function

    ''' <summary>
    ''' Checks a complete key: License tells whether the server accepts it; otherwise errordays and
    ''' errormsg say why.
    ''' </summary>
    Public Sub ValidateLicenseKey(key As String)
        License = False
        Try
            Dim answer = AskServer("validate", New NameValueCollection From {{"key", key}})
            License = answer.Value(Of Boolean)("valid")
            errordays = answer.Value(Of String)("days")
            errormsg = answer.Value(Of String)("message")
        Catch ex As Exception
            errordays = ""
            errormsg = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Sends the activation. Trylicense tells that the server answered, Status is its verdict
    ''' (1: activated).
    ''' </summary>
    Public Sub ActivateLicense(key As String, company As String, phone As String, email As String, place As String, country As String)
        Trylicense = False
        Status = 0
        Try
            Dim answer = AskServer("activate", New NameValueCollection From {{"key", key}, {"company", company}, {"phone", phone}, {"email", email}, {"city", place}, {"country", country}})
            Trylicense = True
            Status = answer.Value(Of Integer)("status")
            errormsg = answer.Value(Of String)("message")
        Catch ex As Exception
            errormsg = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Reads the licence of an activated key: IsDefault tells that it holds, LicenseDays and Expiry
    ''' how long.
    ''' </summary>
    Public Sub VerifyLicenseKey(key As String)
        ReadLicense(New NameValueCollection From {{"key", key}})
    End Sub

    ''' <summary>
    ''' Asks the server again for the licence of this installation.
    ''' </summary>
    Public Sub CheckLicense()
        ReadLicense(New NameValueCollection From {{"key", AppState.ProductKey}})
    End Sub

    Private Sub ReadLicense(fields As NameValueCollection)
        Try
            Dim answer = AskServer("license", fields)
            IsDefault = answer.Value(Of Boolean)("valid")
            LicenseDays = answer.Value(Of Integer)("days")
            Expiry = If(answer.Value(Of String)("expiry"), "")
        Catch ex As Exception
            IsDefault = False
            errormsg = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the client's details and the reseller's settings; on failure both stay Nothing.
    ''' </summary>
    Public Sub GetClientInfo()
        ClientData = Nothing
        ResellerData = Nothing
        Dim answer = AskServer("client", New NameValueCollection)
        ClientData = answer("client")?.ToObject(Of Dictionary(Of String, Object))()
        ResellerData = answer("reseller")?.ToObject(Of Dictionary(Of String, Object))()
        RemoteConfig = answer("config")?.ToObject(Of Dictionary(Of String, Object))()
        If ClientData IsNot Nothing Then
            clientName = CStr(ClientData("name"))
            phoneNumber = CStr(ClientData("phone"))
            emailaddress = CStr(ClientData("email"))
            city = CStr(ClientData("city"))
            countryname = CStr(ClientData("country"))
        End If
    End Sub
End Module
End Namespace
