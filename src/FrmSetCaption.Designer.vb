<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetCaption
    Inherits MetroFramework.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TxtCaption = New System.Windows.Forms.TextBox()
        Me.BtnStrike = New System.Windows.Forms.Button()
        Me.BtnItalic = New System.Windows.Forms.Button()
        Me.BtnBold = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnInsertVariable = New System.Windows.Forms.Button()
        Me.ContextMenuParams = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFullNameItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertFirstNameItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertLastNameItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorAfterNames = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertVarItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Variable1Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Variable2Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Variable3Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Variable4Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Variable5Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorBeforeRandom = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertRandomTagItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.Payload1Box = New MetroFramework.Controls.MetroTextBox()
        Me.TitleBox2 = New MetroFramework.Controls.MetroTextBox()
        Me.TitleBox3 = New MetroFramework.Controls.MetroTextBox()
        Me.Payload2Box = New MetroFramework.Controls.MetroTextBox()
        Me.Payload3Box = New MetroFramework.Controls.MetroTextBox()
        Me.TypeCombo1 = New MetroFramework.Controls.MetroComboBox()
        Me.TypeCombo2 = New MetroFramework.Controls.MetroComboBox()
        Me.TypeCombo3 = New MetroFramework.Controls.MetroComboBox()
        Me.TitleBox1 = New MetroFramework.Controls.MetroTextBox()
        Me.AddButtonsCheck = New System.Windows.Forms.CheckBox()
        Me.ContextMenuParams.SuspendLayout()
        Me.TableLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtCaption
        '
        Me.TxtCaption.Location = New System.Drawing.Point(24, 64)
        Me.TxtCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCaption.Multiline = True
        Me.TxtCaption.Name = "TxtCaption"
        Me.TxtCaption.Size = New System.Drawing.Size(619, 208)
        Me.TxtCaption.TabIndex = 0
        '
        'BtnStrike
        '
        Me.BtnStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnStrike.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.BtnStrike.FlatAppearance.BorderSize = 0
        Me.BtnStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStrike.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStrike.ForeColor = System.Drawing.Color.White
        Me.BtnStrike.Location = New System.Drawing.Point(287, 280)
        Me.BtnStrike.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnStrike.Name = "BtnStrike"
        Me.BtnStrike.Size = New System.Drawing.Size(40, 38)
        Me.BtnStrike.TabIndex = 107
        Me.BtnStrike.Text = "a"
        Me.BtnStrike.UseVisualStyleBackColor = False
        '
        'BtnItalic
        '
        Me.BtnItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnItalic.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.BtnItalic.FlatAppearance.BorderSize = 0
        Me.BtnItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItalic.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItalic.ForeColor = System.Drawing.Color.White
        Me.BtnItalic.Location = New System.Drawing.Point(244, 280)
        Me.BtnItalic.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnItalic.Name = "BtnItalic"
        Me.BtnItalic.Size = New System.Drawing.Size(40, 38)
        Me.BtnItalic.TabIndex = 106
        Me.BtnItalic.Text = "a"
        Me.BtnItalic.UseVisualStyleBackColor = False
        '
        'BtnBold
        '
        Me.BtnBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnBold.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.BtnBold.FlatAppearance.BorderSize = 0
        Me.BtnBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBold.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBold.ForeColor = System.Drawing.Color.White
        Me.BtnBold.Location = New System.Drawing.Point(201, 280)
        Me.BtnBold.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBold.Name = "BtnBold"
        Me.BtnBold.Size = New System.Drawing.Size(40, 38)
        Me.BtnBold.TabIndex = 105
        Me.BtnBold.Text = "a"
        Me.BtnBold.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(502, 477)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnOk.Name = "btnOK"
        Me.BtnOk.Size = New System.Drawing.Size(144, 35)
        Me.BtnOk.TabIndex = 108
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(350, 477)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCancel.Name = "btnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(144, 35)
        Me.BtnCancel.TabIndex = 109
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnHelp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.BtnHelp.FlatAppearance.BorderSize = 0
        Me.BtnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHelp.Font = New System.Drawing.Font("Segoe UI Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.White
        Me.BtnHelp.Location = New System.Drawing.Point(159, 280)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "Button1"
        Me.BtnHelp.Size = New System.Drawing.Size(40, 38)
        Me.BtnHelp.TabIndex = 113
        Me.BtnHelp.Text = "😀"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'BtnInsertVariable
        '
        Me.BtnInsertVariable.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnInsertVariable.FlatAppearance.BorderSize = 0
        Me.BtnInsertVariable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInsertVariable.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnInsertVariable.ForeColor = System.Drawing.Color.White
        Me.BtnInsertVariable.Location = New System.Drawing.Point(24, 280)
        Me.BtnInsertVariable.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.BtnInsertVariable.Name = "btnInsertVariable"
        Me.BtnInsertVariable.Size = New System.Drawing.Size(131, 38)
        Me.BtnInsertVariable.TabIndex = 114
        Me.BtnInsertVariable.Text = "Name"
        Me.BtnInsertVariable.UseVisualStyleBackColor = False
        '
        'ContextMenuParams
        '
        Me.ContextMenuParams.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuParams.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFullNameItem, Me.InsertFirstNameItem, Me.InsertLastNameItem, Me.SeparatorAfterNames, Me.InsertVarItem, Me.SeparatorBeforeRandom, Me.InsertRandomTagItem})
        Me.ContextMenuParams.Name = "ContextMenuStripParams"
        Me.ContextMenuParams.Size = New System.Drawing.Size(202, 136)
        '
        'InsertFullNameItem
        '
        Me.InsertFullNameItem.Name = "InsertFullNameToolStripMenuItem"
        Me.InsertFullNameItem.Size = New System.Drawing.Size(201, 24)
        Me.InsertFullNameItem.Text = "Insert {Name}"
        '
        'InsertFirstNameItem
        '
        Me.InsertFirstNameItem.Name = "InsertFirstNameToolStripMenuItem"
        Me.InsertFirstNameItem.Size = New System.Drawing.Size(201, 24)
        Me.InsertFirstNameItem.Text = "Insert {First_Name}"
        '
        'InsertLastNameItem
        '
        Me.InsertLastNameItem.Name = "InsertLastNameToolStripMenuItem"
        Me.InsertLastNameItem.Size = New System.Drawing.Size(201, 24)
        Me.InsertLastNameItem.Text = "Insert {Last_Name}"
        '
        'SeparatorAfterNames
        '
        Me.SeparatorAfterNames.Name = "ToolStripMenuItem17"
        Me.SeparatorAfterNames.Size = New System.Drawing.Size(198, 6)
        '
        'InsertVarItem
        '
        Me.InsertVarItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Variable1Item, Me.Variable2Item, Me.Variable3Item, Me.Variable4Item, Me.Variable5Item})
        Me.InsertVarItem.Name = "InsertVarToolStripMenuItem"
        Me.InsertVarItem.Size = New System.Drawing.Size(201, 24)
        Me.InsertVarItem.Text = "Insert {[Var]}"
        '
        'Variable1Item
        '
        Me.Variable1Item.Name = "Variable1ToolStripMenuItem"
        Me.Variable1Item.Size = New System.Drawing.Size(154, 26)
        Me.Variable1Item.Text = "Variable 1"
        '
        'Variable2Item
        '
        Me.Variable2Item.Name = "Variable2ToolStripMenuItem1"
        Me.Variable2Item.Size = New System.Drawing.Size(154, 26)
        Me.Variable2Item.Text = "Variable 2"
        '
        'Variable3Item
        '
        Me.Variable3Item.Name = "Variable3ToolStripMenuItem1"
        Me.Variable3Item.Size = New System.Drawing.Size(154, 26)
        Me.Variable3Item.Text = "Variable 3"
        '
        'Variable4Item
        '
        Me.Variable4Item.Name = "Variable4ToolStripMenuItem1"
        Me.Variable4Item.Size = New System.Drawing.Size(154, 26)
        Me.Variable4Item.Text = "Variable 4"
        '
        'Variable5Item
        '
        Me.Variable5Item.Name = "Variable5ToolStripMenuItem1"
        Me.Variable5Item.Size = New System.Drawing.Size(154, 26)
        Me.Variable5Item.Text = "Variable 5"
        '
        'SeparatorBeforeRandom
        '
        Me.SeparatorBeforeRandom.Name = "ToolStripMenuItem18"
        Me.SeparatorBeforeRandom.Size = New System.Drawing.Size(198, 6)
        '
        'InsertRandomTagItem
        '
        Me.InsertRandomTagItem.Name = "InsertRandomTagToolStripMenuItem"
        Me.InsertRandomTagItem.Size = New System.Drawing.Size(201, 24)
        Me.InsertRandomTagItem.Text = "Insert Rand Tag"
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(132, 477)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "btnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 35)
        Me.BtnSave.TabIndex = 116
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnReset
        '
        Me.BtnReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReset.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.BtnReset.ForeColor = System.Drawing.Color.White
        Me.BtnReset.Location = New System.Drawing.Point(24, 477)
        Me.BtnReset.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnReset.Name = "btnReset"
        Me.BtnReset.Size = New System.Drawing.Size(100, 35)
        Me.BtnReset.TabIndex = 117
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'BtnImport
        '
        Me.BtnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.BtnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImport.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.BtnImport.ForeColor = System.Drawing.Color.White
        Me.BtnImport.Location = New System.Drawing.Point(240, 477)
        Me.BtnImport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnImport.Name = "btnImport"
        Me.BtnImport.Size = New System.Drawing.Size(100, 35)
        Me.BtnImport.TabIndex = 118
        Me.BtnImport.Text = "Import"
        Me.BtnImport.UseVisualStyleBackColor = False
        '
        'TableLayout
        '
        Me.TableLayout.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayout.ColumnCount = 3
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayout.Controls.Add(Me.Payload1Box, 2, 0)
        Me.TableLayout.Controls.Add(Me.TitleBox2, 1, 1)
        Me.TableLayout.Controls.Add(Me.TitleBox3, 1, 2)
        Me.TableLayout.Controls.Add(Me.Payload2Box, 2, 1)
        Me.TableLayout.Controls.Add(Me.Payload3Box, 2, 2)
        Me.TableLayout.Controls.Add(Me.TypeCombo1, 0, 0)
        Me.TableLayout.Controls.Add(Me.TypeCombo2, 0, 1)
        Me.TableLayout.Controls.Add(Me.TypeCombo3, 0, 2)
        Me.TableLayout.Controls.Add(Me.TitleBox1, 1, 0)
        Me.TableLayout.Location = New System.Drawing.Point(25, 356)
        Me.TableLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayout.Name = "TableLayoutPanel10"
        Me.TableLayout.RowCount = 3
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout.Size = New System.Drawing.Size(621, 105)
        Me.TableLayout.TabIndex = 119
        '
        'Payload1Box
        '
        Me.Payload1Box.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload1Box.Location = New System.Drawing.Point(405, 2)
        Me.Payload1Box.Margin = New System.Windows.Forms.Padding(2)
        Me.Payload1Box.Name = "tbPayload1"
        Me.Payload1Box.PromptText = "{First_Name}"
        Me.Payload1Box.Size = New System.Drawing.Size(214, 31)
        Me.Payload1Box.TabIndex = 10
        '
        'TitleBox2
        '
        Me.TitleBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleBox2.Location = New System.Drawing.Point(188, 37)
        Me.TitleBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TitleBox2.Name = "tbTitle2"
        Me.TitleBox2.PromptText = "Label"
        Me.TitleBox2.Size = New System.Drawing.Size(213, 31)
        Me.TitleBox2.TabIndex = 11
        '
        'TitleBox3
        '
        Me.TitleBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleBox3.Location = New System.Drawing.Point(188, 72)
        Me.TitleBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.TitleBox3.Name = "tbTitle3"
        Me.TitleBox3.PromptText = "Label"
        Me.TitleBox3.Size = New System.Drawing.Size(213, 31)
        Me.TitleBox3.TabIndex = 12
        '
        'Payload2Box
        '
        Me.Payload2Box.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload2Box.Location = New System.Drawing.Point(405, 37)
        Me.Payload2Box.Margin = New System.Windows.Forms.Padding(2)
        Me.Payload2Box.Name = "tbPayload2"
        Me.Payload2Box.PromptText = "Url"
        Me.Payload2Box.Size = New System.Drawing.Size(214, 31)
        Me.Payload2Box.TabIndex = 13
        '
        'Payload3Box
        '
        Me.Payload3Box.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Payload3Box.Location = New System.Drawing.Point(405, 72)
        Me.Payload3Box.Margin = New System.Windows.Forms.Padding(2)
        Me.Payload3Box.Name = "tbPayload3"
        Me.Payload3Box.PromptText = "Url"
        Me.Payload3Box.Size = New System.Drawing.Size(214, 31)
        Me.Payload3Box.TabIndex = 14
        '
        'TypeCombo1
        '
        Me.TypeCombo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeCombo1.FormattingEnabled = True
        Me.TypeCombo1.ItemHeight = 24
        Me.TypeCombo1.Items.AddRange(New Object() {"URL", "Call", "Copy"})
        Me.TypeCombo1.Location = New System.Drawing.Point(2, 2)
        Me.TypeCombo1.Margin = New System.Windows.Forms.Padding(2)
        Me.TypeCombo1.MaxDropDownItems = 3
        Me.TypeCombo1.Name = "cb1"
        Me.TypeCombo1.Size = New System.Drawing.Size(182, 30)
        Me.TypeCombo1.TabIndex = 15
        '
        'TypeCombo2
        '
        Me.TypeCombo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeCombo2.FormattingEnabled = True
        Me.TypeCombo2.ItemHeight = 24
        Me.TypeCombo2.Items.AddRange(New Object() {"URL", "Call", "Copy"})
        Me.TypeCombo2.Location = New System.Drawing.Point(2, 37)
        Me.TypeCombo2.Margin = New System.Windows.Forms.Padding(2)
        Me.TypeCombo2.Name = "cb2"
        Me.TypeCombo2.Size = New System.Drawing.Size(182, 30)
        Me.TypeCombo2.TabIndex = 16
        '
        'TypeCombo3
        '
        Me.TypeCombo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeCombo3.FormattingEnabled = True
        Me.TypeCombo3.ItemHeight = 24
        Me.TypeCombo3.Items.AddRange(New Object() {"URL", "Call", "Copy"})
        Me.TypeCombo3.Location = New System.Drawing.Point(2, 72)
        Me.TypeCombo3.Margin = New System.Windows.Forms.Padding(2)
        Me.TypeCombo3.Name = "cb3"
        Me.TypeCombo3.Size = New System.Drawing.Size(182, 30)
        Me.TypeCombo3.TabIndex = 17
        '
        'TitleBox1
        '
        Me.TitleBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleBox1.Location = New System.Drawing.Point(188, 2)
        Me.TitleBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TitleBox1.Name = "tbTitle1"
        Me.TitleBox1.PromptText = "Label"
        Me.TitleBox1.Size = New System.Drawing.Size(213, 31)
        Me.TitleBox1.Style = MetroFramework.MetroColorStyle.Black
        Me.TitleBox1.TabIndex = 9
        '
        'AddButtonsCheck
        '
        Me.AddButtonsCheck.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AddButtonsCheck.AutoSize = True
        Me.AddButtonsCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AddButtonsCheck.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.AddButtonsCheck.Location = New System.Drawing.Point(29, 332)
        Me.AddButtonsCheck.Name = "cbAddButtons"
        Me.AddButtonsCheck.Size = New System.Drawing.Size(103, 21)
        Me.AddButtonsCheck.TabIndex = 120
        Me.AddButtonsCheck.Text = "Add buttons"
        Me.AddButtonsCheck.UseVisualStyleBackColor = True
        '
        'FrmSetCaption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 526)
        Me.Controls.Add(Me.TableLayout)
        Me.Controls.Add(Me.AddButtonsCheck)
        Me.Controls.Add(Me.BtnImport)
        Me.Controls.Add(Me.BtnReset)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnInsertVariable)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnStrike)
        Me.Controls.Add(Me.BtnItalic)
        Me.Controls.Add(Me.BtnBold)
        Me.Controls.Add(Me.TxtCaption)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSetCaption"
        Me.Resizable = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Set caption"
        Me.ContextMenuParams.ResumeLayout(False)
        Me.TableLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtCaption As TextBox
    Friend WithEvents BtnStrike As Button
    Friend WithEvents BtnItalic As Button
    Friend WithEvents BtnBold As Button
    Friend WithEvents BtnOk As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnInsertVariable As Button
    Friend WithEvents ContextMenuParams As ContextMenuStrip
    Friend WithEvents InsertFullNameItem As ToolStripMenuItem
    Friend WithEvents InsertFirstNameItem As ToolStripMenuItem
    Friend WithEvents InsertLastNameItem As ToolStripMenuItem
    Friend WithEvents SeparatorAfterNames As ToolStripSeparator
    Friend WithEvents InsertVarItem As ToolStripMenuItem
    Friend WithEvents Variable1Item As ToolStripMenuItem
    Friend WithEvents Variable2Item As ToolStripMenuItem
    Friend WithEvents Variable3Item As ToolStripMenuItem
    Friend WithEvents Variable4Item As ToolStripMenuItem
    Friend WithEvents Variable5Item As ToolStripMenuItem
    Friend WithEvents SeparatorBeforeRandom As ToolStripSeparator
    Friend WithEvents InsertRandomTagItem As ToolStripMenuItem
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnReset As Button
    Friend WithEvents BtnImport As Button
    Friend WithEvents TableLayout As TableLayoutPanel
    Friend WithEvents Payload1Box As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TitleBox2 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TitleBox3 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Payload2Box As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Payload3Box As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TypeCombo1 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents TypeCombo2 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents TypeCombo3 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents TitleBox1 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents AddButtonsCheck As CheckBox
End Class
