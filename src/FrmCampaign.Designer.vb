<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCampaign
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCampaign))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gvCampaign = New System.Windows.Forms.DataGridView()
        Me.cname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletebtn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.renamebtn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.listNumbers = New System.Windows.Forms.ListView()
        Me.chName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVar10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnManualImport = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImportSelected = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.gvCampaign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.contextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.gvCampaign)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(222, 486)
        Me.Panel1.TabIndex = 1
        '
        'gvCampaign
        '
        Me.gvCampaign.AllowUserToAddRows = False
        Me.gvCampaign.AllowUserToResizeColumns = False
        Me.gvCampaign.AllowUserToResizeRows = False
        Me.gvCampaign.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvCampaign.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvCampaign.ColumnHeadersVisible = False
        Me.gvCampaign.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cname, Me.deletebtn, Me.renamebtn})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvCampaign.DefaultCellStyle = DataGridViewCellStyle1
        Me.gvCampaign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvCampaign.GridColor = System.Drawing.Color.White
        Me.gvCampaign.Location = New System.Drawing.Point(0, 0)
        Me.gvCampaign.Margin = New System.Windows.Forms.Padding(4)
        Me.gvCampaign.Name = "gvCampaign"
        Me.gvCampaign.ReadOnly = True
        Me.gvCampaign.RowHeadersVisible = False
        Me.gvCampaign.RowHeadersWidth = 51
        Me.gvCampaign.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gvCampaign.Size = New System.Drawing.Size(222, 486)
        Me.gvCampaign.TabIndex = 1
        '
        'cname
        '
        Me.cname.HeaderText = "Name"
        Me.cname.MinimumWidth = 6
        Me.cname.Name = "cname"
        Me.cname.ReadOnly = True
        Me.cname.Width = 125
        '
        'deletebtn
        '
        Me.deletebtn.HeaderText = ""
        Me.deletebtn.Image = Global.Core.ImageResources.Group_N_1__1_
        Me.deletebtn.MinimumWidth = 6
        Me.deletebtn.Name = "deletebtn"
        Me.deletebtn.ReadOnly = True
        Me.deletebtn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deletebtn.Width = 30
        '
        'renamebtn
        '
        Me.renamebtn.HeaderText = ""
        Me.renamebtn.Image = Global.Core.ImageResources.Group_14
        Me.renamebtn.MinimumWidth = 6
        Me.renamebtn.Name = "renamebtn"
        Me.renamebtn.ReadOnly = True
        Me.renamebtn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.renamebtn.Width = 30
        '
        'ImageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Black
        Me.imageList1.Images.SetKeyName(0, "InventoryMaximize.ico")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.875!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.125!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 60)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(892, 494)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(234, 4)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.4054!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.59459!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(654, 486)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.listNumbers)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(646, 382)
        Me.Panel2.TabIndex = 0
        '
        'listNumbers
        '
        Me.listNumbers.BackColor = System.Drawing.Color.White
        Me.listNumbers.CheckBoxes = True
        Me.listNumbers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chNumber, Me.chVar1, Me.chVar2, Me.chVar3, Me.chVar4, Me.chVar5, Me.chVar6, Me.chVar7, Me.chVar8, Me.chVar9, Me.chVar10})
        Me.listNumbers.ContextMenuStrip = Me.contextMenuStrip1
        Me.listNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listNumbers.FullRowSelect = True
        Me.listNumbers.HideSelection = False
        Me.listNumbers.Location = New System.Drawing.Point(0, 0)
        Me.listNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.listNumbers.Name = "listNumbers"
        Me.listNumbers.Size = New System.Drawing.Size(646, 382)
        Me.listNumbers.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.listNumbers.TabIndex = 0
        Me.listNumbers.UseCompatibleStateImageBehavior = False
        Me.listNumbers.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 120
        '
        'chNumber
        '
        Me.chNumber.Text = "Number"
        Me.chNumber.Width = 120
        '
        'chVar1
        '
        Me.chVar1.Text = "Variable 1"
        Me.chVar1.Width = 100
        '
        'chVar2
        '
        Me.chVar2.Text = "Variable 2"
        Me.chVar2.Width = 100
        '
        'chVar3
        '
        Me.chVar3.Text = "Variable 3"
        Me.chVar3.Width = 100
        '
        'chVar4
        '
        Me.chVar4.Text = "Variable 4"
        Me.chVar4.Width = 100
        '
        'chVar5
        '
        Me.chVar5.Text = "Variable 5"
        Me.chVar5.Width = 100
        '
        'chVar6
        '
        Me.chVar6.Text = "Variable 6"
        Me.chVar6.Width = 100
        '
        'chVar7
        '
        Me.chVar7.Text = "Variable 7"
        Me.chVar7.Width = 100
        '
        'chVar8
        '
        Me.chVar8.Text = "Variable 8"
        Me.chVar8.Width = 100
        '
        'chVar9
        '
        Me.chVar9.Text = "Variable 9"
        Me.chVar9.Width = 100
        '
        'chVar10
        '
        Me.chVar10.Text = "Variable 10"
        Me.chVar10.Width = 100
        '
        'ContextMenuStrip1
        '
        Me.contextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDelete})
        Me.contextMenuStrip1.Name = "ContextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(155, 28)
        '
        'cmDelete
        '
        Me.cmDelete.Name = "cmDelete"
        Me.cmDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.cmDelete.Size = New System.Drawing.Size(154, 24)
        Me.cmDelete.Text = "Delete"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnManualImport)
        Me.Panel3.Controls.Add(Me.btnExport)
        Me.Panel3.Controls.Add(Me.btnImportSelected)
        Me.Panel3.Controls.Add(Me.btnSelectAll)
        Me.Panel3.Controls.Add(Me.btnDeselectAll)
        Me.Panel3.Controls.Add(Me.btnClear)
        Me.Panel3.Controls.Add(Me.btnDelete)
        Me.Panel3.Controls.Add(Me.btnSave)
        Me.Panel3.Controls.Add(Me.btnImport)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(4, 394)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(646, 88)
        Me.Panel3.TabIndex = 1
        '
        'btnManualImport
        '
        Me.btnManualImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnManualImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManualImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnManualImport.ForeColor = System.Drawing.Color.White
        Me.btnManualImport.Location = New System.Drawing.Point(136, 52)
        Me.btnManualImport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnManualImport.Name = "btnManualImport"
        Me.btnManualImport.Size = New System.Drawing.Size(195, 41)
        Me.btnManualImport.TabIndex = 9
        Me.btnManualImport.Text = "Manual Import"
        Me.btnManualImport.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnExport.ForeColor = System.Drawing.Color.White
        Me.btnExport.Location = New System.Drawing.Point(8, 52)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(120, 41)
        Me.btnExport.TabIndex = 8
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnImportSelected
        '
        Me.btnImportSelected.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnImportSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnImportSelected.ForeColor = System.Drawing.Color.White
        Me.btnImportSelected.Location = New System.Drawing.Point(339, 52)
        Me.btnImportSelected.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportSelected.Name = "btnImportSelected"
        Me.btnImportSelected.Size = New System.Drawing.Size(173, 41)
        Me.btnImportSelected.TabIndex = 7
        Me.btnImportSelected.Text = "Import selected"
        Me.btnImportSelected.UseVisualStyleBackColor = False
        '
        'btnSelectAll
        '
        Me.btnSelectAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSelectAll.ForeColor = System.Drawing.Color.White
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 4)
        Me.btnSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(120, 41)
        Me.btnSelectAll.TabIndex = 6
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = False
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnDeselectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeselectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDeselectAll.ForeColor = System.Drawing.Color.White
        Me.btnDeselectAll.Location = New System.Drawing.Point(136, 4)
        Me.btnDeselectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(120, 41)
        Me.btnDeselectAll.TabIndex = 5
        Me.btnDeselectAll.Text = "Deselect All"
        Me.btnDeselectAll.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(392, 4)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 41)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(264, 4)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(120, 41)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(520, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 41)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save to selected"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnImport.ForeColor = System.Drawing.Color.White
        Me.btnImport.Location = New System.Drawing.Point(520, 52)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(120, 41)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "Import All"
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'FrmCampaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 554)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmCampaign"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.ShowIcon = False
        Me.Text = "Name"
        Me.Panel1.ResumeLayout(False)
        CType(Me.gvCampaign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextBoxDelimeter As TextBox
    Friend WithEvents CheckBoxFirstRow As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents listNumbers As ListView
    Friend WithEvents chName As ColumnHeader
    Friend WithEvents chNumber As ColumnHeader
    Friend WithEvents chVar1 As ColumnHeader
    Friend WithEvents chVar2 As ColumnHeader
    Friend WithEvents chVar3 As ColumnHeader
    Friend WithEvents chVar4 As ColumnHeader
    Friend WithEvents chVar5 As ColumnHeader
    Friend WithEvents chVar6 As ColumnHeader
    Friend WithEvents chVar7 As ColumnHeader
    Friend WithEvents chVar8 As ColumnHeader
    Friend WithEvents chVar9 As ColumnHeader
    Friend WithEvents chVar10 As ColumnHeader
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnSave As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnDeselectAll As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents contextMenuStrip1 As ContextMenuStrip
    Friend WithEvents cmDelete As ToolStripMenuItem
    Friend WithEvents imageList1 As ImageList
    Friend WithEvents btnExport As Button
    Friend WithEvents btnImportSelected As Button
    Friend WithEvents saveFileDialog1 As SaveFileDialog
    Friend WithEvents btnManualImport As Button
    Friend WithEvents gvCampaign As DataGridView
    Friend WithEvents cname As DataGridViewTextBoxColumn
    Friend WithEvents deletebtn As DataGridViewImageColumn
    Friend WithEvents renamebtn As DataGridViewImageColumn
End Class
