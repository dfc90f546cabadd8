Imports Core
''' <summary>
''' Asks for the name under which something is saved. The combo lists the names saved so far,
''' afresh each time the window opens (the default instances are shown again for every save). OK
''' saves, and the window closes only when the save added an entry: a name already saved gives
''' the save's message and the window stays open for another name.
''' </summary>
Public MustInherit Class NameDialog
    Inherits Form
    Friend Names As New ComboBox
    Friend WithEvents BtnOk As New Button
    Friend BtnCancel As New Button

    Protected Sub New(caption As String, title As String)
        Dim lblName As New Label With {.Text = caption, .AutoSize = True, .Location = New Point(12, 14)}
        Names.SetBounds(12, 36, 300, 24)
        BtnOk.Text = "OK"
        BtnOk.SetBounds(156, 74, 75, 28)
        BtnCancel.Text = "Cancel"
        BtnCancel.SetBounds(237, 74, 75, 28)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({lblName, Names, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(324, 114)
        Text = title
    End Sub

    Protected MustOverride Function SavedNames() As List(Of String)
    Protected MustOverride Sub Save()

    Private Sub NameDialog_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        ThemeColors.ApplyTheme(Me)
        Names.Items.Clear()
        Names.Items.AddRange(SavedNames().ToArray())
        Names.Text = ""
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim count = SavedNames().Count
        Save()
        If SavedNames().Count > count Then Close()
    End Sub
End Class
