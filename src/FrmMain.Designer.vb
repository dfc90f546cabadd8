Imports App.Resources

Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmClearAttachmentList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInsertCountryCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmExportContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmClearList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuReceivedMsg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmExportReceivedMessages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmClearReceivedMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuGroupGrabber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents menuCreateNewProfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmAudios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuResetApplication As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MinimizeButton As PictureBox
    Friend WithEvents MaximizeButton As PictureBox
    Friend WithEvents CloseButton As PictureBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel20 As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel21 As Panel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As TableLayoutPanel
    Friend WithEvents Panel22 As Panel
    Friend WithEvents TableLayoutPanel10 As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents AddButtonCheckBox As CheckBox
    Friend WithEvents btnScheduleSend As Button
    Friend WithEvents btnSendNow As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents btnSaveCampaign As Button
    Friend WithEvents btnEmoji As LinkLabel
    Friend WithEvents btnReset As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents menuDashboard As ToolStripMenuItem
    Friend WithEvents chSetButtons As ColumnHeader
    Friend WithEvents chButtonType1 As ColumnHeader
    Friend WithEvents chButtonTitle1 As ColumnHeader
    Friend WithEvents chButtonValue1 As ColumnHeader

    ''' <summary>
    ''' Disposes the components (timers, menus and image lists) together with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Creates every control of the main window, lays them out and hooks the handlers that the
    ''' other parts of this class hold.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.mnMain = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnStrpImports = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmImportFromFile2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmManualImport2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuNewBulk = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuImportNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFromFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuImportMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuExportNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSaveMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClearNumbersList = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClearMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmDeleteNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClearList2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuClearLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me._components)
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.HeadarPanel = New System.Windows.Forms.Label()
        Me.BtnImgBrowse = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LinkFullName = New System.Windows.Forms.Panel()
        Me.btnOpenWhatsApp = New System.Windows.Forms.Button()
        Me.cmImports = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmImportFromFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmManualImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PnlNumbers = New System.Windows.Forms.Panel()
        Me.lblWaNumbers = New System.Windows.Forms.Label()
        Me.listNumbers = New System.Windows.Forms.ListView()
        Me.chName = New System.Windows.Forms.ColumnHeader()
        Me.chNumber = New System.Windows.Forms.ColumnHeader()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TxtLog = New System.Windows.Forms.TextBox()
        Me.tabMessages = New System.Windows.Forms.TabControl()
        Me.btnAddMessage = New System.Windows.Forms.Button()
        Me.btnDeleteMessage = New System.Windows.Forms.Button()
        Me.btnNumberFilter = New System.Windows.Forms.Button()
        Me.btnReceivedMessage = New System.Windows.Forms.Button()
        Me.lblAttachment = New System.Windows.Forms.Label()
        Me.BtnStrike = New System.Windows.Forms.Button()
        Me.BtnItalic = New System.Windows.Forms.Button()
        Me.btnBold = New System.Windows.Forms.Button()
        Me.TimerLcs = New System.Windows.Forms.Timer(Me._components)
        Me.listAttachment = New System.Windows.Forms.ListView()
        Me.chFileName = New System.Windows.Forms.ColumnHeader()
        Me.chMediaType = New System.Windows.Forms.ColumnHeader()
        Me.chCaption = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuMediaType = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmSetCaption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmDeleteFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageListMediaType = New System.Windows.Forms.ImageList(Me._components)
        Me.menuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuNumberFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me._components)
        Me.EventTimer = New System.Windows.Forms.Timer(Me._components)
        Me.chVar1 = New System.Windows.Forms.ColumnHeader()
        Me.chVar2 = New System.Windows.Forms.ColumnHeader()
        Me.chVar3 = New System.Windows.Forms.ColumnHeader()
        Me.chVar4 = New System.Windows.Forms.ColumnHeader()
        Me.chVar5 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmVariable1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSentCampaign = New System.Windows.Forms.Button()
        Me.btnWelcomeMessage = New System.Windows.Forms.Button()
        Me.btnAutoReply = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.ContextMenuInsert = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmInsertFullName = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertFirstName = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertLastName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmInsertVariable = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmInsertRandomTag = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertSpintax = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmImportFromWhatsAppContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmImportFromWhatsAppGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LstRules = New System.Windows.Forms.ListView()
        Me.chRuleName = New System.Windows.Forms.ColumnHeader()
        Me.chKeywords = New System.Windows.Forms.ColumnHeader()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblAutoReply = New System.Windows.Forms.Label()
        Me.btnGroupGrabber = New System.Windows.Forms.Button()
        Me.btnCampaigns = New System.Windows.Forms.Button()
        Me.btnRenew = New System.Windows.Forms.Button()
        Me.lblLoginStatus = New System.Windows.Forms.Label()
        Me.ContextMenuStripAttachFiles = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmPhotos = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVideos = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.LblGroupsCount = New System.Windows.Forms.Label()
        Me.lblGroups = New System.Windows.Forms.Label()
        Me.LblContactsCount = New System.Windows.Forms.Label()
        Me.lblContacts = New System.Windows.Forms.Label()
        Me.LblTotalRow = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.LstChats = New System.Windows.Forms.ListView()
        Me.chDate = New System.Windows.Forms.ColumnHeader()
        Me.chSenderNumber = New System.Windows.Forms.ColumnHeader()
        Me.chMessage = New System.Windows.Forms.ColumnHeader()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lblReceivedMessage = New System.Windows.Forms.Label()
        Me.ButtonRules = New System.Windows.Forms.Button()
        Me.RulesContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmWelcomeMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmAddAutoReplyRule = New System.Windows.Forms.ToolStripMenuItem()
        Me.RulesActionsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmModifyRule = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDeleteRule = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmResetAutoReply = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportReceivedContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmExportReceivedMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClearReceivedMessageList = New System.Windows.Forms.ToolStripMenuItem()
        Me.chStatus = New System.Windows.Forms.ColumnHeader()
        Me.menuWhatsAppContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuWhatsAppGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSentCampaigns = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuReceivedMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLogs = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSendingSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLanguages = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuNewAutoReplyRule = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSetAutoReply = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseTimer = New System.Windows.Forms.Timer(Me._components)
        Me.CefBrowser = New System.Windows.Forms.WebBrowser()
        Me.menuAccounts = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDashboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cmClearAttachmentList = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertCountryCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmExportContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClearList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuReceivedMsg = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.cmExportReceivedMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClearReceivedMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuGroupGrabber = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.menuCreateNewProfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmAudios = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuResetApplication = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripSeparator()
        Me.MinimizeButton = New System.Windows.Forms.PictureBox()
        Me.MaximizeButton = New System.Windows.Forms.PictureBox()
        Me.CloseButton = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AddButtonCheckBox = New System.Windows.Forms.CheckBox()
        Me.btnScheduleSend = New System.Windows.Forms.Button()
        Me.btnSendNow = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnSaveCampaign = New System.Windows.Forms.Button()
        Me.btnEmoji = New System.Windows.Forms.LinkLabel()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.chSetButtons = New System.Windows.Forms.ColumnHeader()
        Me.chButtonType1 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonTitle1 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonValue1 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonType2 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonTitle2 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonType3 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonTitle3 = New System.Windows.Forms.ColumnHeader()
        Me.chButtonValue3 = New System.Windows.Forms.ColumnHeader()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.Timer1 = New System.Windows.Forms.Timer(Me._components)
        Me.ConnectionStatusLabel = New System.Windows.Forms.Label()
        Me.DateRemainingLabel = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Title1TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Payload1TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Title2TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Title3TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Payload2TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Payload3TextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Combo1 = New MetroFramework.Controls.MetroComboBox()
        Me.Combo2 = New MetroFramework.Controls.MetroComboBox()
        Me.Combo3 = New MetroFramework.Controls.MetroComboBox()
        Me.AutoReplyToggle = New MetroFramework.Controls.MetroToggle()
        Me.CustomerSupportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitStoreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemoVideoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuWhatsNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.chVar6 = New System.Windows.Forms.ColumnHeader()
        Me.chVar7 = New System.Windows.Forms.ColumnHeader()
        Me.chVar8 = New System.Windows.Forms.ColumnHeader()
        Me.chVar9 = New System.Windows.Forms.ColumnHeader()
        Me.chVar10 = New System.Windows.Forms.ColumnHeader()
        Me.cmVariable6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmVariable10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmInsertVariable10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkModeToggle = New MetroFramework.Controls.MetroToggle()
        Me.lblDarkMode = New System.Windows.Forms.Label()
        Me.chButtonValue2 = New System.Windows.Forms.ColumnHeader()
        Me.tabMessage1 = New System.Windows.Forms.TabPage()
        Me.MessageTextBox = New System.Windows.Forms.TextBox()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.CntxtMsg = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnMain.SuspendLayout()
        Me.MnStrpImports.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.LinkFullName.SuspendLayout()
        Me.cmImports.SuspendLayout()
        Me.PnlNumbers.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tabMessages.SuspendLayout()
        Me.ContextMenuMediaType.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ContextMenuInsert.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.ContextMenuStripAttachFiles.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.RulesContextMenuStrip.SuspendLayout()
        Me.RulesActionsContextMenu.SuspendLayout()
        Me.ExportReceivedContextMenuStrip.SuspendLayout()
        Me.ContextMenuReceivedMsg.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.tabMessage1.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.CntxtMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Panel11.Controls.Add(Me.HeadarPanel)
        Me.Panel11.Controls.Add(Me.MinimizeButton)
        Me.Panel11.Controls.Add(Me.MaximizeButton)
        Me.Panel11.Controls.Add(Me.CloseButton)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1280, 34)
        Me.Panel11.TabIndex = 0
        '
        'HeadarPanel
        '
        Me.HeadarPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadarPanel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.HeadarPanel.ForeColor = System.Drawing.Color.White
        Me.HeadarPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeadarPanel.Name = "HeadarPanel"
        Me.HeadarPanel.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.HeadarPanel.Size = New System.Drawing.Size(1160, 34)
        Me.HeadarPanel.TabIndex = 0
        Me.HeadarPanel.Text = "LordaNia"
        Me.HeadarPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MinimizeButton
        '
        Me.MinimizeButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MinimizeButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.MinimizeButton.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.MinimizeButton.ForeColor = System.Drawing.Color.White
        Me.MinimizeButton.Location = New System.Drawing.Point(1160, 0)
        Me.MinimizeButton.Name = "MinimizeButton"
        Me.MinimizeButton.Size = New System.Drawing.Size(40, 34)
        Me.MinimizeButton.TabIndex = 1
        Me.MinimizeButton.TabStop = False
        Me.MinimizeButton.Text = "—"
        '
        'MaximizeButton
        '
        Me.MaximizeButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaximizeButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.MaximizeButton.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.MaximizeButton.ForeColor = System.Drawing.Color.White
        Me.MaximizeButton.Location = New System.Drawing.Point(1200, 0)
        Me.MaximizeButton.Name = "MaximizeButton"
        Me.MaximizeButton.Size = New System.Drawing.Size(40, 34)
        Me.MaximizeButton.TabIndex = 2
        Me.MaximizeButton.TabStop = False
        Me.MaximizeButton.Text = "□"
        '
        'CloseButton
        '
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.CloseButton.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.CloseButton.ForeColor = System.Drawing.Color.White
        Me.CloseButton.Location = New System.Drawing.Point(1240, 0)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(40, 34)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.TabStop = False
        Me.CloseButton.Text = "✕"
        '
        'mnMain
        '
        Me.mnMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.menuEdit, Me.menuView, Me.menuTools, Me.menuHelp})
        Me.mnMain.Location = New System.Drawing.Point(0, 34)
        Me.mnMain.Name = "mnMain"
        Me.mnMain.Size = New System.Drawing.Size(1280, 24)
        Me.mnMain.TabIndex = 1
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNewBulk, Me.ToolStripMenuItem1, Me.menuImportNumbers, Me.menuImportMessage, Me.ToolStripMenuItem3, Me.menuExportNumbers, Me.ToolStripMenuItem4, Me.menuSaveMessage, Me.ToolStripMenuItem5, Me.menuExit})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(52, 20)
        Me.menuFile.Text = "&File"
        '
        'menuNewBulk
        '
        Me.menuNewBulk.Name = "menuNewBulk"
        Me.menuNewBulk.Size = New System.Drawing.Size(220, 22)
        Me.menuNewBulk.Text = "New bulk"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        'menuImportNumbers
        '
        Me.menuImportNumbers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFromFiles, Me.menuManual, Me.menuWhatsAppContacts, Me.menuWhatsAppGroups})
        Me.menuImportNumbers.Name = "menuImportNumbers"
        Me.menuImportNumbers.Size = New System.Drawing.Size(220, 22)
        Me.menuImportNumbers.Text = "Import numbers"
        '
        'menuFromFiles
        '
        Me.menuFromFiles.Name = "menuFromFiles"
        Me.menuFromFiles.Size = New System.Drawing.Size(220, 22)
        Me.menuFromFiles.Text = "From files..."
        '
        'menuManual
        '
        Me.menuManual.Name = "menuManual"
        Me.menuManual.Size = New System.Drawing.Size(220, 22)
        Me.menuManual.Text = "Manual..."
        '
        'menuWhatsAppContacts
        '
        Me.menuWhatsAppContacts.Name = "menuWhatsAppContacts"
        Me.menuWhatsAppContacts.Size = New System.Drawing.Size(220, 22)
        Me.menuWhatsAppContacts.Text = "WhatsApp contacts"
        '
        'menuWhatsAppGroups
        '
        Me.menuWhatsAppGroups.Name = "menuWhatsAppGroups"
        Me.menuWhatsAppGroups.Size = New System.Drawing.Size(220, 22)
        Me.menuWhatsAppGroups.Text = "WhatsApp groups"
        '
        'menuImportMessage
        '
        Me.menuImportMessage.Name = "menuImportMessage"
        Me.menuImportMessage.Size = New System.Drawing.Size(220, 22)
        Me.menuImportMessage.Text = "Import message..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(217, 6)
        '
        'menuExportNumbers
        '
        Me.menuExportNumbers.Name = "menuExportNumbers"
        Me.menuExportNumbers.Size = New System.Drawing.Size(220, 22)
        Me.menuExportNumbers.Text = "Export numbers..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(217, 6)
        '
        'menuSaveMessage
        '
        Me.menuSaveMessage.Name = "menuSaveMessage"
        Me.menuSaveMessage.Size = New System.Drawing.Size(220, 22)
        Me.menuSaveMessage.Text = "Save message..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(217, 6)
        '
        'menuExit
        '
        Me.menuExit.Name = "menuExit"
        Me.menuExit.Size = New System.Drawing.Size(220, 22)
        Me.menuExit.Text = "Exit"
        '
        'menuEdit
        '
        Me.menuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuClearNumbersList, Me.menuClearMessage, Me.ToolStripMenuItem13, Me.menuClearLog})
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(52, 20)
        Me.menuEdit.Text = "&Edit"
        '
        'menuClearNumbersList
        '
        Me.menuClearNumbersList.Name = "menuClearNumbersList"
        Me.menuClearNumbersList.Size = New System.Drawing.Size(220, 22)
        Me.menuClearNumbersList.Text = "Clear numbers list"
        '
        'menuClearMessage
        '
        Me.menuClearMessage.Name = "menuClearMessage"
        Me.menuClearMessage.Size = New System.Drawing.Size(220, 22)
        Me.menuClearMessage.Text = "Clear message"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(217, 6)
        '
        'menuClearLog
        '
        Me.menuClearLog.Name = "menuClearLog"
        Me.menuClearLog.Size = New System.Drawing.Size(220, 22)
        Me.menuClearLog.Text = "Clear log"
        '
        'menuView
        '
        Me.menuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSentCampaigns, Me.menuReceivedMessage, Me.ToolStripMenuItem23, Me.menuLogs})
        Me.menuView.Name = "menuView"
        Me.menuView.Size = New System.Drawing.Size(52, 20)
        Me.menuView.Text = "&View"
        '
        'menuSentCampaigns
        '
        Me.menuSentCampaigns.Name = "menuSentCampaigns"
        Me.menuSentCampaigns.Size = New System.Drawing.Size(220, 22)
        Me.menuSentCampaigns.Text = "Sent campaigns"
        '
        'menuReceivedMessage
        '
        Me.menuReceivedMessage.Name = "menuReceivedMessage"
        Me.menuReceivedMessage.Size = New System.Drawing.Size(220, 22)
        Me.menuReceivedMessage.Text = "Received messages"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(217, 6)
        '
        'menuLogs
        '
        Me.menuLogs.Name = "menuLogs"
        Me.menuLogs.Size = New System.Drawing.Size(220, 22)
        Me.menuLogs.Text = "Save log..."
        '
        'menuTools
        '
        Me.menuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNumberFilter, Me.menuGroupGrabber, Me.ToolStripMenuItem25, Me.menuAccounts, Me.menuDashboard, Me.menuCreateNewProfile, Me.ToolStripMenuItem7, Me.menuNewAutoReplyRule, Me.menuSetAutoReply, Me.ToolStripMenuItem30, Me.menuSettings, Me.menuResetApplication})
        Me.menuTools.Name = "menuTools"
        Me.menuTools.Size = New System.Drawing.Size(60, 20)
        Me.menuTools.Text = "&Tools"
        '
        'menuNumberFilter
        '
        Me.menuNumberFilter.Name = "menuNumberFilter"
        Me.menuNumberFilter.Size = New System.Drawing.Size(220, 22)
        Me.menuNumberFilter.Text = "Number filter"
        '
        'menuGroupGrabber
        '
        Me.menuGroupGrabber.Name = "menuGroupGrabber"
        Me.menuGroupGrabber.Size = New System.Drawing.Size(220, 22)
        Me.menuGroupGrabber.Text = "Group grabber"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(217, 6)
        '
        'menuAccounts
        '
        Me.menuAccounts.Name = "menuAccounts"
        Me.menuAccounts.Size = New System.Drawing.Size(220, 22)
        Me.menuAccounts.Text = "Accounts"
        '
        'menuDashboard
        '
        Me.menuDashboard.Name = "menuDashboard"
        Me.menuDashboard.Size = New System.Drawing.Size(220, 22)
        Me.menuDashboard.Text = "Dashboard"
        '
        'menuCreateNewProfile
        '
        Me.menuCreateNewProfile.Name = "menuCreateNewProfile"
        Me.menuCreateNewProfile.Size = New System.Drawing.Size(220, 22)
        Me.menuCreateNewProfile.Text = "Create new profile..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(217, 6)
        '
        'menuNewAutoReplyRule
        '
        Me.menuNewAutoReplyRule.Name = "menuNewAutoReplyRule"
        Me.menuNewAutoReplyRule.Size = New System.Drawing.Size(220, 22)
        Me.menuNewAutoReplyRule.Text = "New auto-reply rule..."
        '
        'menuSetAutoReply
        '
        Me.menuSetAutoReply.Name = "menuSetAutoReply"
        Me.menuSetAutoReply.Size = New System.Drawing.Size(220, 22)
        Me.menuSetAutoReply.Text = "Set auto reply"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(217, 6)
        '
        'menuSettings
        '
        Me.menuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSendingSettings, Me.ToolStripMenuItem24, Me.menuLanguages})
        Me.menuSettings.Name = "menuSettings"
        Me.menuSettings.Size = New System.Drawing.Size(220, 22)
        Me.menuSettings.Text = "Settings"
        '
        'menuSendingSettings
        '
        Me.menuSendingSettings.Name = "menuSendingSettings"
        Me.menuSendingSettings.Size = New System.Drawing.Size(220, 22)
        Me.menuSendingSettings.Text = "Sending settings"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(217, 6)
        '
        'menuLanguages
        '
        Me.menuLanguages.Name = "menuLanguages"
        Me.menuLanguages.Size = New System.Drawing.Size(220, 22)
        Me.menuLanguages.Text = "Languages"
        '
        'menuResetApplication
        '
        Me.menuResetApplication.Name = "menuResetApplication"
        Me.menuResetApplication.Size = New System.Drawing.Size(220, 22)
        Me.menuResetApplication.Text = "Reset application"
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCheckForUpdate, Me.menuWhatsNew, Me.CustomerSupportMenuItem, Me.VisitStoreMenuItem, Me.DemoVideoMenuItem})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(52, 20)
        Me.menuHelp.Text = "&Help"
        '
        'menuCheckForUpdate
        '
        Me.menuCheckForUpdate.Name = "menuCheckForUpdate"
        Me.menuCheckForUpdate.Size = New System.Drawing.Size(220, 22)
        Me.menuCheckForUpdate.Text = "Check for update"
        '
        'menuWhatsNew
        '
        Me.menuWhatsNew.Name = "menuWhatsNew"
        Me.menuWhatsNew.Size = New System.Drawing.Size(220, 22)
        Me.menuWhatsNew.Text = "What's new"
        '
        'CustomerSupportMenuItem
        '
        Me.CustomerSupportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem32, Me.EmailMenuItem})
        Me.CustomerSupportMenuItem.Name = "CustomerSupportMenuItem"
        Me.CustomerSupportMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CustomerSupportMenuItem.Text = "Customer support"
        '
        'MenuItem32
        '
        Me.MenuItem32.Name = "MenuItem32"
        Me.MenuItem32.Size = New System.Drawing.Size(220, 22)
        Me.MenuItem32.Text = "Support"
        '
        'EmailMenuItem
        '
        Me.EmailMenuItem.Name = "EmailMenuItem"
        Me.EmailMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.EmailMenuItem.Text = "E-mail"
        '
        'VisitStoreMenuItem
        '
        Me.VisitStoreMenuItem.Name = "VisitStoreMenuItem"
        Me.VisitStoreMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.VisitStoreMenuItem.Text = "Visit store"
        '
        'DemoVideoMenuItem
        '
        Me.DemoVideoMenuItem.Name = "DemoVideoMenuItem"
        Me.DemoVideoMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.DemoVideoMenuItem.Text = "Demo video"
        '
        'cmImports
        '
        Me.cmImports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmImportFromFile, Me.cmManualImport, Me.ToolStripMenuItem14, Me.cmImportFromWhatsAppContacts, Me.cmImportFromWhatsAppGroups, Me.ToolStripMenuItem15, Me.cmClearList2})
        Me.cmImports.Name = "cmImports"
        Me.cmImports.Size = New System.Drawing.Size(221, 126)
        '
        'cmImportFromFile
        '
        Me.cmImportFromFile.Name = "cmImportFromFile"
        Me.cmImportFromFile.Size = New System.Drawing.Size(220, 22)
        Me.cmImportFromFile.Text = "Import from file..."
        '
        'cmManualImport
        '
        Me.cmManualImport.Name = "cmManualImport"
        Me.cmManualImport.Size = New System.Drawing.Size(220, 22)
        Me.cmManualImport.Text = "Manual import..."
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(217, 6)
        '
        'cmImportFromWhatsAppContacts
        '
        Me.cmImportFromWhatsAppContacts.Name = "cmImportFromWhatsAppContacts"
        Me.cmImportFromWhatsAppContacts.Size = New System.Drawing.Size(220, 22)
        Me.cmImportFromWhatsAppContacts.Text = "From WhatsApp contacts"
        '
        'cmImportFromWhatsAppGroups
        '
        Me.cmImportFromWhatsAppGroups.Name = "cmImportFromWhatsAppGroups"
        Me.cmImportFromWhatsAppGroups.Size = New System.Drawing.Size(220, 22)
        Me.cmImportFromWhatsAppGroups.Text = "From WhatsApp groups"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(217, 6)
        '
        'cmClearList2
        '
        Me.cmClearList2.Name = "cmClearList2"
        Me.cmClearList2.Size = New System.Drawing.Size(220, 22)
        Me.cmClearList2.Text = "Clear list"
        '
        'MnStrpImports
        '
        Me.MnStrpImports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmImportFromFile2, Me.cmManualImport2, Me.ToolStripMenuItem12, Me.cmInsertCountryCode, Me.ToolStripMenuItem27, Me.cmExportContacts, Me.ToolStripMenuItem28, Me.cmClearList, Me.ToolStripMenuItem11, Me.cmDeleteNumber})
        Me.MnStrpImports.Name = "MnStrpImports"
        Me.MnStrpImports.Size = New System.Drawing.Size(221, 170)
        '
        'cmImportFromFile2
        '
        Me.cmImportFromFile2.Name = "cmImportFromFile2"
        Me.cmImportFromFile2.Size = New System.Drawing.Size(220, 22)
        Me.cmImportFromFile2.Text = "Import from file..."
        '
        'cmManualImport2
        '
        Me.cmManualImport2.Name = "cmManualImport2"
        Me.cmManualImport2.Size = New System.Drawing.Size(220, 22)
        Me.cmManualImport2.Text = "Manual import..."
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(217, 6)
        '
        'cmInsertCountryCode
        '
        Me.cmInsertCountryCode.Name = "cmInsertCountryCode"
        Me.cmInsertCountryCode.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertCountryCode.Text = "Insert country code..."
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(217, 6)
        '
        'cmExportContacts
        '
        Me.cmExportContacts.Name = "cmExportContacts"
        Me.cmExportContacts.Size = New System.Drawing.Size(220, 22)
        Me.cmExportContacts.Text = "Export contacts..."
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(217, 6)
        '
        'cmClearList
        '
        Me.cmClearList.Name = "cmClearList"
        Me.cmClearList.Size = New System.Drawing.Size(220, 22)
        Me.cmClearList.Text = "Clear list"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(217, 6)
        '
        'cmDeleteNumber
        '
        Me.cmDeleteNumber.Name = "cmDeleteNumber"
        Me.cmDeleteNumber.Size = New System.Drawing.Size(220, 22)
        Me.cmDeleteNumber.Text = "Delete selected"
        '
        'ContextMenuMediaType
        '
        Me.ContextMenuMediaType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSetCaption, Me.ToolStripMenuItem2, Me.cmOpenFile, Me.cmDeleteFile, Me.ToolStripMenuItem6, Me.cmClearAttachmentList})
        Me.ContextMenuMediaType.Name = "ContextMenuMediaType"
        Me.ContextMenuMediaType.Size = New System.Drawing.Size(221, 104)
        '
        'cmSetCaption
        '
        Me.cmSetCaption.Name = "cmSetCaption"
        Me.cmSetCaption.Size = New System.Drawing.Size(220, 22)
        Me.cmSetCaption.Text = "Caption and buttons..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(217, 6)
        '
        'cmOpenFile
        '
        Me.cmOpenFile.Name = "cmOpenFile"
        Me.cmOpenFile.Size = New System.Drawing.Size(220, 22)
        Me.cmOpenFile.Text = "Open file"
        '
        'cmDeleteFile
        '
        Me.cmDeleteFile.Name = "cmDeleteFile"
        Me.cmDeleteFile.Size = New System.Drawing.Size(220, 22)
        Me.cmDeleteFile.Text = "Remove file"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(217, 6)
        '
        'cmClearAttachmentList
        '
        Me.cmClearAttachmentList.Name = "cmClearAttachmentList"
        Me.cmClearAttachmentList.Size = New System.Drawing.Size(220, 22)
        Me.cmClearAttachmentList.Text = "Clear attachments"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmVariable1, Me.cmVariable2, Me.cmVariable3, Me.cmVariable4, Me.cmVariable5, Me.cmVariable6, Me.cmVariable7, Me.cmVariable8, Me.cmVariable9, Me.cmVariable10})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 224)
        '
        'cmVariable1
        '
        Me.cmVariable1.Name = "cmVariable1"
        Me.cmVariable1.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable1.Text = "Variable 1"
        '
        'cmVariable2
        '
        Me.cmVariable2.Name = "cmVariable2"
        Me.cmVariable2.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable2.Text = "Variable 2"
        '
        'cmVariable3
        '
        Me.cmVariable3.Name = "cmVariable3"
        Me.cmVariable3.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable3.Text = "Variable 3"
        '
        'cmVariable4
        '
        Me.cmVariable4.Name = "cmVariable4"
        Me.cmVariable4.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable4.Text = "Variable 4"
        '
        'cmVariable5
        '
        Me.cmVariable5.Name = "cmVariable5"
        Me.cmVariable5.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable5.Text = "Variable 5"
        '
        'cmVariable6
        '
        Me.cmVariable6.Name = "cmVariable6"
        Me.cmVariable6.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable6.Text = "Variable 6"
        '
        'cmVariable7
        '
        Me.cmVariable7.Name = "cmVariable7"
        Me.cmVariable7.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable7.Text = "Variable 7"
        '
        'cmVariable8
        '
        Me.cmVariable8.Name = "cmVariable8"
        Me.cmVariable8.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable8.Text = "Variable 8"
        '
        'cmVariable9
        '
        Me.cmVariable9.Name = "cmVariable9"
        Me.cmVariable9.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable9.Text = "Variable 9"
        '
        'cmVariable10
        '
        Me.cmVariable10.Name = "cmVariable10"
        Me.cmVariable10.Size = New System.Drawing.Size(220, 22)
        Me.cmVariable10.Text = "Variable 10"
        '
        'ContextMenuInsert
        '
        Me.ContextMenuInsert.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmInsertFullName, Me.cmInsertFirstName, Me.cmInsertLastName, Me.ToolStripMenuItem17, Me.cmInsertVariable, Me.ToolStripMenuItem18, Me.cmInsertRandomTag, Me.cmInsertSpintax})
        Me.ContextMenuInsert.Name = "ContextMenuInsert"
        Me.ContextMenuInsert.Size = New System.Drawing.Size(221, 148)
        '
        'cmInsertFullName
        '
        Me.cmInsertFullName.Name = "cmInsertFullName"
        Me.cmInsertFullName.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertFullName.Text = "Full name"
        '
        'cmInsertFirstName
        '
        Me.cmInsertFirstName.Name = "cmInsertFirstName"
        Me.cmInsertFirstName.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertFirstName.Text = "First name"
        '
        'cmInsertLastName
        '
        Me.cmInsertLastName.Name = "cmInsertLastName"
        Me.cmInsertLastName.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertLastName.Text = "Last name"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(217, 6)
        '
        'cmInsertVariable
        '
        Me.cmInsertVariable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmInsertVariable1, Me.cmInsertVariable2, Me.cmInsertVariable3, Me.cmInsertVariable4, Me.cmInsertVariable5, Me.cmInsertVariable6, Me.cmInsertVariable7, Me.cmInsertVariable8, Me.cmInsertVariable9, Me.cmInsertVariable10})
        Me.cmInsertVariable.Name = "cmInsertVariable"
        Me.cmInsertVariable.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable.Text = "Variable"
        '
        'cmInsertVariable1
        '
        Me.cmInsertVariable1.Name = "cmInsertVariable1"
        Me.cmInsertVariable1.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable1.Text = "Variable 1"
        '
        'cmInsertVariable2
        '
        Me.cmInsertVariable2.Name = "cmInsertVariable2"
        Me.cmInsertVariable2.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable2.Text = "Variable 2"
        '
        'cmInsertVariable3
        '
        Me.cmInsertVariable3.Name = "cmInsertVariable3"
        Me.cmInsertVariable3.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable3.Text = "Variable 3"
        '
        'cmInsertVariable4
        '
        Me.cmInsertVariable4.Name = "cmInsertVariable4"
        Me.cmInsertVariable4.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable4.Text = "Variable 4"
        '
        'cmInsertVariable5
        '
        Me.cmInsertVariable5.Name = "cmInsertVariable5"
        Me.cmInsertVariable5.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable5.Text = "Variable 5"
        '
        'cmInsertVariable6
        '
        Me.cmInsertVariable6.Name = "cmInsertVariable6"
        Me.cmInsertVariable6.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable6.Text = "Variable 6"
        '
        'cmInsertVariable7
        '
        Me.cmInsertVariable7.Name = "cmInsertVariable7"
        Me.cmInsertVariable7.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable7.Text = "Variable 7"
        '
        'cmInsertVariable8
        '
        Me.cmInsertVariable8.Name = "cmInsertVariable8"
        Me.cmInsertVariable8.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable8.Text = "Variable 8"
        '
        'cmInsertVariable9
        '
        Me.cmInsertVariable9.Name = "cmInsertVariable9"
        Me.cmInsertVariable9.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable9.Text = "Variable 9"
        '
        'cmInsertVariable10
        '
        Me.cmInsertVariable10.Name = "cmInsertVariable10"
        Me.cmInsertVariable10.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertVariable10.Text = "Variable 10"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(217, 6)
        '
        'cmInsertRandomTag
        '
        Me.cmInsertRandomTag.Name = "cmInsertRandomTag"
        Me.cmInsertRandomTag.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertRandomTag.Text = "Random tag"
        '
        'cmInsertSpintax
        '
        Me.cmInsertSpintax.Name = "cmInsertSpintax"
        Me.cmInsertSpintax.Size = New System.Drawing.Size(220, 22)
        Me.cmInsertSpintax.Text = "Spintax..."
        '
        'CntxtMsg
        '
        Me.CntxtMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("😀", Nothing, AddressOf InsertFirstEmojiAtCaret), New System.Windows.Forms.ToolStripMenuItem("🙁", Nothing, AddressOf InsertSecondEmojiAtCaret), New System.Windows.Forms.ToolStripMenuItem("😎", Nothing, AddressOf InsertThirdEmojiAtCaret), New System.Windows.Forms.ToolStripMenuItem("😴", Nothing, AddressOf InsertFourthEmojiAtCaret), New System.Windows.Forms.ToolStripMenuItem("😂", Nothing, AddressOf InsertFifthEmojiAtCaret), New System.Windows.Forms.ToolStripMenuItem("🤑", Nothing, AddressOf InsertSixthEmojiAtCaret), New System.Windows.Forms.ToolStripSeparator(), New System.Windows.Forms.ToolStripMenuItem("Selection to 🙂", Nothing, AddressOf ReplaceSelectionWithSmileEmoji), New System.Windows.Forms.ToolStripMenuItem("Selection to 😍", Nothing, AddressOf ReplaceSelectionWithHeartEyesEmoji)})
        Me.CntxtMsg.Name = "CntxtMsg"
        Me.CntxtMsg.Size = New System.Drawing.Size(181, 214)
        '
        'ContextMenuStripAttachFiles
        '
        Me.ContextMenuStripAttachFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmPhotos, Me.cmVideos, Me.cmAudios, Me.ToolStripMenuItem20, Me.cmPDF, Me.cmDocuments})
        Me.ContextMenuStripAttachFiles.Name = "ContextMenuStripAttachFiles"
        Me.ContextMenuStripAttachFiles.Size = New System.Drawing.Size(221, 120)
        '
        'cmPhotos
        '
        Me.cmPhotos.Name = "cmPhotos"
        Me.cmPhotos.Size = New System.Drawing.Size(220, 22)
        Me.cmPhotos.Text = "Photos"
        '
        'cmVideos
        '
        Me.cmVideos.Name = "cmVideos"
        Me.cmVideos.Size = New System.Drawing.Size(220, 22)
        Me.cmVideos.Text = "Videos"
        '
        'cmAudios
        '
        Me.cmAudios.Name = "cmAudios"
        Me.cmAudios.Size = New System.Drawing.Size(220, 22)
        Me.cmAudios.Text = "Audios"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(217, 6)
        '
        'cmPDF
        '
        Me.cmPDF.Name = "cmPDF"
        Me.cmPDF.Size = New System.Drawing.Size(220, 22)
        Me.cmPDF.Text = "PDF"
        '
        'cmDocuments
        '
        Me.cmDocuments.Name = "cmDocuments"
        Me.cmDocuments.Size = New System.Drawing.Size(220, 22)
        Me.cmDocuments.Text = "Documents"
        '
        'RulesContextMenuStrip
        '
        Me.RulesContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmWelcomeMessage, Me.ToolStripMenuItem19, Me.cmAddAutoReplyRule})
        Me.RulesContextMenuStrip.Name = "RulesContextMenuStrip"
        Me.RulesContextMenuStrip.Size = New System.Drawing.Size(221, 54)
        '
        'cmWelcomeMessage
        '
        Me.cmWelcomeMessage.Name = "cmWelcomeMessage"
        Me.cmWelcomeMessage.Size = New System.Drawing.Size(220, 22)
        Me.cmWelcomeMessage.Text = "Welcome message"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(217, 6)
        '
        'cmAddAutoReplyRule
        '
        Me.cmAddAutoReplyRule.Name = "cmAddAutoReplyRule"
        Me.cmAddAutoReplyRule.Size = New System.Drawing.Size(220, 22)
        Me.cmAddAutoReplyRule.Text = "Add auto-reply rule..."
        '
        'RulesActionsContextMenu
        '
        Me.RulesActionsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmModifyRule, Me.cmDeleteRule, Me.ToolStripMenuItem22, Me.cmResetAutoReply})
        Me.RulesActionsContextMenu.Name = "RulesActionsContextMenu"
        Me.RulesActionsContextMenu.Size = New System.Drawing.Size(221, 76)
        '
        'cmModifyRule
        '
        Me.cmModifyRule.Name = "cmModifyRule"
        Me.cmModifyRule.Size = New System.Drawing.Size(220, 22)
        Me.cmModifyRule.Text = "Modify rule..."
        '
        'cmDeleteRule
        '
        Me.cmDeleteRule.Name = "cmDeleteRule"
        Me.cmDeleteRule.Size = New System.Drawing.Size(220, 22)
        Me.cmDeleteRule.Text = "Delete rule"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(217, 6)
        '
        'cmResetAutoReply
        '
        Me.cmResetAutoReply.Name = "cmResetAutoReply"
        Me.cmResetAutoReply.Size = New System.Drawing.Size(220, 22)
        Me.cmResetAutoReply.Text = "Reset auto reply"
        '
        'ExportReceivedContextMenuStrip
        '
        Me.ExportReceivedContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmExportReceivedMessage, Me.ToolStripMenuItem21, Me.cmClearReceivedMessageList})
        Me.ExportReceivedContextMenuStrip.Name = "ExportReceivedContextMenuStrip"
        Me.ExportReceivedContextMenuStrip.Size = New System.Drawing.Size(221, 54)
        '
        'cmExportReceivedMessage
        '
        Me.cmExportReceivedMessage.Name = "cmExportReceivedMessage"
        Me.cmExportReceivedMessage.Size = New System.Drawing.Size(220, 22)
        Me.cmExportReceivedMessage.Text = "Export messages..."
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(217, 6)
        '
        'cmClearReceivedMessageList
        '
        Me.cmClearReceivedMessageList.Name = "cmClearReceivedMessageList"
        Me.cmClearReceivedMessageList.Size = New System.Drawing.Size(220, 22)
        Me.cmClearReceivedMessageList.Text = "Clear list"
        '
        'ContextMenuReceivedMsg
        '
        Me.ContextMenuReceivedMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmExportReceivedMessages, Me.ToolStripMenuItem29, Me.cmClearReceivedMessage})
        Me.ContextMenuReceivedMsg.Name = "ContextMenuReceivedMsg"
        Me.ContextMenuReceivedMsg.Size = New System.Drawing.Size(221, 54)
        '
        'cmExportReceivedMessages
        '
        Me.cmExportReceivedMessages.Name = "cmExportReceivedMessages"
        Me.cmExportReceivedMessages.Size = New System.Drawing.Size(220, 22)
        Me.cmExportReceivedMessages.Text = "Export messages..."
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(217, 6)
        '
        'cmClearReceivedMessage
        '
        Me.cmClearReceivedMessage.Name = "cmClearReceivedMessage"
        Me.cmClearReceivedMessage.Size = New System.Drawing.Size(220, 22)
        Me.cmClearReceivedMessage.Text = "Clear list"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Save"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageListMediaType
        '
        Me.ImageListMediaType.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListMediaType.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListMediaType.TransparentColor = System.Drawing.Color.Transparent
        '
        'TimerLcs
        '
        Me.TimerLcs.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'EventTimer
        '
        Me.EventTimer.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'LicenseTimer
        '
        Me.LicenseTimer.Enabled = True
        Me.LicenseTimer.Interval = 3600000
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel19.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel19.Location = New System.Drawing.Point(0, 734)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1280, 26)
        Me.Panel19.TabIndex = 3
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.Controls.Add(Me.ConnectionStatusLabel, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblLoginStatus, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DateRemainingLabel, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDarkMode, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DarkModeToggle, 5, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1280, 26)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'ConnectionStatusLabel
        '
        Me.ConnectionStatusLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ConnectionStatusLabel.AutoSize = True
        Me.ConnectionStatusLabel.Location = New System.Drawing.Point(3, 6)
        Me.ConnectionStatusLabel.Margin = New System.Windows.Forms.Padding(6, 0, 18, 0)
        Me.ConnectionStatusLabel.Name = "ConnectionStatusLabel"
        Me.ConnectionStatusLabel.Size = New System.Drawing.Size(120, 13)
        Me.ConnectionStatusLabel.TabIndex = 0
        Me.ConnectionStatusLabel.Text = "Internet: checking..."
        '
        'lblLoginStatus
        '
        Me.lblLoginStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLoginStatus.AutoSize = True
        Me.lblLoginStatus.Location = New System.Drawing.Point(183, 6)
        Me.lblLoginStatus.Margin = New System.Windows.Forms.Padding(6, 0, 18, 0)
        Me.lblLoginStatus.Name = "lblLoginStatus"
        Me.lblLoginStatus.Size = New System.Drawing.Size(120, 13)
        Me.lblLoginStatus.TabIndex = 1
        Me.lblLoginStatus.Text = ""
        '
        'DateRemainingLabel
        '
        Me.DateRemainingLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DateRemainingLabel.AutoSize = True
        Me.DateRemainingLabel.Location = New System.Drawing.Point(363, 6)
        Me.DateRemainingLabel.Margin = New System.Windows.Forms.Padding(6, 0, 18, 0)
        Me.DateRemainingLabel.Name = "DateRemainingLabel"
        Me.DateRemainingLabel.Size = New System.Drawing.Size(120, 13)
        Me.DateRemainingLabel.TabIndex = 2
        Me.DateRemainingLabel.Text = ""
        '
        'lblDarkMode
        '
        Me.lblDarkMode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDarkMode.AutoSize = True
        Me.lblDarkMode.Location = New System.Drawing.Point(1160, 6)
        Me.lblDarkMode.Name = "lblDarkMode"
        Me.lblDarkMode.Size = New System.Drawing.Size(60, 13)
        Me.lblDarkMode.TabIndex = 3
        Me.lblDarkMode.Text = "Dark mode"
        '
        'DarkModeToggle
        '
        Me.DarkModeToggle.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DarkModeToggle.AutoSize = True
        Me.DarkModeToggle.Location = New System.Drawing.Point(1226, 5)
        Me.DarkModeToggle.Name = "DarkModeToggle"
        Me.DarkModeToggle.Size = New System.Drawing.Size(15, 14)
        Me.DarkModeToggle.TabIndex = 4
        Me.DarkModeToggle.UseVisualStyleBackColor = True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TableLayoutPanel1)
        Me.MainPanel.Controls.Add(Me.Panel18)
        Me.MainPanel.Controls.Add(Me.Panel2)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 58)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(6)
        Me.MainPanel.Size = New System.Drawing.Size(1280, 676)
        Me.MainPanel.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1268, 620)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.PnlNumbers, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.listNumbers, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel17, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(412, 614)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'PnlNumbers
        '
        Me.PnlNumbers.Controls.Add(Me.lblWaNumbers)
        Me.PnlNumbers.Controls.Add(Me.btnGroupGrabber)
        Me.PnlNumbers.Controls.Add(Me.btnImport)
        Me.PnlNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlNumbers.Location = New System.Drawing.Point(3, 3)
        Me.PnlNumbers.Name = "PnlNumbers"
        Me.PnlNumbers.Size = New System.Drawing.Size(406, 30)
        Me.PnlNumbers.TabIndex = 0
        '
        'lblWaNumbers
        '
        Me.lblWaNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaNumbers.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblWaNumbers.Location = New System.Drawing.Point(0, 0)
        Me.lblWaNumbers.Name = "lblWaNumbers"
        Me.lblWaNumbers.Size = New System.Drawing.Size(196, 30)
        Me.lblWaNumbers.TabIndex = 0
        Me.lblWaNumbers.Text = "Contacts"
        Me.lblWaNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGroupGrabber
        '
        Me.btnGroupGrabber.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGroupGrabber.Location = New System.Drawing.Point(196, 0)
        Me.btnGroupGrabber.Name = "btnGroupGrabber"
        Me.btnGroupGrabber.Size = New System.Drawing.Size(110, 30)
        Me.btnGroupGrabber.TabIndex = 1
        Me.btnGroupGrabber.Text = "Group grabber"
        Me.btnGroupGrabber.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnImport.Location = New System.Drawing.Point(306, 0)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(100, 30)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "Import..."
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'listNumbers
        '
        Me.listNumbers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chNumber, Me.chVar1, Me.chVar2, Me.chVar3, Me.chVar4, Me.chVar5, Me.chVar6, Me.chVar7, Me.chVar8, Me.chVar9, Me.chVar10})
        Me.listNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listNumbers.FullRowSelect = True
        Me.listNumbers.GridLines = True
        Me.listNumbers.HideSelection = False
        Me.listNumbers.Location = New System.Drawing.Point(3, 39)
        Me.listNumbers.Name = "listNumbers"
        Me.listNumbers.Size = New System.Drawing.Size(406, 542)
        Me.listNumbers.TabIndex = 1
        Me.listNumbers.UseCompatibleStateImageBehavior = False
        Me.listNumbers.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 150
        '
        'chNumber
        '
        Me.chNumber.Text = "Number"
        Me.chNumber.Width = 120
        '
        'chVar1
        '
        Me.chVar1.Text = "Var 1"
        Me.chVar1.Width = 80
        '
        'chVar2
        '
        Me.chVar2.Text = "Var 2"
        Me.chVar2.Width = 80
        '
        'chVar3
        '
        Me.chVar3.Text = "Var 3"
        Me.chVar3.Width = 80
        '
        'chVar4
        '
        Me.chVar4.Text = "Var 4"
        Me.chVar4.Width = 80
        '
        'chVar5
        '
        Me.chVar5.Text = "Var 5"
        Me.chVar5.Width = 80
        '
        'chVar6
        '
        Me.chVar6.Text = "Var 6"
        Me.chVar6.Width = 80
        '
        'chVar7
        '
        Me.chVar7.Text = "Var 7"
        Me.chVar7.Width = 80
        '
        'chVar8
        '
        Me.chVar8.Text = "Var 8"
        Me.chVar8.Width = 80
        '
        'chVar9
        '
        Me.chVar9.Text = "Var 9"
        Me.chVar9.Width = 80
        '
        'chVar10
        '
        Me.chVar10.Text = "Var 10"
        Me.chVar10.Width = 80
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(3, 587)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(406, 24)
        Me.Panel17.TabIndex = 2
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 7
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.lblTotal, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LblTotalRow, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblContacts, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LblContactsCount, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblGroups, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LblGroupsCount, 5, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(406, 24)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(3, 5)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(40, 13)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total:"
        '
        'LblTotalRow
        '
        Me.LblTotalRow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LblTotalRow.AutoSize = True
        Me.LblTotalRow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblTotalRow.Location = New System.Drawing.Point(63, 5)
        Me.LblTotalRow.Margin = New System.Windows.Forms.Padding(3, 0, 15, 0)
        Me.LblTotalRow.Name = "LblTotalRow"
        Me.LblTotalRow.Size = New System.Drawing.Size(40, 13)
        Me.LblTotalRow.TabIndex = 1
        Me.LblTotalRow.Text = "0"
        '
        'lblContacts
        '
        Me.lblContacts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblContacts.AutoSize = True
        Me.lblContacts.Location = New System.Drawing.Point(123, 5)
        Me.lblContacts.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblContacts.Name = "lblContacts"
        Me.lblContacts.Size = New System.Drawing.Size(40, 13)
        Me.lblContacts.TabIndex = 2
        Me.lblContacts.Text = "Contacts:"
        '
        'LblContactsCount
        '
        Me.LblContactsCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LblContactsCount.AutoSize = True
        Me.LblContactsCount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblContactsCount.Location = New System.Drawing.Point(183, 5)
        Me.LblContactsCount.Margin = New System.Windows.Forms.Padding(3, 0, 15, 0)
        Me.LblContactsCount.Name = "LblContactsCount"
        Me.LblContactsCount.Size = New System.Drawing.Size(40, 13)
        Me.LblContactsCount.TabIndex = 3
        Me.LblContactsCount.Text = "0"
        '
        'lblGroups
        '
        Me.lblGroups.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblGroups.AutoSize = True
        Me.lblGroups.Location = New System.Drawing.Point(243, 5)
        Me.lblGroups.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblGroups.Name = "lblGroups"
        Me.lblGroups.Size = New System.Drawing.Size(40, 13)
        Me.lblGroups.TabIndex = 4
        Me.lblGroups.Text = "Groups:"
        '
        'LblGroupsCount
        '
        Me.LblGroupsCount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LblGroupsCount.AutoSize = True
        Me.LblGroupsCount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblGroupsCount.Location = New System.Drawing.Point(303, 5)
        Me.LblGroupsCount.Margin = New System.Windows.Forms.Padding(3, 0, 15, 0)
        Me.LblGroupsCount.Name = "LblGroupsCount"
        Me.LblGroupsCount.Size = New System.Drawing.Size(40, 13)
        Me.LblGroupsCount.TabIndex = 5
        Me.LblGroupsCount.Text = "0"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.tabMessages, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox1, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel6, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.listAttachment, 0, 5)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 6
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(488, 614)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblMessage)
        Me.Panel4.Controls.Add(Me.btnDeleteMessage)
        Me.Panel4.Controls.Add(Me.btnAddMessage)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(482, 30)
        Me.Panel4.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(262, 30)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Messages"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeleteMessage
        '
        Me.btnDeleteMessage.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDeleteMessage.Location = New System.Drawing.Point(262, 0)
        Me.btnDeleteMessage.Name = "btnDeleteMessage"
        Me.btnDeleteMessage.Size = New System.Drawing.Size(110, 30)
        Me.btnDeleteMessage.TabIndex = 1
        Me.btnDeleteMessage.Text = "Remove message"
        Me.btnDeleteMessage.UseVisualStyleBackColor = True
        '
        'btnAddMessage
        '
        Me.btnAddMessage.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAddMessage.Location = New System.Drawing.Point(372, 0)
        Me.btnAddMessage.Name = "btnAddMessage"
        Me.btnAddMessage.Size = New System.Drawing.Size(110, 30)
        Me.btnAddMessage.TabIndex = 2
        Me.btnAddMessage.Text = "Add message"
        Me.btnAddMessage.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnBold)
        Me.Panel5.Controls.Add(Me.BtnItalic)
        Me.Panel5.Controls.Add(Me.BtnStrike)
        Me.Panel5.Controls.Add(Me.btnEmoji)
        Me.Panel5.Controls.Add(Me.btnInsert)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.btnSave)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 39)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(482, 28)
        Me.Panel5.TabIndex = 1
        '
        'btnBold
        '
        Me.btnBold.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBold.Location = New System.Drawing.Point(0, 0)
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Size = New System.Drawing.Size(34, 28)
        Me.btnBold.TabIndex = 0
        Me.btnBold.Text = "B"
        Me.btnBold.UseVisualStyleBackColor = True
        '
        'BtnItalic
        '
        Me.BtnItalic.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.BtnItalic.Location = New System.Drawing.Point(38, 0)
        Me.BtnItalic.Name = "BtnItalic"
        Me.BtnItalic.Size = New System.Drawing.Size(34, 28)
        Me.BtnItalic.TabIndex = 1
        Me.BtnItalic.Text = "I"
        Me.BtnItalic.UseVisualStyleBackColor = True
        '
        'BtnStrike
        '
        Me.BtnStrike.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Strikeout)
        Me.BtnStrike.Location = New System.Drawing.Point(76, 0)
        Me.BtnStrike.Name = "BtnStrike"
        Me.BtnStrike.Size = New System.Drawing.Size(34, 28)
        Me.BtnStrike.TabIndex = 2
        Me.BtnStrike.Text = "S"
        Me.BtnStrike.UseVisualStyleBackColor = True
        '
        'btnEmoji
        '
        Me.btnEmoji.AutoSize = True
        Me.btnEmoji.Location = New System.Drawing.Point(124, 7)
        Me.btnEmoji.Name = "btnEmoji"
        Me.btnEmoji.Size = New System.Drawing.Size(36, 13)
        Me.btnEmoji.TabIndex = 3
        Me.btnEmoji.TabStop = True
        Me.btnEmoji.Text = "Emoji"
        '
        'btnInsert
        '
        Me.btnInsert.Location = New System.Drawing.Point(176, 0)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(110, 28)
        Me.btnInsert.TabIndex = 4
        Me.btnInsert.Text = "Insert..."
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'tabMessages
        '
        Me.tabMessages.Controls.Add(Me.tabMessage1)
        Me.tabMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMessages.Location = New System.Drawing.Point(3, 73)
        Me.tabMessages.Name = "tabMessages"
        Me.tabMessages.SelectedIndex = 0
        Me.tabMessages.Size = New System.Drawing.Size(482, 232)
        Me.tabMessages.TabIndex = 2
        '
        'tabMessage1
        '
        Me.tabMessage1.Controls.Add(Me.MessageTextBox)
        Me.tabMessage1.Location = New System.Drawing.Point(4, 22)
        Me.tabMessage1.Name = "tabMessage1"
        Me.tabMessage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMessage1.Size = New System.Drawing.Size(474, 206)
        Me.tabMessage1.TabIndex = 0
        Me.tabMessage1.Text = "Message 1"
        Me.tabMessage1.UseVisualStyleBackColor = True
        '
        'MessageTextBox
        '
        Me.MessageTextBox.BackColor = System.Drawing.Color.White
        Me.MessageTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MessageTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MessageTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MessageTextBox.Location = New System.Drawing.Point(3, 3)
        Me.MessageTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = "MessageTextBox"
        Me.MessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageTextBox.Size = New System.Drawing.Size(468, 200)
        Me.MessageTextBox.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox1.Controls.Add(Me.AddButtonCheckBox)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 311)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(482, 134)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Buttons"
        '
        'AddButtonCheckBox
        '
        Me.AddButtonCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AddButtonCheckBox.Location = New System.Drawing.Point(3, 16)
        Me.AddButtonCheckBox.Name = "AddButtonCheckBox"
        Me.AddButtonCheckBox.Size = New System.Drawing.Size(476, 22)
        Me.AddButtonCheckBox.TabIndex = 0
        Me.AddButtonCheckBox.Text = "Add buttons to the message"
        Me.AddButtonCheckBox.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Combo1, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Title1TextBox, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Payload1TextBox, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Combo2, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Title2TextBox, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Payload2TextBox, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Combo3, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Title3TextBox, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Payload3TextBox, 2, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 38)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(476, 93)
        Me.TableLayoutPanel7.TabIndex = 1
        '
        'Combo1
        '
        Me.Combo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Location = New System.Drawing.Point(3, 3)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(124, 21)
        Me.Combo1.TabIndex = 0
        '
        'Title1TextBox
        '
        Me.Title1TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Title1TextBox.Location = New System.Drawing.Point(133, 3)
        Me.Title1TextBox.Name = "Title1TextBox"
        Me.Title1TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Title1TextBox.TabIndex = 1
        '
        'Payload1TextBox
        '
        Me.Payload1TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload1TextBox.Location = New System.Drawing.Point(306, 3)
        Me.Payload1TextBox.Name = "Payload1TextBox"
        Me.Payload1TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Payload1TextBox.TabIndex = 2
        '
        'Combo2
        '
        Me.Combo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.FormattingEnabled = True
        Me.Combo2.Location = New System.Drawing.Point(3, 33)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(124, 21)
        Me.Combo2.TabIndex = 3
        '
        'Title2TextBox
        '
        Me.Title2TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Title2TextBox.Location = New System.Drawing.Point(133, 33)
        Me.Title2TextBox.Name = "Title2TextBox"
        Me.Title2TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Title2TextBox.TabIndex = 4
        '
        'Payload2TextBox
        '
        Me.Payload2TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload2TextBox.Location = New System.Drawing.Point(306, 33)
        Me.Payload2TextBox.Name = "Payload2TextBox"
        Me.Payload2TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Payload2TextBox.TabIndex = 5
        '
        'Combo3
        '
        Me.Combo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.FormattingEnabled = True
        Me.Combo3.Location = New System.Drawing.Point(3, 63)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(124, 21)
        Me.Combo3.TabIndex = 6
        '
        'Title3TextBox
        '
        Me.Title3TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Title3TextBox.Location = New System.Drawing.Point(133, 63)
        Me.Title3TextBox.Name = "Title3TextBox"
        Me.Title3TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Title3TextBox.TabIndex = 7
        '
        'Payload3TextBox
        '
        Me.Payload3TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload3TextBox.Location = New System.Drawing.Point(306, 63)
        Me.Payload3TextBox.Name = "Payload3TextBox"
        Me.Payload3TextBox.Size = New System.Drawing.Size(167, 21)
        Me.Payload3TextBox.TabIndex = 8
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblAttachment)
        Me.Panel6.Controls.Add(Me.BtnImgBrowse)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(482, 30)
        Me.Panel6.TabIndex = 4
        '
        'lblAttachment
        '
        Me.lblAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAttachment.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAttachment.Location = New System.Drawing.Point(0, 0)
        Me.lblAttachment.Name = "lblAttachment"
        Me.lblAttachment.Size = New System.Drawing.Size(372, 30)
        Me.lblAttachment.TabIndex = 0
        Me.lblAttachment.Text = "Attachments"
        Me.lblAttachment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnImgBrowse
        '
        Me.BtnImgBrowse.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnImgBrowse.Location = New System.Drawing.Point(372, 0)
        Me.BtnImgBrowse.Name = "BtnImgBrowse"
        Me.BtnImgBrowse.Size = New System.Drawing.Size(110, 30)
        Me.BtnImgBrowse.TabIndex = 1
        Me.BtnImgBrowse.Text = "Attach..."
        Me.BtnImgBrowse.UseVisualStyleBackColor = True
        '
        'listAttachment
        '
        Me.listAttachment.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFileName, Me.chMediaType, Me.chCaption})
        Me.listAttachment.ContextMenuStrip = Me.ContextMenuMediaType
        Me.listAttachment.SmallImageList = Me.ImageListMediaType
        Me.listAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listAttachment.FullRowSelect = True
        Me.listAttachment.GridLines = True
        Me.listAttachment.HideSelection = False
        Me.listAttachment.Location = New System.Drawing.Point(3, 39)
        Me.listAttachment.Name = "listAttachment"
        Me.listAttachment.Size = New System.Drawing.Size(482, 124)
        Me.listAttachment.TabIndex = 5
        Me.listAttachment.UseCompatibleStateImageBehavior = False
        Me.listAttachment.View = System.Windows.Forms.View.Details
        '
        'chFileName
        '
        Me.chFileName.Text = "File"
        Me.chFileName.Width = 200
        '
        'chMediaType
        '
        Me.chMediaType.Text = "Type"
        Me.chMediaType.Width = 90
        '
        'chCaption
        '
        Me.chCaption.Text = "Caption"
        Me.chCaption.Width = 170
        '
        'chSetButtons
        '
        Me.chSetButtons.Text = "Buttons"
        Me.chSetButtons.Width = 60
        '
        'chButtonType1
        '
        Me.chButtonType1.Text = "Type 1"
        Me.chButtonType1.Width = 60
        '
        'chButtonTitle1
        '
        Me.chButtonTitle1.Text = "Title 1"
        Me.chButtonTitle1.Width = 80
        '
        'chButtonValue1
        '
        Me.chButtonValue1.Text = "Value 1"
        Me.chButtonValue1.Width = 80
        '
        'chButtonType2
        '
        Me.chButtonType2.Text = "Type 2"
        Me.chButtonType2.Width = 60
        '
        'chButtonTitle2
        '
        Me.chButtonTitle2.Text = "Title 2"
        Me.chButtonTitle2.Width = 80
        '
        'chButtonValue2
        '
        Me.chButtonValue2.Text = "Value 2"
        Me.chButtonValue2.Width = 80
        '
        'chButtonType3
        '
        Me.chButtonType3.Text = "Type 3"
        Me.chButtonType3.Width = 60
        '
        'chButtonTitle3
        '
        Me.chButtonTitle3.Text = "Title 3"
        Me.chButtonTitle3.Width = 80
        '
        'chButtonValue3
        '
        Me.chButtonValue3.Text = "Value 3"
        Me.chButtonValue3.Width = 80
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Panel12, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.LstRules, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel16, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.LstChats, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel15, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.TxtLog, 0, 5)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(349, 614)
        Me.TableLayoutPanel5.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lblAutoReply)
        Me.Panel12.Controls.Add(Me.AutoReplyToggle)
        Me.Panel12.Controls.Add(Me.ButtonRules)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(3, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(343, 30)
        Me.Panel12.TabIndex = 0
        '
        'lblAutoReply
        '
        Me.lblAutoReply.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAutoReply.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAutoReply.Location = New System.Drawing.Point(0, 0)
        Me.lblAutoReply.Name = "lblAutoReply"
        Me.lblAutoReply.Size = New System.Drawing.Size(183, 30)
        Me.lblAutoReply.TabIndex = 0
        Me.lblAutoReply.Text = "Auto reply"
        Me.lblAutoReply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AutoReplyToggle
        '
        Me.AutoReplyToggle.Dock = System.Windows.Forms.DockStyle.Right
        Me.AutoReplyToggle.Location = New System.Drawing.Point(183, 0)
        Me.AutoReplyToggle.Name = "AutoReplyToggle"
        Me.AutoReplyToggle.Size = New System.Drawing.Size(60, 30)
        Me.AutoReplyToggle.TabIndex = 1
        Me.AutoReplyToggle.Text = "On"
        Me.AutoReplyToggle.UseVisualStyleBackColor = True
        '
        'ButtonRules
        '
        Me.ButtonRules.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRules.Location = New System.Drawing.Point(243, 0)
        Me.ButtonRules.Name = "ButtonRules"
        Me.ButtonRules.Size = New System.Drawing.Size(100, 30)
        Me.ButtonRules.TabIndex = 2
        Me.ButtonRules.Text = "Rules..."
        Me.ButtonRules.UseVisualStyleBackColor = True
        '
        'LstRules
        '
        Me.LstRules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRuleName, Me.chKeywords, Me.chStatus})
        Me.LstRules.ContextMenuStrip = Me.RulesActionsContextMenu
        Me.LstRules.MultiSelect = False
        Me.LstRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstRules.FullRowSelect = True
        Me.LstRules.GridLines = True
        Me.LstRules.HideSelection = False
        Me.LstRules.Location = New System.Drawing.Point(3, 39)
        Me.LstRules.Name = "LstRules"
        Me.LstRules.Size = New System.Drawing.Size(343, 150)
        Me.LstRules.TabIndex = 1
        Me.LstRules.UseCompatibleStateImageBehavior = False
        Me.LstRules.View = System.Windows.Forms.View.Details
        '
        'chRuleName
        '
        Me.chRuleName.Text = "Rule"
        Me.chRuleName.Width = 100
        '
        'chKeywords
        '
        Me.chKeywords.Text = "Keywords"
        Me.chKeywords.Width = 150
        '
        'chStatus
        '
        Me.chStatus.Text = "Status"
        Me.chStatus.Width = 70
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.lblReceivedMessage)
        Me.Panel16.Controls.Add(Me.Button17)
        Me.Panel16.Controls.Add(Me.btnReceivedMessage)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(3, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(343, 30)
        Me.Panel16.TabIndex = 2
        '
        'lblReceivedMessage
        '
        Me.lblReceivedMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReceivedMessage.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblReceivedMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblReceivedMessage.Name = "lblReceivedMessage"
        Me.lblReceivedMessage.Size = New System.Drawing.Size(203, 30)
        Me.lblReceivedMessage.TabIndex = 0
        Me.lblReceivedMessage.Text = "Received messages"
        Me.lblReceivedMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button17
        '
        Me.Button17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button17.Location = New System.Drawing.Point(203, 0)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(40, 30)
        Me.Button17.TabIndex = 1
        Me.Button17.Text = "..."
        Me.Button17.UseVisualStyleBackColor = True
        '
        'btnReceivedMessage
        '
        Me.btnReceivedMessage.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnReceivedMessage.Location = New System.Drawing.Point(243, 0)
        Me.btnReceivedMessage.Name = "btnReceivedMessage"
        Me.btnReceivedMessage.Size = New System.Drawing.Size(100, 30)
        Me.btnReceivedMessage.TabIndex = 2
        Me.btnReceivedMessage.Text = "Open"
        Me.btnReceivedMessage.UseVisualStyleBackColor = True
        '
        'LstChats
        '
        Me.LstChats.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDate, Me.chSenderNumber, Me.chMessage})
        Me.LstChats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstChats.FullRowSelect = True
        Me.LstChats.GridLines = True
        Me.LstChats.HideSelection = False
        Me.LstChats.Location = New System.Drawing.Point(3, 39)
        Me.LstChats.Name = "LstChats"
        Me.LstChats.Size = New System.Drawing.Size(343, 150)
        Me.LstChats.TabIndex = 3
        Me.LstChats.UseCompatibleStateImageBehavior = False
        Me.LstChats.View = System.Windows.Forms.View.Details
        '
        'chDate
        '
        Me.chDate.Text = "Date"
        Me.chDate.Width = 110
        '
        'chSenderNumber
        '
        Me.chSenderNumber.Text = "Sender"
        Me.chSenderNumber.Width = 100
        '
        'chMessage
        '
        Me.chMessage.Text = "Message"
        Me.chMessage.Width = 200
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Label4)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(3, 416)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(343, 24)
        Me.Panel15.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(343, 30)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Log"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLog
        '
        Me.TxtLog.BackColor = System.Drawing.Color.White
        Me.TxtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtLog.Location = New System.Drawing.Point(3, 446)
        Me.TxtLog.Multiline = True
        Me.TxtLog.Name = "TxtLog"
        Me.TxtLog.ReadOnly = True
        Me.TxtLog.Size = New System.Drawing.Size(343, 165)
        Me.TxtLog.TabIndex = 5
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.btnSendNow)
        Me.Panel18.Controls.Add(Me.btnScheduleSend)
        Me.Panel18.Controls.Add(Me.btnSaveCampaign)
        Me.Panel18.Controls.Add(Me.btnCampaigns)
        Me.Panel18.Controls.Add(Me.btnOpenWhatsApp)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel18.Location = New System.Drawing.Point(6, 626)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(1268, 44)
        Me.Panel18.TabIndex = 1
        '
        'btnSendNow
        '
        Me.btnSendNow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSendNow.Location = New System.Drawing.Point(0, 6)
        Me.btnSendNow.Name = "btnSendNow"
        Me.btnSendNow.Size = New System.Drawing.Size(130, 34)
        Me.btnSendNow.TabIndex = 0
        Me.btnSendNow.Text = "Send now"
        Me.btnSendNow.UseVisualStyleBackColor = True
        '
        'btnScheduleSend
        '
        Me.btnScheduleSend.Location = New System.Drawing.Point(136, 6)
        Me.btnScheduleSend.Name = StringTable.GetString1482()
        Me.btnScheduleSend.Size = New System.Drawing.Size(130, 34)
        Me.btnScheduleSend.TabIndex = 1
        Me.btnScheduleSend.Text = "Schedule send"
        Me.btnScheduleSend.UseVisualStyleBackColor = True
        '
        'btnSaveCampaign
        '
        Me.btnSaveCampaign.Location = New System.Drawing.Point(272, 6)
        Me.btnSaveCampaign.Name = "btnSaveCampaign"
        Me.btnSaveCampaign.Size = New System.Drawing.Size(130, 34)
        Me.btnSaveCampaign.TabIndex = 2
        Me.btnSaveCampaign.Text = "Save campaign"
        Me.btnSaveCampaign.UseVisualStyleBackColor = True
        '
        'btnCampaigns
        '
        Me.btnCampaigns.Location = New System.Drawing.Point(408, 6)
        Me.btnCampaigns.Name = "btnCampaigns"
        Me.btnCampaigns.Size = New System.Drawing.Size(130, 34)
        Me.btnCampaigns.TabIndex = 3
        Me.btnCampaigns.Text = "Campaigns"
        Me.btnCampaigns.UseVisualStyleBackColor = True
        '
        'btnOpenWhatsApp
        '
        Me.btnOpenWhatsApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenWhatsApp.Location = New System.Drawing.Point(1138, 6)
        Me.btnOpenWhatsApp.Name = "btnOpenWhatsApp"
        Me.btnOpenWhatsApp.Size = New System.Drawing.Size(130, 34)
        Me.btnOpenWhatsApp.TabIndex = 4
        Me.btnOpenWhatsApp.Text = "Open WhatsApp"
        Me.btnOpenWhatsApp.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel13)
        Me.Panel2.Controls.Add(Me.Panel14)
        Me.Panel2.Controls.Add(Me.Panel20)
        Me.Panel2.Controls.Add(Me.Panel21)
        Me.Panel2.Controls.Add(Me.Panel22)
        Me.Panel2.Controls.Add(Me.LinkFullName)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel8)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel9)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel10)
        Me.Panel2.Controls.Add(Me.btnSentCampaign)
        Me.Panel2.Controls.Add(Me.btnWelcomeMessage)
        Me.Panel2.Controls.Add(Me.btnAutoReply)
        Me.Panel2.Controls.Add(Me.btnSettings)
        Me.Panel2.Controls.Add(Me.btnRenew)
        Me.Panel2.Controls.Add(Me.btnNumberFilter)
        Me.Panel2.Controls.Add(Me.btnReset)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 10)
        Me.Panel2.TabIndex = 2
        Me.Panel2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 10)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 10)
        Me.Panel3.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 10)
        Me.Panel7.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 10)
        Me.Panel8.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(10, 10)
        Me.Panel9.TabIndex = 4
        '
        'Panel13
        '
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(10, 10)
        Me.Panel13.TabIndex = 5
        '
        'Panel14
        '
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(10, 10)
        Me.Panel14.TabIndex = 6
        '
        'Panel20
        '
        Me.Panel20.Location = New System.Drawing.Point(0, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(10, 10)
        Me.Panel20.TabIndex = 7
        '
        'Panel21
        '
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(10, 10)
        Me.Panel21.TabIndex = 8
        '
        'Panel22
        '
        Me.Panel22.Location = New System.Drawing.Point(0, 0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(10, 10)
        Me.Panel22.TabIndex = 9
        '
        'LinkFullName
        '
        Me.LinkFullName.Location = New System.Drawing.Point(0, 0)
        Me.LinkFullName.Name = "LinkFullName"
        Me.LinkFullName.Size = New System.Drawing.Size(10, 10)
        Me.LinkFullName.TabIndex = 10
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(10, 10)
        Me.TableLayoutPanel8.TabIndex = 11
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(10, 10)
        Me.TableLayoutPanel9.TabIndex = 12
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(10, 10)
        Me.TableLayoutPanel10.TabIndex = 13
        '
        'btnSentCampaign
        '
        Me.btnSentCampaign.Location = New System.Drawing.Point(0, 0)
        Me.btnSentCampaign.Name = "btnSentCampaign"
        Me.btnSentCampaign.Size = New System.Drawing.Size(10, 10)
        Me.btnSentCampaign.TabIndex = 14
        Me.btnSentCampaign.Text = "Sent campaigns"
        Me.btnSentCampaign.UseVisualStyleBackColor = True
        '
        'btnWelcomeMessage
        '
        Me.btnWelcomeMessage.Location = New System.Drawing.Point(0, 0)
        Me.btnWelcomeMessage.Name = "btnWelcomeMessage"
        Me.btnWelcomeMessage.Size = New System.Drawing.Size(10, 10)
        Me.btnWelcomeMessage.TabIndex = 15
        Me.btnWelcomeMessage.Text = "Welcome message"
        Me.btnWelcomeMessage.UseVisualStyleBackColor = True
        '
        'btnAutoReply
        '
        Me.btnAutoReply.Location = New System.Drawing.Point(0, 0)
        Me.btnAutoReply.Name = "btnAutoReply"
        Me.btnAutoReply.Size = New System.Drawing.Size(10, 10)
        Me.btnAutoReply.TabIndex = 16
        Me.btnAutoReply.Text = "Auto reply"
        Me.btnAutoReply.UseVisualStyleBackColor = True
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(0, 0)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(10, 10)
        Me.btnSettings.TabIndex = 17
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnRenew
        '
        Me.btnRenew.Location = New System.Drawing.Point(0, 0)
        Me.btnRenew.Name = "btnRenew"
        Me.btnRenew.Size = New System.Drawing.Size(10, 10)
        Me.btnRenew.TabIndex = 18
        Me.btnRenew.Text = "Renew"
        Me.btnRenew.UseVisualStyleBackColor = True
        '
        'btnNumberFilter
        '
        Me.btnNumberFilter.Location = New System.Drawing.Point(0, 0)
        Me.btnNumberFilter.Name = "btnNumberFilter"
        Me.btnNumberFilter.Size = New System.Drawing.Size(10, 10)
        Me.btnNumberFilter.TabIndex = 19
        Me.btnNumberFilter.Text = "Number filter"
        Me.btnNumberFilter.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(0, 0)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(10, 10)
        Me.btnReset.TabIndex = 20
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(366, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(82, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save template"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(290, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 28)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Templates..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(10, 10)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(0, 0)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(10, 10)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'CefBrowser
        '
        Me.CefBrowser.Location = New System.Drawing.Point(0, 0)
        Me.CefBrowser.Name = "CefBrowser"
        Me.CefBrowser.Size = New System.Drawing.Size(10, 10)
        Me.CefBrowser.TabIndex = 27
        Me.CefBrowser.Visible = False
        '
        'WebView21
        '
        Me.WebView21.Location = New System.Drawing.Point(0, 0)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(10, 10)
        Me.WebView21.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.mnMain)
        Me.Controls.Add(Me.Panel11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.mnMain
        Me.MinimumSize = New System.Drawing.Size(1000, 640)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LordaNia"
        '
        'Title bar: dragging and the three caption boxes
        '
        AddHandler Me.Panel11.MouseDown, AddressOf HandleMouseDown
        AddHandler Me.Panel11.MouseMove, AddressOf HandleMouseMove
        AddHandler Me.Panel11.MouseUp, AddressOf HandleMouseUp
        AddHandler Me.HeadarPanel.MouseDown, AddressOf HandleMouseDown
        AddHandler Me.HeadarPanel.MouseMove, AddressOf HandleMouseMove
        AddHandler Me.HeadarPanel.MouseUp, AddressOf HandleMouseUp
        AddHandler Me.MinimizeButton.Paint, AddressOf PaintCaptionGlyph
        AddHandler Me.MaximizeButton.Paint, AddressOf PaintCaptionGlyph
        AddHandler Me.CloseButton.Paint, AddressOf PaintCaptionGlyph
        AddHandler Me.CloseButton.Click, Sub() Me.Close()
        AddHandler Me.MinimizeButton.Click, Sub() Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        AddHandler Me.MaximizeButton.Click, Sub() Me.WindowState = If(Me.WindowState = System.Windows.Forms.FormWindowState.Maximized, System.Windows.Forms.FormWindowState.Normal, System.Windows.Forms.FormWindowState.Maximized)
        '
        'Contacts: imports, list menu and keys
        '
        AddHandler Me.btnImport.Click, Sub() Me.cmImports.Show(Me.btnImport, New System.Drawing.Point(0, Me.btnImport.Height))
        AddHandler Me.cmImportFromFile.Click, Sub() FromFiles()
        AddHandler Me.cmImportFromFile2.Click, Sub() FromFiles()
        AddHandler Me.menuFromFiles.Click, Sub() FromFiles()
        AddHandler Me.cmManualImport.Click, Sub() ManualImports()
        AddHandler Me.cmManualImport2.Click, Sub() ManualImports()
        AddHandler Me.menuManual.Click, Sub() ManualImports()
        AddHandler Me.cmImportFromWhatsAppContacts.Click, Sub() LoadContacts()
        AddHandler Me.menuWhatsAppContacts.Click, Sub() LoadContacts()
        AddHandler Me.cmImportFromWhatsAppGroups.Click, AddressOf btWAGroupImport_Click
        AddHandler Me.menuWhatsAppGroups.Click, AddressOf btWAGroupImport_Click
        AddHandler Me.cmClearList2.Click, AddressOf ClearListAndRefresh
        AddHandler Me.MnStrpImports.Opening, AddressOf UpdateButtonVisibility
        AddHandler Me.cmDeleteNumber.Click, AddressOf RemoveSelectedItems
        AddHandler Me.cmInsertCountryCode.Click, AddressOf InsertCountryCodes
        AddHandler Me.cmExportContacts.Click, AddressOf ExportContactsToFile
        AddHandler Me.menuExportNumbers.Click, AddressOf ExportContactsToFile
        AddHandler Me.cmClearList.Click, AddressOf ClearContactList
        AddHandler Me.menuClearNumbersList.Click, AddressOf ClearContactList
        AddHandler Me.listNumbers.MouseUp, Sub(s As Object, e As System.Windows.Forms.MouseEventArgs) If e.Button = System.Windows.Forms.MouseButtons.Right Then ShowImportsMenu(s, e)
        AddHandler Me.listNumbers.KeyDown, AddressOf DeleteSelectedItemsOnKey
        AddHandler Me.listAttachment.KeyDown, AddressOf DeleteSelectedItemsOnKey
        AddHandler Me.LstChats.KeyDown, AddressOf DeleteSelectedItemsOnKey
        AddHandler Me.btnGroupGrabber.Click, AddressOf ShowGroupContactsAndRefresh
        AddHandler Me.menuGroupGrabber.Click, AddressOf ShowGroupContactsAndRefresh
        '
        'Messages: tabs, formatting, emoji and placeholders
        '
        AddHandler Me.btnAddMessage.Click, AddressOf HandleAddTab
        AddHandler Me.btnDeleteMessage.Click, AddressOf RemoveTab
        AddHandler Me.btnBold.Click, AddressOf InsertOpenTag
        AddHandler Me.BtnItalic.Click, AddressOf WrapSelectionInUnderscores
        AddHandler Me.BtnStrike.Click, AddressOf InsertSeparatorTag
        AddHandler Me.btnEmoji.MouseClick, AddressOf ShowEmojiMenu
        AddHandler Me.btnInsert.MouseDown, AddressOf ShowInsertMenu
        AddHandler Me.cmInsertFullName.Click, AddressOf InsertFirstPlaceholder
        AddHandler Me.cmInsertFirstName.Click, AddressOf InsertSecondPlaceholder
        AddHandler Me.cmInsertLastName.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString880())
        AddHandler Me.cmInsertVariable1.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString881())
        AddHandler Me.cmInsertVariable2.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString882())
        AddHandler Me.cmInsertVariable3.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString883())
        AddHandler Me.cmInsertVariable4.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString884())
        AddHandler Me.cmInsertVariable5.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString885())
        AddHandler Me.cmInsertVariable6.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString886())
        AddHandler Me.cmInsertVariable7.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString887())
        AddHandler Me.cmInsertVariable8.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString888())
        AddHandler Me.cmInsertVariable9.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString889())
        AddHandler Me.cmInsertVariable10.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString890())
        AddHandler Me.cmInsertRandomTag.Click, Sub() InsertPlaceholderAtCaret(StringTable.CachedString891())
        AddHandler Me.cmInsertSpintax.Click, AddressOf InsertSpintaxFromDialog
        AddHandler Me.menuSaveMessage.Click, AddressOf SaveMessageToFile
        AddHandler Me.menuImportMessage.Click, AddressOf LoadTextFileIntoEditor
        AddHandler Me.menuClearMessage.Click, AddressOf ClearCurrentText
        AddHandler Me.Button1.Click, AddressOf ShowMessageTemplates
        AddHandler Me.btnSave.Click, Sub() FrmTemplateName.ShowDialog()
        '
        'Attachments
        '
        AddHandler Me.BtnImgBrowse.Click, Sub() Me.ContextMenuStripAttachFiles.Show(Me.BtnImgBrowse, New System.Drawing.Point(0, Me.BtnImgBrowse.Height))
        AddHandler Me.cmPhotos.Click, AddressOf AddAttachmentFiles
        AddHandler Me.cmVideos.Click, AddressOf AddVideoFiles
        AddHandler Me.cmAudios.Click, AddressOf AddAudioFiles
        AddHandler Me.cmPDF.Click, AddressOf AddDocumentFiles
        AddHandler Me.cmDocuments.Click, AddressOf AddDocumentFiles
        AddHandler Me.cmSetCaption.Click, AddressOf EditAttachmentCaption
        AddHandler Me.listAttachment.DoubleClick, AddressOf EditAttachmentCaption
        AddHandler Me.cmDeleteFile.Click, AddressOf RemoveSelectedAttachment
        AddHandler Me.cmOpenFile.Click, AddressOf InvokeProcessOnSelected
        AddHandler Me.cmClearAttachmentList.Click, AddressOf ClearAttachmentsConfirmed
        '
        'Auto-reply rules
        '
        AddHandler Me.ButtonRules.Click, Sub() Me.RulesContextMenuStrip.Show(Me.ButtonRules, New System.Drawing.Point(0, Me.ButtonRules.Height))
        AddHandler Me.cmAddAutoReplyRule.Click, AddressOf AddAutoReplyRule
        AddHandler Me.menuNewAutoReplyRule.Click, AddressOf AddAutoReplyRuleViaButton
        AddHandler Me.cmModifyRule.Click, AddressOf EditAutoReplyRule
        AddHandler Me.LstRules.DoubleClick, AddressOf EditAutoReplyRule
        AddHandler Me.cmDeleteRule.Click, AddressOf DeleteAutoReplyRule
        AddHandler Me.cmResetAutoReply.Click, AddressOf DeleteDataFile
        '
        'Received messages
        '
        AddHandler Me.Button17.MouseDown, AddressOf ShowReceivedMessageMenu
        AddHandler Me.LstChats.MouseUp, Sub(s As Object, e As System.Windows.Forms.MouseEventArgs) If e.Button = System.Windows.Forms.MouseButtons.Right Then ShowExportReceivedMenu(s, e)
        AddHandler Me.LstChats.DoubleClick, AddressOf OpenReceivedMessageDetails
        AddHandler Me.cmExportReceivedMessage.Click, AddressOf ExportMessagesToCsv
        AddHandler Me.cmExportReceivedMessages.Click, AddressOf ExportMessagesToCsv
        AddHandler Me.cmClearReceivedMessage.Click, AddressOf ClearReceivedMessages
        AddHandler Me.cmClearReceivedMessageList.Click, AddressOf ClearReceivedMessages
        '
        'Log
        '
        AddHandler Me.TxtLog.TextChanged, AddressOf UpdateScrollBars
        AddHandler Me.menuClearLog.Click, AddressOf ConfirmClearDocument
        AddHandler Me.menuLogs.Click, AddressOf SaveDocument
        '
        'Sending, campaigns and the other windows
        '
        AddHandler Me.btnSendNow.Click, AddressOf StartBulkSend
        AddHandler Me.btnScheduleSend.Click, AddressOf StartBulkSend
        AddHandler Me.btnSaveCampaign.Click, Sub() FrmCampaignName.ShowDialog()
        AddHandler Me.btnCampaigns.Click, AddressOf ShowCampaigns
        AddHandler Me.menuSentCampaigns.Click, AddressOf ShowCampaigns
        AddHandler Me.btnReceivedMessage.Click, Sub() FrmReceived.Show()
        AddHandler Me.menuReceivedMessage.Click, Sub() FrmReceived.Show()
        AddHandler Me.btnOpenWhatsApp.Click, Sub() My.Forms.FrmBrowser.Show()
        AddHandler Me.menuCreateNewProfile.Click, Sub() FrmProfile.ShowDialog()
        AddHandler Me.menuAccounts.Click, Sub() FrmIntances.Show()
        AddHandler Me.menuDashboard.Click, Sub() FrmDashboard.Show()
        AddHandler Me.menuCheckForUpdate.Click, AddressOf CheckForUpdates
        AddHandler Me.menuExit.Click, AddressOf ConfirmExit
        AddHandler Me.LicenseTimer.Tick, Sub() fetchLicense()
        Me.CntxtMsg.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.tabMessage1.ResumeLayout(False)
        Me.tabMessage1.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.ContextMenuReceivedMsg.ResumeLayout(False)
        Me.ExportReceivedContextMenuStrip.ResumeLayout(False)
        Me.RulesActionsContextMenu.ResumeLayout(False)
        Me.RulesContextMenuStrip.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.ContextMenuStripAttachFiles.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ContextMenuInsert.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuMediaType.ResumeLayout(False)
        Me.tabMessages.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PnlNumbers.ResumeLayout(False)
        Me.PnlNumbers.PerformLayout()
        Me.cmImports.ResumeLayout(False)
        Me.LinkFullName.ResumeLayout(False)
        Me.LinkFullName.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.MnStrpImports.ResumeLayout(False)
        Me.mnMain.ResumeLayout(False)
        Me.mnMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
