Imports LordaNia
Namespace Global.Core
''' <summary>
''' Module members are shared state, visible only within this assembly.
''' </summary>
Friend Module Settings
    ''' <summary>
    ''' Each field stays Nothing until assigned.
    ''' </summary>
    Public PrimaryName As String, PrimaryAlias As String, SecondaryName As String, SecondaryAlias As String, TertiaryName As String
End Module
End Namespace
