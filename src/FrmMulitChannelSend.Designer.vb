<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMulitChannelSend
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
        Me.ChannelProgress = New System.Windows.Forms.ProgressBar()
        Me.ChannelList = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'ChannelProgress
        '
        Me.ChannelProgress.Location = New System.Drawing.Point(16, 37)
        Me.ChannelProgress.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ChannelProgress.Name = "ProgressBar1"
        Me.ChannelProgress.Size = New System.Drawing.Size(744, 25)
        Me.ChannelProgress.TabIndex = 0
        '
        'ChannelList
        '
        Me.ChannelList.HideSelection = False
        Me.ChannelList.Location = New System.Drawing.Point(16, 69)
        Me.ChannelList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ChannelList.Name = "ListView1"
        Me.ChannelList.Size = New System.Drawing.Size(743, 342)
        Me.ChannelList.TabIndex = 1
        Me.ChannelList.UseCompatibleStateImageBehavior = False
        '
        'FrmMulitChannelSend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 613)
        Me.Controls.Add(Me.ChannelList)
        Me.Controls.Add(Me.ChannelProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "FrmMulitChannelSend"
        Me.Text = "FrmMulitChannelSend"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ChannelProgress As ProgressBar
    Friend WithEvents ChannelList As ListView
End Class
