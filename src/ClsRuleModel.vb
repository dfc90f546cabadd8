''' <summary>
''' An auto-reply rule: which messages it answers and the reply it sends.
''' </summary>
Public Class ClsRuleModel
    Public Shared ReadOnly Operands As String() = {"Contains", "Equals", "Starts with", "Ends with"}
    Public Shared ReadOnly Statuses As String() = {"Enabled", "Disabled"}

    Public Property RuleName As String
    Public Property Operand As String
    Public Property RuleKeyword As String
    Public Property RuleStatus As String
    Public Property AllMessages As Boolean
    Public Property Reply As String

    ''' <summary>
    ''' True when the rule is enabled and answers the message: every message with AllMessages,
    ''' else one that matches any of the comma-separated keywords under the operand, ignoring case.
    ''' A blank operand is Contains.
    ''' </summary>
    Public Function Matches(message As String) As Boolean
        If RuleStatus <> Statuses(0) Then Return False
        If AllMessages Then Return True
        Dim text = If(message, "").Trim()
        For Each keyword In If(RuleKeyword, "").Split(","c).Select(Function(k) k.Trim()).Where(Function(k) k <> "")
            Select Case Operand
                Case Operands(1) : If String.Equals(text, keyword, StringComparison.OrdinalIgnoreCase) Then Return True
                Case Operands(2) : If text.StartsWith(keyword, StringComparison.OrdinalIgnoreCase) Then Return True
                Case Operands(3) : If text.EndsWith(keyword, StringComparison.OrdinalIgnoreCase) Then Return True
                Case Else : If text.IndexOf(keyword, StringComparison.OrdinalIgnoreCase) >= 0 Then Return True
            End Select
        Next
        Return False
    End Function
End Class
