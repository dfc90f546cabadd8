''' <summary>
''' One contact of an import or a saved campaign: id, name, number and ten variables.
''' </summary>
Public Class WhatsAppContact
    Public Property WhatsAppID As String
    Public Property WhatsAppName As String
    Public Property WhatsAppNumber As String
    Public Property Var1 As String
    Public Property Var2 As String
    Public Property Var3 As String
    Public Property Var4 As String
    Public Property Var5 As String
    Public Property Var6 As String
    Public Property Var7 As String
    Public Property Var8 As String
    Public Property Var9 As String
    Public Property Var10 As String
End Class
