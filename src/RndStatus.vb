Imports App.Resources

''' <summary>
''' Markers kept in list rows. GroupIdSuffix is the suffix of a WhatsApp group id, by which Statistics
''' tells groups from contacts. In an attachment row, ToBeSent is the show-buttons marker of a new
''' file (off) and Pending a button type index.
''' </summary>
Public Module RndStatus
    Public Const GroupIdSuffix As String = "@g.us"
    Public ReadOnly ToBeSent As String = StringTable.FalseValue
    Public Const Pending As String = "1"
End Module
