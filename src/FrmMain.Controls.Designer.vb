Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents chButtonType2 As ColumnHeader
    Friend WithEvents chButtonTitle2 As ColumnHeader
    Friend WithEvents chButtonType3 As ColumnHeader
    Friend WithEvents chButtonTitle3 As ColumnHeader
    Friend WithEvents chButtonValue3 As ColumnHeader
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ConnectionStatusLabel As Label
    Friend WithEvents DateRemainingLabel As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Title1TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Payload1TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Title2TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Title3TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Payload2TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Payload3TextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Combo1 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents Combo2 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents Combo3 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents AutoReplyToggle As MetroFramework.Controls.MetroToggle
    Friend WithEvents CustomerSupportMenuItem As ToolStripMenuItem
    Friend WithEvents MenuItem32 As ToolStripMenuItem
    Friend WithEvents EmailMenuItem As ToolStripMenuItem
    Friend WithEvents VisitStoreMenuItem As ToolStripMenuItem
    Friend WithEvents DemoVideoMenuItem As ToolStripMenuItem
    Friend WithEvents menuWhatsNew As ToolStripMenuItem
    Friend WithEvents chVar6 As ColumnHeader
    Friend WithEvents chVar7 As ColumnHeader
    Friend WithEvents chVar8 As ColumnHeader
    Friend WithEvents chVar9 As ColumnHeader
    Friend WithEvents chVar10 As ColumnHeader
    Friend WithEvents cmVariable6 As ToolStripMenuItem
    Friend WithEvents cmVariable7 As ToolStripMenuItem
    Friend WithEvents cmVariable8 As ToolStripMenuItem
    Friend WithEvents cmVariable9 As ToolStripMenuItem
    Friend WithEvents cmVariable10 As ToolStripMenuItem
    Friend WithEvents cmInsertVariable6 As ToolStripMenuItem
    Friend WithEvents cmInsertVariable7 As ToolStripMenuItem
    Friend WithEvents cmInsertVariable8 As ToolStripMenuItem
    Friend WithEvents cmInsertVariable9 As ToolStripMenuItem
    Friend WithEvents cmInsertVariable10 As ToolStripMenuItem
    Friend WithEvents DarkModeToggle As MetroFramework.Controls.MetroToggle
    Friend WithEvents lblDarkMode As Label
    Friend WithEvents chButtonValue2 As ColumnHeader
    Friend WithEvents tabMessage1 As TabPage
    Friend WithEvents MessageTextBox As TextBox
    ''' <summary>
    ''' The panel that holds the window's content below the title bar and the menu; FrmSetCaption
    ''' shows it again when it closes.
    ''' </summary>
    Friend WithEvents MainPanel As Panel
    ''' <summary>
    ''' The emoji menu behind btnEmoji, shown at the mouse by ShowEmojiMenu.
    ''' </summary>
    Friend WithEvents CntxtMsg As ContextMenuStrip
End Class
