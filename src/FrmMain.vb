<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: 0 for _retryCount and
    ''' False for _isDragging and _duplicateFound. Nothing in these declarations resets them between
    ''' operations, so any code that counts retries must set _retryCount back to 0 itself.
    ''' </summary>
    Dim _retryCount As Integer
    ''' <summary>
    ''' The type is System.Windows.Point, the WPF structure with Double X and Y, not
    ''' System.Drawing.Point. WinForms mouse positions are Integer, so they are widened into it, and
    ''' using this type needs a reference to WindowsBase. It starts at (0, 0).
    ''' </summary>
    Dim _dragOffset As System.Windows.Point

    ''' <summary>
    ''' The value is not set in its declaration, so it keeps the default of
    ''' Core.AppState.SessionReport until some code assigns it.
    ''' </summary>
    Dim _viewState As Core.AppState.SessionReport

    ''' <summary>
    ''' colorstring is Nothing, not an empty string, until it is assigned. Calling String methods on
    ''' it directly would throw NullReferenceException, while the VB &amp; operator and Len treat
    ''' Nothing as empty.
    ''' </summary>
    Public colorstring As String

    ''' <summary>
    ''' An IContainer collects components such as timers and image lists so they can be disposed as
    ''' a group. The field is Private, so only this class can reach it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, so other forms can
    ''' change these controls directly instead of going through methods of this class.
    ''' </summary>
    Friend WithEvents mnMain As System.Windows.Forms.MenuStrip
    Friend WithEvents menuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnStrpImports As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmImportFromFile2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmManualImport2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuNewBulk As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Most fields named ToolStripMenuItemN in this class are ToolStripSeparator objects, which
    ''' only draw a divider. MenuItem32 is the exception: it is declared as a real
    ''' ToolStripMenuItem.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuImportNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFromFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuImportMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuExportNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSaveMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuClearNumbersList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuClearMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDeleteNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmClearList2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A SaveFileDialog only returns a chosen path. Nothing is written until code reads FileName
    ''' after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuClearLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents HeadarPanel As System.Windows.Forms.Label
    Friend WithEvents BtnImgBrowse As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LinkFullName As System.Windows.Forms.Panel
    Friend WithEvents btnOpenWhatsApp As System.Windows.Forms.Button
    Friend WithEvents cmImports As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmImportFromFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmManualImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PnlNumbers As System.Windows.Forms.Panel
    Friend WithEvents lblWaNumbers As System.Windows.Forms.Label
    ''' <summary>
    ''' In a ListView, subitem positions follow the order in which headers sit in its Columns
    ''' collection, not the order of these declarations. chVar6 to chVar10 are declared far below
    ''' chVar1 to chVar5, so their column index depends on how Columns is filled.
    ''' </summary>
    Friend WithEvents listNumbers As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' TxtLog is a plain TextBox. AppendText adds at the end and scrolls there, while assigning
    ''' Text replaces the whole content and resets the scroll position.
    ''' </summary>
    Friend WithEvents TxtLog As System.Windows.Forms.TextBox
    Friend WithEvents tabMessages As System.Windows.Forms.TabControl
    Friend WithEvents btnAddMessage As System.Windows.Forms.Button
    Friend WithEvents btnDeleteMessage As System.Windows.Forms.Button
    Friend WithEvents btnNumberFilter As System.Windows.Forms.Button
    Friend WithEvents btnReceivedMessage As System.Windows.Forms.Button
    Friend WithEvents lblAttachment As System.Windows.Forms.Label
    Friend WithEvents BtnStrike As System.Windows.Forms.Button
    Friend WithEvents BtnItalic As System.Windows.Forms.Button
    Friend WithEvents btnBold As System.Windows.Forms.Button
    ''' <summary>
    ''' TimerLcs, Timer2, EventTimer, LicenseTimer and Timer1 are also Windows Forms timers, each
    ''' ticking on its own interval on the UI thread. Two handlers never run at the same instant,
    ''' but they can run back to back in either order.
    ''' </summary>
    Friend WithEvents TimerLcs As System.Windows.Forms.Timer
    ''' <summary>
    ''' listAttachment has three headers, chFileName, chMediaType and chCaption. A ListViewItem
    ''' shows its Text in the first column and its subitems in the ones after it, so any value added
    ''' beyond the third position is kept but never displayed.
    ''' </summary>
    Friend WithEvents listAttachment As System.Windows.Forms.ListView
    Friend WithEvents chFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMediaType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCaption As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuMediaType As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmSetCaption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDeleteFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageListMediaType As System.Windows.Forms.ImageList
    Friend WithEvents menuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuNumberFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents EventTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' chVar1 to chVar10, cmVariable1 to cmVariable10 and cmInsertVariable1 to cmInsertVariable10
    ''' form three numbered sets of ten. Adding an eleventh variable means declaring a new header
    ''' and two new menu items to keep the sets aligned.
    ''' </summary>
    Friend WithEvents chVar1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVar2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVar3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVar4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVar5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmVariable1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmVariable2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmVariable3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmVariable4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmVariable5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSentCampaign As System.Windows.Forms.Button
    Friend WithEvents btnWelcomeMessage As System.Windows.Forms.Button
    Friend WithEvents btnAutoReply As System.Windows.Forms.Button
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents ContextMenuInsert As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmInsertFullName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertFirstName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertLastName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmInsertVariable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertVariable1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertVariable2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertVariable3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertVariable4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertVariable5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmInsertRandomTag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertSpintax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmImportFromWhatsAppContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmImportFromWhatsAppGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    ''' <summary>
    ''' LstRules shows the chRuleName, chKeywords and chStatus columns. Subitems
    ''' beyond the columns a ListView actually holds are stored but not shown.
    ''' </summary>
    Friend WithEvents LstRules As System.Windows.Forms.ListView
    Friend WithEvents chRuleName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chKeywords As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblAutoReply As System.Windows.Forms.Label
    Friend WithEvents btnGroupGrabber As System.Windows.Forms.Button
    Friend WithEvents btnCampaigns As System.Windows.Forms.Button
    Friend WithEvents btnRenew As System.Windows.Forms.Button
    Friend WithEvents lblLoginStatus As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripAttachFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmPhotos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmVideos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents LblGroupsCount As System.Windows.Forms.Label
    Friend WithEvents lblGroups As System.Windows.Forms.Label
    Friend WithEvents LblContactsCount As System.Windows.Forms.Label
    Friend WithEvents lblContacts As System.Windows.Forms.Label
    Friend WithEvents LblTotalRow As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The received-message list shows as many values per row as it has columns; with chDate,
    ''' chSenderNumber and chMessage, a row's Text plus two subitems fill it exactly.
    ''' </summary>
    Friend WithEvents LstChats As System.Windows.Forms.ListView
    Friend WithEvents chDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSenderNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMessage As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents lblReceivedMessage As System.Windows.Forms.Label
    Friend WithEvents ButtonRules As System.Windows.Forms.Button
    Friend WithEvents RulesContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmWelcomeMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmAddAutoReplyRule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RulesActionsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmModifyRule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDeleteRule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmResetAutoReply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportReceivedContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmExportReceivedMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmClearReceivedMessageList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents menuWhatsAppContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuWhatsAppGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSentCampaigns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuReceivedMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuLogs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendingSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuLanguages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuNewAutoReplyRule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSetAutoReply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCheckForUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Despite its name, CefBrowser is a System.Windows.Forms.WebBrowser, the Internet
    ''' Explorer-based control, with no Chromium engine. It works through Navigate, Document and
    ''' DocumentCompleted, entirely separate from WebView21.
    ''' </summary>
    Friend WithEvents CefBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents menuAccounts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
End Class
