''' <summary>
''' An auto-reply rule: which messages it answers and the reply it sends.
''' </summary>
Public Class ClsRuleModel
    Public Property RuleName As String
    Public Property Operand As String
    Public Property RuleKeyword As String
    Public Property RuleStatus As String
    Public Property AllMessages As Boolean
    Public Property Reply As String
End Class
