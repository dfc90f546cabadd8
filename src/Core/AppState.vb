Imports LordaNia
Imports PhoneNumbers
Imports System.IO
Imports MetroFramework.Forms
Imports MetroFramework
Imports System.Collections.Generic
Imports Newtonsoft.Json
Imports System.Media
Imports System.Net.NetworkInformation
Imports System.Management
Imports App.Resources

Namespace Global.Core
Module AppState
    Public CurrentUser As LordaNia.UserDetails = New LordaNia.UserDetails()
    Public ProductKey As String
    Public TrialTicks As Long
    Public RetryCount As Integer
    Public IsRegistered As Boolean
    Public IsActivated As Boolean
    Public IsOnline As Boolean
    Public UserName As String
    Public UserEmail As String
    Public FailureCount As Integer = 0
    Public SuccessCount As Integer = 0
    Public IsBusy As Boolean
    Public IsConnected As Boolean
    Public IsPaused As Boolean
    Public IsLoggedIn As Boolean
    Public SessionToken As String
    Public RefreshToken As String
    Public IsInitialized As Boolean = False
    Public PageIndex As Integer
    Public IsShuttingDown As Boolean = False
    Public LocalKey As String = StringTable.GetString55()
    Public LastMessage, ReplacementText, StatusText, ClientId, HostName, OutputFileName, CachedPayload As String
    Public SerialNumber As String = StringTable.GetString55()
    Public MachineGuid As String = StringTable.GetString55()
    Public ComputerId, BuildNumber, RegionCode As String
    Public IsDebugMode As Boolean
    Public SyncInterval As Integer = 0
    Public VersionLabel, ApiEndpoint, ServerHost, ConnectionLabel As String
    Public MaxItems, MinItems As Integer
    Public AppTitle As String
    Public WidthLimit, HeightLimit As Integer
    Public ApiKey, ServerPath As String

    Public Sub ResetState()
        FailureCount = 0
        SuccessCount = 0
        IsBusy = False
        IsConnected = False
        SessionToken = StringTable.GetString55()
        RefreshToken = StringTable.GetString55()
        IsInitialized = False
        PageIndex = 0
        IsShuttingDown = False
        LocalKey = StringTable.GetString55()
        LastMessage = StringTable.GetString55()
        ReplacementText = StringTable.GetString55()
        StatusText = StringTable.GetString55()
        ClientId = StringTable.GetString55()
        HostName = StringTable.GetString55()
        OutputFileName = StringTable.GetString55()
    End Sub
    Structure KeyValidation
        Public IsValid As Boolean
        Public KeyValue As String
    End Structure
    Function ParseKey(ByVal m As String) As KeyValidation
        Dim n As KeyValidation
        n = New KeyValidation
        If m.StartsWith(StringTable.GetString1473()) Then
            m = m.Replace(StringTable.GetString126(), StringTable.GetString55())
            m = m.Replace(StringTable.GetString1473(), StringTable.GetString55())
            m = m.Replace(StringTable.GetString509(), StringTable.GetString55())
            m = m.Replace(StringTable.CachedString996(), StringTable.GetString55())
            m = m.Replace(StringTable.GetString1881(), StringTable.GetString55())
            m = m.Replace(StringTable.GetString520(), StringTable.GetString55())
            m = m.Replace(StringTable.GetString662(), StringTable.GetString55())

        End If
        If IsNumeric(m) Then
            If m.Length > 5 And m.Length < 27 Then
                n.IsValid = True
                n.KeyValue = m
                Return n

            Else
                n.IsValid = False
                n.KeyValue = m
            End If
        Else
            n.IsValid = False
            n.KeyValue = m
        End If

        Return n
    End Function

    Public Sub AppendTextSafe(ByVal n As TextBox, ByVal o As String)

        On Error Resume Next

        If n.InvokeRequired Then
            n.Invoke(New TextAppendDelegate(AddressOf AppendTextSafe), New Object() {n, o})
        Else
            n.AppendText(o)
        End If

    End Sub

    Delegate Sub TextAppendDelegate(ByVal p As TextBox, ByVal o As String)
    Public Function BuildRandomId() As String
        Randomize()
        Return StringTable.GetString2067() &
        Now.ToString(StringTable.GetString2068()) &
        Int(Rnd() * 10) &
        Int(Rnd() * 10) &
        Int(Rnd() * 10) &
        Int(Rnd() * 10) &
        Int(Rnd() * 10) &
        Int(Rnd() * 10) & Int(Rnd() * 10)
    End Function

    Public Function WriteTempSettingsFile() As String
        Dim m As String
        m = ImageResources.ReportTemplate()
        m = m.Replace(StringTable.GetCachedString1311(), ReplacementText)
        m = m.Replace(StringTable.GetString2069(), LastMessage)
        m = m.Replace(StringTable.GetString2070(), MaxItems)
        m = m.Replace(StringTable.GetString2071(), MinItems)
        m = m.Replace(StringTable.GetString2072(), ClientId)
        m = m.Replace(StringTable.GetString2073(), ComputerId)
        m = m.Replace(StringTable.GetString2074(), AppTitle)
        Dim o As StreamWriter
        Randomize()
        OutputFileName = Now.ToString(StringTable.GetString2068()) & Int(Rnd() * 99999) & StringTable.GetCachedString1288()
        Try
            o = New StreamWriter(Path.GetTempPath + OutputFileName)
            o.Write(m)
            o.Close()
        Catch n As Exception
            Return StringTable.GetString55()
        End Try

        Return Path.GetTempPath + OutputFileName

    End Function

    Public Sub HideFormBorder(ByRef m As Form)
        m.FormBorderStyle = Windows.Forms.FormBorderStyle.None
    End Sub

    Public Function ReadMachineSetting() As String
        Dim m As String
        m = GetSetting(Application.ProductName, StringTable.GetString2075(), StringTable.GetString2076(), StringTable.GetString55())
        Dim n As String = NetworkInterface.GetAllNetworkInterfaces().Skip(1).FirstOrDefault()?.GetPhysicalAddress().ToString()
        Return m
    End Function

    Public Function ToCharCodeString(ByVal m As String) As String
        Dim n As Char
        Dim o As String = StringTable.GetString55()
        For Each n In m
            o = o & AscW(n)
        Next n
        Return o
    End Function

    Public Function GetEncodedMachineId() As String
        Return ToCharCodeString(ReadMachineSetting())
    End Function


    <Obsolete>
    Public Function GetTrialTicks() As Long
        Return StringTable.GetString2077()
    End Function

    <Obsolete>
    Public Function EncryptText(ByVal m As String) As String
        Dim n As String = StringTable.GetString2078()
        Dim o As String = StringTable.GetString2079()
        Dim p As String = StringTable.GetString2080()
        Dim q As Integer = 2
        Dim r As String = StringTable.GetString2081()
        Dim s As Integer = 256
        Dim t As Byte() = System.Text.Encoding.ASCII.GetBytes(r)
        Dim u As Byte() = System.Text.Encoding.ASCII.GetBytes(o)
        Dim v As Byte() = System.Text.Encoding.UTF8.GetBytes(m)
        Dim w As Byte() = New Security.Cryptography.PasswordDeriveBytes(n, u, p, q).GetBytes(s \ 8)
        Dim x As Security.Cryptography.ICryptoTransform = New Security.Cryptography.RijndaelManaged() With {.Mode = Security.Cryptography.CipherMode.CBC}.CreateEncryptor(w, t)
        Dim y As IO.MemoryStream = New IO.MemoryStream()
        Dim ab As Security.Cryptography.CryptoStream = New Security.Cryptography.CryptoStream(y, x, Security.Cryptography.CryptoStreamMode.Write)
        ab.Write(v, 0, v.Length)
        ab.FlushFinalBlock()
        Dim z As Byte() = y.ToArray()
        y.Close()
        ab.Close()
        Return Convert.ToBase64String(z)
    End Function

    <Obsolete>
    Public Function DecryptBase64Text(ByVal m As String) As String
        Dim n As String = StringTable.GetString2078()
        Dim o As String = StringTable.GetString2079()
        Dim p As String = StringTable.GetString2080()
        Dim q As Integer = 2
        Dim r As String = StringTable.GetString2081()
        Dim s As Integer = 256
        Dim t As Byte() = System.Text.Encoding.ASCII.GetBytes(r)
        Dim u As Byte() = System.Text.Encoding.ASCII.GetBytes(o)
        Dim v As Byte() = Convert.FromBase64String(m)
        Dim w As Byte() = New Security.Cryptography.PasswordDeriveBytes(n, u, p, q).GetBytes(s \ 8)
        Dim x As Security.Cryptography.ICryptoTransform = New Security.Cryptography.RijndaelManaged() With {.Mode = Security.Cryptography.CipherMode.CBC}.CreateDecryptor(w, t)
        Dim y As IO.MemoryStream = New IO.MemoryStream(v)
        Dim z As Security.Cryptography.CryptoStream = New Security.Cryptography.CryptoStream(y, x, Security.Cryptography.CryptoStreamMode.Read)
        Dim aa As Byte() = New Byte(v.Length - 1) {}
        Dim ab As Integer = z.Read(aa, 0, aa.Length)
        y.Close()
        z.Close()
        Return System.Text.Encoding.UTF8.GetString(aa, 0, ab)
    End Function

    <Obsolete>
    Public Function DecryptWithAltKey(ByVal m As String) As String
        Dim n As String = StringTable.GetString2082()
        Dim o As String = StringTable.GetString2083()
        Dim p As String = StringTable.GetString2080()
        Dim q As Integer = 2
        Dim r As String = StringTable.GetString2081()
        Dim s As Integer = 256
        Dim t As Byte() = System.Text.Encoding.ASCII.GetBytes(r)
        Dim u As Byte() = System.Text.Encoding.ASCII.GetBytes(o)
        Dim v As Byte() = Convert.FromBase64String(m)
        Dim w As Byte() = New Security.Cryptography.PasswordDeriveBytes(n, u, p, q).GetBytes(s \ 8)
        Dim x As Security.Cryptography.ICryptoTransform = New Security.Cryptography.RijndaelManaged() With {.Mode = Security.Cryptography.CipherMode.CBC}.CreateDecryptor(w, t)
        Dim y As IO.MemoryStream = New IO.MemoryStream(v)
        Dim z As Security.Cryptography.CryptoStream = New Security.Cryptography.CryptoStream(y, x, Security.Cryptography.CryptoStreamMode.Read)
        Dim aa As Byte() = New Byte(v.Length - 1) {}
        Dim ab As Integer = z.Read(aa, 0, aa.Length)
        y.Close()
        z.Close()
        Return System.Text.Encoding.UTF8.GetString(aa, 0, ab)
    End Function

    <Obsolete>
    Public Function DecryptLegacy(ByVal m As String) As String
        Dim n As String = StringTable.GetString2084()
        Dim o As String = StringTable.GetString2079()
        Dim p As String = StringTable.GetString2080()
        Dim q As Integer = 2
        Dim r As String = StringTable.GetString2081()
        Dim s As Integer = 256
        Dim t As Byte() = System.Text.Encoding.ASCII.GetBytes(r)
        Dim u As Byte() = System.Text.Encoding.ASCII.GetBytes(o)
        Dim v As Byte() = Convert.FromBase64String(m)
        Dim w As Byte() = New Security.Cryptography.PasswordDeriveBytes(n, u, p, q).GetBytes(s \ 8)
        Dim x As Security.Cryptography.ICryptoTransform = New Security.Cryptography.RijndaelManaged() With {.Mode = Security.Cryptography.CipherMode.CBC}.CreateDecryptor(w, t)
        Dim y As IO.MemoryStream = New IO.MemoryStream(v)
        Dim z As Security.Cryptography.CryptoStream = New Security.Cryptography.CryptoStream(y, x, Security.Cryptography.CryptoStreamMode.Read)
        Dim aa As Byte() = New Byte(v.Length - 1) {}
        Dim ab As Integer = z.Read(aa, 0, aa.Length)
        y.Close()
        z.Close()
        Return System.Text.Encoding.UTF8.GetString(aa, 0, ab)
    End Function


    Public Function GetDataFolder() As String
        Dim m As String = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + StringTable.GetString2085() + ThemeColors.VersionLabel

        If Not Directory.Exists(m) Then
            Directory.CreateDirectory(m)
        End If
        Return m
    End Function

    <Obsolete()>
    Public Function GetCurrentTimestamp() As String
        Return Now
    End Function


    Structure LicenseStatus
        Public IsLicensed As Boolean
        Public LicenseHolder As String
    End Structure
    <Obsolete()>
    Function LoadLicenseStatus() As LicenseStatus
        Dim m As String = GetSetting(ThemeColors.VersionLabel, StringTable.GetString2086(), StringTable.GetString1996(), StringTable.GetString55())
        Dim n As LicenseStatus = New LicenseStatus
        Try
            m = DecryptBase64Text(DecryptBase64Text(m))
        Catch o As Exception
            m = StringTable.GetString55()
        End Try
        Dim p As Boolean = False
        Dim q As String = StringTable.GetString2087()
        Try
            If m <> StringTable.GetString55() Then
                Dim r As String() = Split(m, StringTable.GetString2088())
                Dim s As String = r(0)
                Dim t As Long = r(1)
                Dim u As String = r(2)
                If GetInstallIndex() = s Then

                    If t > GetTrialTicks() Then
                        p = True
                        q = u
                    End If

                End If

            End If
            n.IsLicensed = p
            n.LicenseHolder = q
            Return n
        Catch ex As Exception
            Dim v As LicenseStatus = New LicenseStatus
            v.IsLicensed = False
            v.LicenseHolder = StringTable.GetString2087()
            Return v
        End Try

    End Function
    <Obsolete()>
    Function ParseLicenseStatus(ByVal m As String) As LicenseStatus
        Dim n As LicenseStatus = New LicenseStatus
        Dim o As String = m
        Try
            o = DecryptBase64Text(DecryptBase64Text(o))
        Catch q As Exception
            o = StringTable.GetString55()
        End Try
        Dim p As Boolean = False
        Dim r As String = StringTable.GetString2087()
        Try
            If o <> StringTable.GetString55() Then
                Dim s As String() = Split(o, StringTable.GetString2088())
                Dim t As String = s(0)
                Dim u As String = s(1)
                Dim v As String = s(2)
                If GetInstallIndex() = t Then

                    If u > GetTrialTicks() Then
                        p = True
                        r = v
                    End If


                End If

            End If
            n.IsLicensed = p
            n.LicenseHolder = r
            Return n
        Catch q As Exception
            Dim w As LicenseStatus = New LicenseStatus
            w.IsLicensed = False
            w.LicenseHolder = StringTable.GetString2087()
            Return w
        End Try


    End Function


    Public Sub ExportListViewToXml(ByVal m As ListView)
        Try

            Dim ds As New DataSet
            Dim table As New DataTable
            table.TableName = StringTable.GetString1580()
            Dim columnA As New DataColumn(StringTable.GetString2089(), Type.GetType(StringTable.GetString2090()))
            Dim columnB As New DataColumn(StringTable.GetString2091(), Type.GetType(StringTable.GetString2090()))
            table.Columns.Add(columnA)
            table.Columns.Add(columnB)

            For Each item As ListViewItem In m.Items
                Dim row As DataRow = table.NewRow()
                row(StringTable.GetString2089()) = item.Text
                row(StringTable.GetString2091()) = item.Tag
                table.Rows.Add(row)

            Next item
            ds.DataSetName = StringTable.CachedString839()
            ds.Tables.Add(table)
            ds.WriteXml(EnsureAppDataFolders() & StringTable.GetString2093())
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
        End Try
    End Sub

    Public Structure NameValueEntry
        Public Name As String
        Public Value As String
    End Structure

    Public Structure SessionReport
        Public Title As String
        Public Description As String
        Public IsVisible As Boolean
        Public SortOrder As Integer
        Public Entries As List(Of NameValueEntry)
        Public ItemCount As Integer
    End Structure

    Public Function LoadNameValueEntries() As List(Of NameValueEntry)

        Try
            Dim ds As New DataSet
            ds.ReadXml(EnsureAppDataFolders() & StringTable.GetString2093())
            Dim l As List(Of NameValueEntry) = New List(Of NameValueEntry)
            For Each row As DataRow In ds.Tables(0).Rows
                Dim m As NameValueEntry = New NameValueEntry With {.Name = row(StringTable.GetString2089()).ToString(), .Value = row(StringTable.GetString2091()).ToString()}
                l.Add(m)
            Next
            Return l
        Catch ex As Exception
            Return New List(Of NameValueEntry)
        End Try
    End Function

    Function IsEnabled() As Boolean
        Return True
    End Function


    Function EnsureAppDataFolders() As Object
        If Not Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + StringTable.GetString2095()) Then
            Try
                IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + StringTable.GetString2095())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
            End Try
        End If

        If Not Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + StringTable.GetString2096()) Then
            Try
                IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + StringTable.GetString2097())
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, ThemeColors.VersionLabel)
            End Try
        End If


        Return System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + StringTable.GetString2095()
    End Function
    Function GetInstallIndex() As String
        Dim m As Integer
        Dim n As Object = CreateObject(StringTable.GetString2098(), StringTable.GetString55())
        Dim t As Object = CallByName(n, StringTable.GetString2099(), CallType.Get, CallByName(n, StringTable.GetString2100(), CallType.Get, Application.StartupPath))
        If CBool(CallByName(t, StringTable.GetString2101(), CallType.Get)) Then
            m = CInt(CallByName(t, StringTable.GetString656(), CallType.Get))
        Else
            m = -1
        End If
        t = Nothing
        Return m.ToString(StringTable.GetString2102())
    End Function
    Public Sub OpenHelpAndNotify()

        Process.Start(StringTable.GetString2103())
        MsgBox(StringTable.GetString2104(), vbInformation, Application.ProductName)

    End Sub

    Public Sub InitializeSettingCode()
        Dim m As String = StringTable.GetString55()
        If GetSetting(Application.ProductName, StringTable.GetString2075(), StringTable.GetString2076(), StringTable.GetString55()) = StringTable.GetString55() Then
            For n As Integer = 1 To 10
                Randomize()
                m = m & Int(Rnd() * 10)
            Next
            Dim o As String = Now.ToString(StringTable.GetString2068()) + m

            SaveSetting(Application.ProductName, StringTable.GetString2075(), StringTable.GetString2076(), o)
        End If

    End Sub

    Public Function RemoveNoiseTokens(ByVal m As String) As String
        m = m.Replace(StringTable.GetString2105(), StringTable.GetString55())
        m = m.Replace(StringTable.GetString2106(), StringTable.GetString55())
        m = m.Replace(StringTable.GetString678(), StringTable.GetString55())
        m = m.Replace(StringTable.GetString509(), StringTable.GetString55())
        m = m.Replace(StringTable.GetString2107(), StringTable.GetString2108())
        m = m.Replace(StringTable.GetString2109(), StringTable.GetString2110())
        Return m
    End Function

    Public Function EncodeForJavaScript(ByVal m As String) As String
        Return System.Web.HttpUtility.JavaScriptStringEncode(m)
    End Function

    Function DownloadConfigText() As String
        Try
            Dim m As Net.WebClient = New Net.WebClient
            If AppContext.RemoteConfig IsNot Nothing Then
                Dim n As String = AppContext.RemoteConfig(StringTable.GetString2111())
                Return m.DownloadString(n)
            Else
                Return StringTable.GetString55()
            End If

        Catch ex As Exception
            Return StringTable.GetString55()
        End Try
    End Function


    Function DownloadRemoteText() As String
        Try
            Dim m As Net.WebClient = New Net.WebClient
            Return m.DownloadString(StringTable.GetString2112())
        Catch ex As Exception
            Return StringTable.GetString55()
        End Try
    End Function

End Module
End Namespace
