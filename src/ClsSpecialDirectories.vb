Imports System.IO

''' <summary>
''' Where the program keeps its files. Getdata is the data folder with its closing separator, so
''' the data-file names below are joined straight onto it; GetAccountFolder holds the WhatsApp
''' accounts (waChannels.json and one browser data folder an account).
''' </summary>
Public Module ClsSpecialDirectories
    Public ReadOnly Property Getdata As String
        Get
            Return Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), My.Application.Info.ProductName)).FullName & Path.DirectorySeparatorChar
        End Get
    End Property

    Public Function GetAccountFolder() As String
        Return Directory.CreateDirectory(Getdata & "Accounts").FullName
    End Function

    ' The data files: the names are the ones that saveCampaign, saveTemplate and DeleteDataFile use.
    Public ReadOnly CampaignConfiguration As String = frmdefault.line("280")
    Public ReadOnly TemplateConfiguration As String = frmdefault.line("282")
    Public ReadOnly RuleOptionsSavePath As String = frmdefault.line("283")
End Module
