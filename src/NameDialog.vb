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
        Build(Me, caption, title, Names, BtnOk, BtnCancel)
        BtnCancel.DialogResult = DialogResult.Cancel
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>Lays out a name window: the caption over the name box, then OK and Cancel.</summary>
    Friend Shared Sub Build(form As Form, caption As String, title As String, box As Control, ok As Button, cancel As Button)
        Dim lblName As New Label With {.Text = caption, .AutoSize = True, .Location = New Point(12, 14)}
        box.SetBounds(12, 36, 300, 24)
        ok.Text = "OK"
        ok.SetBounds(156, 74, 75, 28)
        cancel.Text = "Cancel"
        cancel.SetBounds(237, 74, 75, 28)
        form.Controls.AddRange({lblName, box, ok, cancel})
        form.AcceptButton = ok
        form.CancelButton = cancel
        form.FormBorderStyle = FormBorderStyle.FixedDialog
        form.MaximizeBox = False
        form.MinimizeBox = False
        form.ClientSize = New Size(324, 114)
        form.Text = title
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
