<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntances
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.FourthButton = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FourthButton)
        Me.Panel1.Controls.Add(Me.ThirdButton)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(930, 35)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Add Channel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(111, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 26)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "New Tab"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MainTabs
        '
        Me.MainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabs.Location = New System.Drawing.Point(0, 35)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(930, 554)
        Me.MainTabs.TabIndex = 1
        '
        'ThirdButton
        '
        Me.ThirdButton.Location = New System.Drawing.Point(819, 3)
        Me.ThirdButton.Name = "Button3"
        Me.ThirdButton.Size = New System.Drawing.Size(108, 26)
        Me.ThirdButton.TabIndex = 2
        Me.ThirdButton.Text = "New Tab"
        Me.ThirdButton.UseVisualStyleBackColor = True
        '
        'FourthButton
        '
        Me.FourthButton.Location = New System.Drawing.Point(705, 3)
        Me.FourthButton.Name = "Button4"
        Me.FourthButton.Size = New System.Drawing.Size(108, 26)
        Me.FourthButton.TabIndex = 3
        Me.FourthButton.Text = "New Tab"
        Me.FourthButton.UseVisualStyleBackColor = True
        '
        'FrmIntances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 589)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmIntances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multi Channel"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents MainTabs As TabControl
    Friend WithEvents FourthButton As Button
    Friend WithEvents ThirdButton As Button
End Class
