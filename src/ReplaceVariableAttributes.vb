''' <summary>
''' Prompts of the attachment menus, and the first button type index of a new attachment row.
''' </summary>
Public Module ReplaceVariableAttributes
    Public Const FileSizeGreaterThan1MB As String = "The file is larger than 1 MB. Add it anyway?"
    Public Const DuplicateDetectedContinue As String = "This file is already in the list. Add it again?"
    Public Const OneTimeChoice As String = "0"
End Module
