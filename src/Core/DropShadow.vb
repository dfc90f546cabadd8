Namespace Global.Core
''' <summary>
''' Gives a borderless window a thin shadow line along its edge.
''' </summary>
Module DropShadow
    Public Sub ApplyShadows(frm As Form)
        AddHandler frm.Paint, Sub(s, e) ControlPaint.DrawBorder(e.Graphics, frm.ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
    End Sub
End Module
End Namespace
