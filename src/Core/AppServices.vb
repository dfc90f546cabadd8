Imports LordaNia

Namespace Global.Core
''' <summary>
''' Reaches the program's shared services from anywhere.
''' </summary>
Module AppServices
    Public NotInheritable Class Forms
        ''' <summary>
        ''' The main account's WhatsApp client, the one that the WhatsApp window holds.
        ''' </summary>
        Public Shared Function GetWhatsAppAPI() As WAWebview2
            Return My.Forms.FrmBrowser.WA
        End Function
    End Class
End Module
End Namespace
