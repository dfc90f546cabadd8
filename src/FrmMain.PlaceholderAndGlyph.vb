Imports App.Resources

Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Inserts a placeholder at the caret of each text box on the selected message tab, the same
    ''' way InsertFirstPlaceholder does with the full name. The last-name, variable and random-tag
    ''' items of the insert menu pass the StringTable member that the sender replaces.
    ''' </summary>
    Private Sub InsertPlaceholderAtCaret(placeholder As String)
        For Each tb As TextBox In TabMessages.SelectedTab.Controls
            tb.Text = tb.Text.Insert(tb.SelectionStart, placeholder)
        Next
    End Sub

    ''' <summary>
    ''' The title bar's minimize, maximize and close boxes hold no image: each draws its Text in
    ''' its Font, which the load sets.
    ''' </summary>
    Private Sub PaintCaptionGlyph(sender As Object, e As PaintEventArgs)
        Dim box As Control = CType(sender, Control)
        TextRenderer.DrawText(e.Graphics, box.Text, box.Font, box.ClientRectangle, box.ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

End Class
