<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDashboard
    Inherits System.Windows.Forms.Form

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
        Me.AccountsListView = New System.Windows.Forms.ListView()
        Me.FirstColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SecondColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ThirdColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FourthColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusGroupBox = New System.Windows.Forms.GroupBox()
        Me.MaxDelayLabel = New System.Windows.Forms.Label()
        Me.MinDelayLabel = New System.Windows.Forms.Label()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.MaxDelayUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MinDelayUpDown = New System.Windows.Forms.NumericUpDown()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.StatusGroupBox.SuspendLayout()
        CType(Me.MaxDelayUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinDelayUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AccountsListView
        '
        Me.AccountsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FirstColumn, Me.SecondColumn, Me.ThirdColumn, Me.FourthColumn})
        Me.AccountsListView.FullRowSelect = True
        Me.AccountsListView.GridLines = True
        Me.AccountsListView.HideSelection = False
        Me.AccountsListView.Location = New System.Drawing.Point(5, 20)
        Me.AccountsListView.Name = "ListView1"
        Me.AccountsListView.Size = New System.Drawing.Size(847, 451)
        Me.AccountsListView.TabIndex = 7
        Me.AccountsListView.UseCompatibleStateImageBehavior = False
        Me.AccountsListView.View = System.Windows.Forms.View.Details
        '
        'FirstColumn
        '
        Me.FirstColumn.Text = "Name"
        Me.FirstColumn.Width = 169
        '
        'SecondColumn
        '
        Me.SecondColumn.Text = "Number"
        Me.SecondColumn.Width = 165
        '
        'ThirdColumn
        '
        Me.ThirdColumn.Text = "Status"
        Me.ThirdColumn.Width = 165
        '
        'FourthColumn
        '
        Me.FourthColumn.Text = "Action"
        Me.FourthColumn.Width = 319
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 1000
        '
        'StatusGroupBox
        '
        Me.StatusGroupBox.Controls.Add(Me.MaxDelayLabel)
        Me.StatusGroupBox.Controls.Add(Me.MinDelayLabel)
        Me.StatusGroupBox.Controls.Add(Me.ClearButton)
        Me.StatusGroupBox.Controls.Add(Me.StopButton)
        Me.StatusGroupBox.Controls.Add(Me.StartButton)
        Me.StatusGroupBox.Controls.Add(Me.MaxDelayUpDown)
        Me.StatusGroupBox.Controls.Add(Me.MinDelayUpDown)
        Me.StatusGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatusGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusGroupBox.ForeColor = System.Drawing.Color.White
        Me.StatusGroupBox.Location = New System.Drawing.Point(5, 477)
        Me.StatusGroupBox.Name = "GroupBox1"
        Me.StatusGroupBox.Size = New System.Drawing.Size(844, 60)
        Me.StatusGroupBox.TabIndex = 8
        Me.StatusGroupBox.TabStop = False
        '
        'MaxDelayLabel
        '
        Me.MaxDelayLabel.AutoSize = True
        Me.MaxDelayLabel.ForeColor = System.Drawing.Color.Black
        Me.MaxDelayLabel.Location = New System.Drawing.Point(138, 11)
        Me.MaxDelayLabel.Name = "Label3"
        Me.MaxDelayLabel.Size = New System.Drawing.Size(33, 13)
        Me.MaxDelayLabel.TabIndex = 10
        Me.MaxDelayLabel.Text = "Max :"
        '
        'MinDelayLabel
        '
        Me.MinDelayLabel.AutoSize = True
        Me.MinDelayLabel.ForeColor = System.Drawing.Color.Black
        Me.MinDelayLabel.Location = New System.Drawing.Point(3, 11)
        Me.MinDelayLabel.Name = "Label2"
        Me.MinDelayLabel.Size = New System.Drawing.Size(91, 13)
        Me.MinDelayLabel.TabIndex = 9
        Me.MinDelayLabel.Text = "Delay In Seconds:"
        '
        'ClearButton
        '
        Me.ClearButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ClearButton.FlatAppearance.BorderSize = 0
        Me.ClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.ForeColor = System.Drawing.Color.White
        Me.ClearButton.Location = New System.Drawing.Point(495, 19)
        Me.ClearButton.Name = "Button1"
        Me.ClearButton.Size = New System.Drawing.Size(110, 28)
        Me.ClearButton.TabIndex = 8
        Me.ClearButton.Text = "CLEAR"
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.StopButton.Enabled = False
        Me.StopButton.FlatAppearance.BorderSize = 0
        Me.StopButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.ForeColor = System.Drawing.Color.White
        Me.StopButton.Location = New System.Drawing.Point(611, 19)
        Me.StopButton.Name = "Button5"
        Me.StopButton.Size = New System.Drawing.Size(110, 28)
        Me.StopButton.TabIndex = 7
        Me.StopButton.Text = "PAUSE"
        Me.StopButton.UseVisualStyleBackColor = False
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.StartButton.FlatAppearance.BorderSize = 0
        Me.StartButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.ForeColor = System.Drawing.Color.White
        Me.StartButton.Location = New System.Drawing.Point(727, 19)
        Me.StartButton.Name = "Button4"
        Me.StartButton.Size = New System.Drawing.Size(110, 28)
        Me.StartButton.TabIndex = 6
        Me.StartButton.Text = "START ENGAGER"
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'MaxDelayUpDown
        '
        Me.MaxDelayUpDown.Location = New System.Drawing.Point(141, 27)
        Me.MaxDelayUpDown.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.MaxDelayUpDown.Name = "NumericUpDown2"
        Me.MaxDelayUpDown.Size = New System.Drawing.Size(120, 20)
        Me.MaxDelayUpDown.TabIndex = 2
        Me.MaxDelayUpDown.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'MinDelayUpDown
        '
        Me.MinDelayUpDown.Location = New System.Drawing.Point(6, 27)
        Me.MinDelayUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MinDelayUpDown.Name = "NumericUpDown1"
        Me.MinDelayUpDown.Size = New System.Drawing.Size(120, 20)
        Me.MinDelayUpDown.TabIndex = 1
        Me.MinDelayUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(5, 4)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(44, 13)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Status:"
        '
        'FrmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 541)
        Me.Controls.Add(Me.AccountsListView)
        Me.Controls.Add(Me.StatusGroupBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Name = "FrmDashboard"
        Me.Text = "FrmDashboard"
        Me.StatusGroupBox.ResumeLayout(False)
        Me.StatusGroupBox.PerformLayout()
        CType(Me.MaxDelayUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinDelayUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AccountsListView As System.Windows.Forms.ListView
    Friend WithEvents FirstColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SecondColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ThirdColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FourthColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MaxDelayLabel As Label
    Friend WithEvents MinDelayLabel As Label
    Friend WithEvents ClearButton As Button
    Friend WithEvents StopButton As Button
    Friend WithEvents StartButton As Button
    Friend WithEvents MaxDelayUpDown As NumericUpDown
    Friend WithEvents MinDelayUpDown As NumericUpDown
    Friend WithEvents TitleLabel As Label
End Class
