Imports App.Resources

Namespace Global.Core
''' <summary>
''' The program's images and its report template. The original images are not in the source: each
''' is a blank placeholder of the size the windows show it at.
''' </summary>
NotInheritable Class ImageResources
    Public Shared ReadOnly Property LordaNia As Icon = Icon.FromHandle(New Bitmap(32, 32).GetHicon())
    Public Shared ReadOnly Property Group_14 As Image = New Bitmap(20, 20)
    Public Shared ReadOnly Property Group_N_1__1_ As Image = New Bitmap(20, 20)
    Public Shared ReadOnly Property true_sign_icon_138187 As Image = New Bitmap(24, 24)
    Public Shared ReadOnly Property false_sign_icon_138192 As Image = New Bitmap(24, 24)

    ''' <summary>
    ''' The report that AppState.WriteTempSettingsFile fills: one line a value, each marked by the
    ''' placeholder that the writer replaces.
    ''' </summary>
    Public Shared Function ReportTemplate() As String
        Return String.Join(vbCrLf, StringTable.GetCachedString1311, StringTable.GetString2069, StringTable.GetString2070,
                           StringTable.GetString2071, StringTable.GetString2072, StringTable.GetString2073, StringTable.GetString2074)
    End Function
End Class
End Namespace
