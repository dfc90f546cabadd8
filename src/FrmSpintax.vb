''' <summary>
''' Builds a spintax text from alternatives: the user enters one alternative a line, and OK makes
''' spintax the text {a|b|c}. FrmMain uses the default instance, so each showing starts empty.
''' </summary>
Public Class FrmSpintax
    Inherits Form
    Public spintax As String = ""
    Friend LblAlternatives As New Label
    Friend WithEvents TxtAlternatives As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend WithEvents BtnCancel As New Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Text = "Spintax"
        ClientSize = New Size(320, 220)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        LblAlternatives.Text = "One alternative a line:"
        LblAlternatives.SetBounds(10, 8, 300, 18)
        TxtAlternatives.Multiline = True
        TxtAlternatives.AcceptsReturn = True
        TxtAlternatives.ScrollBars = ScrollBars.Vertical
        TxtAlternatives.SetBounds(10, 28, 300, 147)
        BtnOk.Text = "OK"
        BtnOk.SetBounds(154, 185, 75, 25)
        BtnCancel.Text = "Cancel"
        BtnCancel.DialogResult = DialogResult.Cancel
        BtnCancel.SetBounds(235, 185, 75, 25)
        Controls.AddRange({LblAlternatives, TxtAlternatives, BtnOk, BtnCancel})
        CancelButton = BtnCancel
    End Sub

    Private Sub FrmSpintax_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            TxtAlternatives.Clear()
            spintax = ""
        End If
    End Sub

    ''' <summary>Empty lines are skipped; with no alternative at all the dialog ends as Cancel.</summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim alternatives = TxtAlternatives.Lines.Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
        spintax = If(alternatives.Length > 0, "{" & String.Join("|", alternatives) & "}", "")
        DialogResult = If(alternatives.Length > 0, DialogResult.OK, DialogResult.Cancel)
    End Sub
End Class
