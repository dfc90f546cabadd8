''' <summary>
''' One destination of a bulk send, with the values its placeholders are filled from.
''' </summary>
Public Class DestinationModel
    Public Property WhatsAppID As String
    Public Property Number As String
    Public Property Fullname As String
    Public Property FirstName As String
    Public Property LastName As String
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
