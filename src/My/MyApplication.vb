Namespace My
    ''' <summary>
    ''' The program opens on the licence window; an activated licence leads on to FrmMain.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LordaNia.frmLicense
        End Sub
    End Class
End Namespace
