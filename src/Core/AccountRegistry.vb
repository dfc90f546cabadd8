Imports LordaNia
Imports System.Collections.Generic
Imports System.IO
Imports Newtonsoft.Json
Namespace Global.Core
''' <summary>
''' Holds the program-wide account list: LoadAccounts fills Channels from waChannels.json, and
''' SaveAccounts writes only the names back.
''' </summary>
Module AccountRegistry
    Public Channels As New List(Of LordaNia.WaChannel)
    ''' <summary>
    ''' Compares names by plain string equality and keeps scanning after a match, so the result is
    ''' True if any entry matches and False for an empty list.
    ''' </summary>
    Public Function AccountExists(Number As String) As Boolean
        Dim ret As Boolean = False
        For Each mchannel As LordaNia.WaChannel In Channels
            If mchannel.AccountName = Number Then ret = True
        Next
        Return ret
    End Function
    Public Sub SaveAccounts()

        ' Only the names are stored; each WAWebview2 is built again at load time.
        Dim toSaveList As New List(Of String)
        For Each mChannel In Channels
            toSaveList.Add(mChannel.AccountName)
        Next
        ' Overwrites the file on every save with a JSON array of names, e.g. ["a","b"].
        File.WriteAllText(LordaNia.ClsSpecialDirectories.GetAccountFolder() + "\waChannels.json", JsonConvert.SerializeObject(toSaveList))
    End Sub

    Public Sub LoadAccounts()
        Dim reLoadedList As New List(Of String)
        ' If the file is missing, Channels is left unchanged, so a first run starts with no
        ' accounts.
        If File.Exists(LordaNia.ClsSpecialDirectories.GetAccountFolder() + "\waChannels.json") = True Then
            reLoadedList = JsonConvert.DeserializeObject(Of List(Of String))(File.ReadAllText(LordaNia.ClsSpecialDirectories.GetAccountFolder() + "\waChannels.json"))
            ' Appends to Channels without clearing it or calling AccountExists, so a repeated load
            ' or a repeated name adds another entry; each browser is initialized with its name
            ' before the tab is added.
            For Each mChannel In reLoadedList
                Dim maccount As New LordaNia.WaChannel
                maccount.AccountName = mChannel
                maccount.WA = New LordaNia.WAWebview2
                maccount.WA.Initialize(maccount.AccountName)
                Channels.Add(maccount)
                My.Forms.FrmIntances.AddBrowsertoTab(maccount)
            Next

        End If
    End Sub


End Module
End Namespace
