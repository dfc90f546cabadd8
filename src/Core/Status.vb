Imports LordaNia

Imports System.Net.Sockets

Namespace Global.Core
''' <summary>
''' Whether the internet can be reached: CheckInternetConnection opens a connection to the host that
''' the settings name (ConnectionHost, host:port) and keeps the answer in IsInternetConnected.
''' </summary>
Module Status
    Public IsInternetConnected As Boolean

    Public Sub CheckInternetConnection()
        Try
            Dim hostAndPort = My.Settings.ConnectionHost.Split(":"c)
            Using client As New TcpClient()
                IsInternetConnected = client.ConnectAsync(hostAndPort(0), CInt(hostAndPort(1))).Wait(3000) AndAlso client.Connected
            End Using
        Catch ex As Exception
            IsInternetConnected = False
        End Try
    End Sub
End Module
End Namespace
