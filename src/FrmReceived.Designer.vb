Imports App.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReceived
    Inherits MetroFramework.Forms.MetroForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReceived))
        Me.MessageList = New ListView()
        Me.DateColumn = New ColumnHeader()
        Me.SenderColumn = New ColumnHeader()
        Me.MessageColumn = New ColumnHeader()
        Me.TypeColumn = New ColumnHeader()
        Me.ExportButton = New Button()
        Me.ContextMenu = New ContextMenuStrip(Me.components)
        Me.ExportMenuItem = New ToolStripMenuItem()
        Me.MenuSeparator = New ToolStripSeparator()
        Me.ClearMenuItem = New ToolStripMenuItem()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MessageList
        '
        Me.MessageList.Columns.AddRange(New ColumnHeader() {Me.DateColumn, Me.SenderColumn, Me.MessageColumn, Me.TypeColumn})
        Me.MessageList.FullRowSelect = True
        Me.MessageList.GridLines = True
        Me.MessageList.HideSelection = False
        Me.MessageList.Location = New Point(20, 60)
        Me.MessageList.Margin = New Padding(4)
        Me.MessageList.Name = StringTable.GetListViewName()
        Me.MessageList.Size = New Size(865, 283)
        Me.MessageList.TabIndex = 0
        Me.MessageList.UseCompatibleStateImageBehavior = False
        Me.MessageList.View = View.Details
        '
        'DateColumn
        '
        Me.DateColumn.Text = StringTable.GetDateColumnText()
        Me.DateColumn.Width = 144
        '
        'SenderColumn
        '
        Me.SenderColumn.Text = StringTable.GetCachedString1192()
        Me.SenderColumn.Width = 145
        '
        'MessageColumn
        '
        Me.MessageColumn.Text = StringTable.GetMessageColumnText()
        Me.MessageColumn.Width = 306
        '
        'TypeColumn
        '
        Me.TypeColumn.Text = StringTable.GetCachedString1193()
        Me.TypeColumn.Width = 148
        '
        'ExportButton
        '
        Me.ExportButton.BackColor = Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ExportButton.FlatAppearance.BorderSize = 0
        Me.ExportButton.FlatStyle = FlatStyle.Flat
        Me.ExportButton.Font = New Font(StringTable.GetString51(), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.ForeColor = Color.White
        Me.ExportButton.Location = New Point(789, 352)
        Me.ExportButton.Margin = New Padding(6, 5, 6, 5)
        Me.ExportButton.Name = StringTable.GetString82()
        Me.ExportButton.Padding = New Padding(3, 2, 3, 2)
        Me.ExportButton.Size = New Size(96, 37)
        Me.ExportButton.TabIndex = 116
        Me.ExportButton.Text = StringTable.GetString83()
        Me.ExportButton.TextImageRelation = TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'ContextMenu
        '
        Me.ContextMenu.ImageScalingSize = New Size(20, 20)
        Me.ContextMenu.Items.AddRange(New ToolStripItem() {Me.ExportMenuItem, Me.MenuSeparator, Me.ClearMenuItem})
        Me.ContextMenu.Name = StringTable.GetCachedString1194()
        Me.ContextMenu.Size = New Size(211, 86)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = StringTable.GetCachedString1195()
        Me.ExportMenuItem.Size = New Size(210, 24)
        Me.ExportMenuItem.Text = StringTable.GetCachedString1196()
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = StringTable.GetCachedString1197()
        Me.MenuSeparator.Size = New Size(207, 6)
        '
        'ClearMenuItem
        '
        Me.ClearMenuItem.Name = StringTable.GetCachedString1198()
        Me.ClearMenuItem.Size = New Size(210, 24)
        Me.ClearMenuItem.Text = StringTable.GetCachedString1199()
        '
        'FrmReceived
        '
        Me.AutoScaleDimensions = New SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(905, 409)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.MessageList)
        Me.Icon = CType(resources.GetObject(StringTable.GetIconResourceKey()), Icon)
        Me.Margin = New Padding(4)
        Me.Name = StringTable.GetCachedString1200()
        Me.Resizable = False
        Me.ShowIcon = False
        Me.Text = StringTable.GetCachedString1201()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MessageList As ListView
    Friend WithEvents DateColumn As ColumnHeader
    Friend WithEvents SenderColumn As ColumnHeader
    Friend WithEvents MessageColumn As ColumnHeader
    Friend WithEvents TypeColumn As ColumnHeader
    Friend WithEvents ExportButton As Button
    Friend Shadows WithEvents ContextMenu As ContextMenuStrip
    Friend WithEvents ExportMenuItem As ToolStripMenuItem
    Friend WithEvents MenuSeparator As ToolStripSeparator
    Friend WithEvents ClearMenuItem As ToolStripMenuItem
End Class
