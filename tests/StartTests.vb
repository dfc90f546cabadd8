Imports App.Resources

Public Class StartTests
    <Fact>
    Public Sub LicenceWindowOpensWithActivateOff()
        Dim activateEnabled = Ui.Run(Function()
                                         Dim frm = LordaNia.My.MyProject.Forms.frmLicense
                                         frm.Show()
                                         Return frm.btnActivateLic.Enabled
                                     End Function)
        Assert.False(activateEnabled)
        Ui.Run(Sub() LordaNia.My.MyProject.Forms.frmLicense.Hide())
    End Sub

    <Fact>
    Public Sub MainWindowLoadsWithItsCounts()
        Dim main = Ui.Main
        Ui.Run(Sub()
                   Assert.True(main.Visible)
                   Assert.Equal("0", main.LblTotalRow.Text)
                   Assert.Equal("0", main.LblContactsCount.Text)
                   Assert.Equal("0", main.LblGroupsCount.Text)
                   Assert.Equal(3, main.Combo1.Items.Count)
               End Sub)
    End Sub
End Class
