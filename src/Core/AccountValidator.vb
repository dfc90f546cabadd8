Imports LordaNia

Namespace Global.Core
''' <summary>
''' Keeps the dashboard's account rows current.
''' </summary>
Module AccountValidator
    ''' <summary>
    ''' Refreshes the dashboard: one row an account of AccountRegistry.Channels, with its name, its
    ''' number and whether it is logged in.
    ''' </summary>
    Public Sub RefreshDashboard()
        Dim list = My.Forms.FrmDashboard.AccountsListView
        list.Items.Clear()
        For Each channel In AccountRegistry.Channels
            Dim details As New IntanceDetails With {.Name = channel.AccountName, .Number = channel.WA.GetMyNumber(), .isloggedin = channel.WA.IsWAPILoggedIn().ToString()}
            list.Items.Add(New ListViewItem({details.Name, details.Number, details.isloggedin}))
        Next
    End Sub
End Module
End Namespace
