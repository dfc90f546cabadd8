''' <summary>
''' Every property starts uninitialized: strings and id are Nothing, and Boolean flags are False.
''' </summary>
Public Class whatsAppContactModel
    Public Property displayName As String
    Public Property formattedName As String
    Public Property formattedShortName As String
    ''' <summary>
    ''' Uses the Id class rather than the plain String used by WhatsAppGroupModel.
    ''' </summary>
    Public Property id As Id
    Public Property isBusiness As Boolean
    ''' <summary>
    ''' Typed Integer, unlike the other flags, so it holds a number rather than True/False.
    ''' </summary>
    Public Property isContactSyncCompleted As Integer
    Public Property isEnterprise As Boolean
    Public Property isMe As Boolean
    Public Property isUser As Boolean
    Public Property isWAContact As Boolean
    Public Property mentionName As String
    Public Property name As String
    Public Property shortName As String
    Public Property type As String
End Class
