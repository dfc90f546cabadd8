Imports App.Resources

''' <summary>
''' The media type of an attachment row. Video and document rows take a caption, so they carry the
''' types that EditAttachmentCaption accepts.
''' </summary>
Public Module WTMediaType
    Public ReadOnly Video As String = StringTable.MediaType2
    Public ReadOnly Document As String = StringTable.MediaType3
    Public Const Audio As String = "Audio"
End Module
