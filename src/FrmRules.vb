''' <summary>
''' Edits one auto-reply rule.
''' </summary>
Public Class FrmRules
    Inherits Form
    Public Rule As ClsRuleModel
    Friend cbx_RuleName As New TextBox
    Friend RuleNameTxt As New TextBox
    Friend cbx_RuleOperand As New ComboBox
    Friend OperandList As New ComboBox
    Friend txtRuleKeyword As New ComboBox
    Friend KeywordListView As New ComboBox
    Friend chkAllMsg As New CheckBox
    Friend checkboxListView As New CheckBox
    Friend TemplateList As New ComboBox
    Friend cbx_RuleStatus As New ComboBox
End Class
