Imports App.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLicense
    Inherits MetroFramework.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.keypicturebox = New System.Windows.Forms.PictureBox()
        Me.country = New System.Windows.Forms.ComboBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.place = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtkey = New System.Windows.Forms.TextBox()
        Me.lblLicKey = New System.Windows.Forms.Label()
        Me.phone_number = New System.Windows.Forms.TextBox()
        Me.lblPhoneNumber = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.company_name = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnActivateLic = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.linkBuyNow = New MetroFramework.Controls.MetroLink()
        Me.lblWhatsNew = New MetroFramework.Controls.MetroLabel()
        Me.MetroPanel1 = New MetroFramework.Controls.MetroPanel()
        CType(Me.keypicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font(StringTable.GetString51(), 7.0!)
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.MaximumSize = New System.Drawing.Size(300, 0)
        Me.lblStatus.Name = StringTable.GetString146()
        Me.lblStatus.Size = New System.Drawing.Size(300, 46)
        Me.lblStatus.TabIndex = 28
        Me.lblStatus.Text = StringTable.GetString147()
        Me.lblStatus.Visible = False
        '
        'keypicturebox
        '
        Me.keypicturebox.Image = Core.ImageResources.false_sign_icon_138192
        Me.keypicturebox.InitialImage = Nothing
        Me.keypicturebox.Location = New System.Drawing.Point(321, 395)
        Me.keypicturebox.Name = StringTable.GetString148()
        Me.keypicturebox.Size = New System.Drawing.Size(28, 26)
        Me.keypicturebox.TabIndex = 27
        Me.keypicturebox.TabStop = False
        '
        'country
        '
        Me.country.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.country.FormattingEnabled = True
        Me.country.Items.AddRange(New Object() {
            StringTable.GetString149(), StringTable.GetString150(), StringTable.GetString151(), StringTable.GetString152(), StringTable.GetString153(),
            StringTable.GetString154(), StringTable.GetString155(), StringTable.GetString156(), StringTable.GetString157(), StringTable.GetString158(),
            StringTable.GetString159(), StringTable.GetString160(), StringTable.GetString161(), StringTable.GetString162(), StringTable.GetString163(),
            StringTable.GetString164(), StringTable.GetString165(), StringTable.GetString166(), StringTable.GetString167(), StringTable.GetString168(),
            StringTable.GetString169(), StringTable.GetString170(), StringTable.GetString171(), StringTable.GetString172(), StringTable.GetString173(),
            StringTable.GetString174(), StringTable.GetString175(), StringTable.GetString176(), StringTable.GetString177(), StringTable.GetString178(),
            StringTable.GetString179(), StringTable.GetString180(), StringTable.GetString181(), StringTable.GetString182(), StringTable.GetString183(),
            StringTable.GetString184(), StringTable.GetString185(), StringTable.GetString186(), StringTable.GetString187(), StringTable.GetString188(),
            StringTable.GetString189(), StringTable.GetString190(), StringTable.GetString191(), StringTable.GetString192(), StringTable.GetString193(),
            StringTable.GetString194(), StringTable.GetString195(), StringTable.GetString196(), StringTable.GetString197(), StringTable.GetString198(),
            StringTable.GetString199(), StringTable.GetString200(), StringTable.GetString201(), StringTable.GetString202(), StringTable.GetString203(),
            StringTable.GetString204(), StringTable.GetString205(), StringTable.GetString206(), StringTable.GetString207(), StringTable.GetString208(),
            StringTable.GetString209(), StringTable.GetString210(), StringTable.GetString211(), StringTable.GetString212(), StringTable.GetString213(),
            StringTable.GetString214(), StringTable.GetString215(), StringTable.GetString216(), StringTable.GetString217(), StringTable.GetString218(),
            StringTable.GetString219(), StringTable.GetString220(), StringTable.GetString221(), StringTable.GetString222(), StringTable.GetString223(),
            StringTable.GetString224(), StringTable.GetString225(), StringTable.GetString226(), StringTable.GetString227(), StringTable.GetString228(),
            StringTable.GetString229(), StringTable.GetString230(), StringTable.GetString231(), StringTable.GetString232(), StringTable.GetString233(),
            StringTable.GetString234(), StringTable.GetString235(), StringTable.GetString236(), StringTable.GetString237(), StringTable.GetString238(),
            StringTable.GetString239(), StringTable.GetString240(), StringTable.GetString241(), StringTable.GetString242(), StringTable.GetString243(),
            StringTable.GetString244(), StringTable.GetString245(), StringTable.GetString246(), StringTable.GetString247(), StringTable.GetString248(),
            StringTable.GetString249(), StringTable.GetString250(), StringTable.GetString251(), StringTable.GetString252(), StringTable.GetString253(),
            StringTable.GetString254(), StringTable.GetString255(), StringTable.GetString256(), StringTable.GetString257(), StringTable.GetString258(),
            StringTable.GetString259(), StringTable.GetString260(), StringTable.GetString261(), StringTable.GetString262(), StringTable.GetString263(),
            StringTable.GetString264(), StringTable.GetString265(), StringTable.GetString266(), StringTable.GetString267(), StringTable.GetString268(),
            StringTable.GetString269(), StringTable.GetString270(), StringTable.GetString271(), StringTable.GetString272(), StringTable.GetString273(),
            StringTable.GetString274(), StringTable.GetString275(), StringTable.GetString276(), StringTable.GetString277(), StringTable.GetString278(),
            StringTable.GetString279(), StringTable.GetString280(), StringTable.GetString281(), StringTable.GetString282(), StringTable.GetString283(),
            StringTable.GetString284(), StringTable.GetString285(), StringTable.GetString286(), StringTable.GetString287(), StringTable.GetString288(),
            StringTable.GetString289(), StringTable.GetString290(), StringTable.GetString291(), StringTable.GetString292(), StringTable.GetString293(),
            StringTable.GetString294(), StringTable.GetString295(), StringTable.GetString296(), StringTable.GetString297(), StringTable.GetString298(),
            StringTable.GetString299(), StringTable.GetString300(), StringTable.GetString301(), StringTable.GetString302(), StringTable.GetString303(),
            StringTable.GetString304(), StringTable.GetString305(), StringTable.GetString306(), StringTable.GetString307(), StringTable.GetString308(),
            StringTable.GetString309(), StringTable.GetString310(), StringTable.GetString311(), StringTable.GetString312(), StringTable.GetString313(),
            StringTable.GetString314(), StringTable.GetString315(), StringTable.GetString316(), StringTable.GetString317(), StringTable.GetString318(),
            StringTable.GetString319(), StringTable.GetString320(), StringTable.GetString321(), StringTable.GetString322(), StringTable.GetString323(),
            StringTable.GetString324(), StringTable.GetString325(), StringTable.GetString326(), StringTable.GetString327(), StringTable.GetString328(),
            StringTable.GetString329(), StringTable.GetString330(), StringTable.GetString331(), StringTable.GetString332(), StringTable.GetString333(),
            StringTable.GetString334(), StringTable.GetString335(), StringTable.GetString336(), StringTable.GetString337(), StringTable.GetString338(),
            StringTable.GetString339(), StringTable.GetString340(), StringTable.GetString341(), StringTable.GetString342(), StringTable.GetString343()})
        Me.country.Location = New System.Drawing.Point(23, 334)
        Me.country.Name = StringTable.GetString344()
        Me.country.Size = New System.Drawing.Size(326, 24)
        Me.country.TabIndex = 24
        Me.country.Text = StringTable.GetString226()
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(23, 211)
        Me.email.Name = StringTable.GetString12()
        Me.email.Size = New System.Drawing.Size(326, 22)
        Me.email.TabIndex = 21
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmail.Location = New System.Drawing.Point(20, 188)
        Me.lblEmail.Name = StringTable.GetString345()
        Me.lblEmail.Size = New System.Drawing.Size(88, 20)
        Me.lblEmail.TabIndex = 23
        Me.lblEmail.Text = StringTable.GetString346()
        '
        'place
        '
        Me.place.Location = New System.Drawing.Point(23, 274)
        Me.place.Name = StringTable.GetString347()
        Me.place.Size = New System.Drawing.Size(326, 22)
        Me.place.TabIndex = 22
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.DimGray
        Me.lblCity.Location = New System.Drawing.Point(19, 251)
        Me.lblCity.Name = StringTable.GetString348()
        Me.lblCity.Size = New System.Drawing.Size(49, 20)
        Me.lblCity.TabIndex = 20
        Me.lblCity.Text = StringTable.GetString349()
        '
        'txtkey
        '
        Me.txtkey.Location = New System.Drawing.Point(23, 395)
        Me.txtkey.MaxLength = 19
        Me.txtkey.Name = StringTable.GetString350()
        Me.txtkey.Size = New System.Drawing.Size(294, 22)
        Me.txtkey.TabIndex = 25
        '
        'lblLicKey
        '
        Me.lblLicKey.AutoSize = True
        Me.lblLicKey.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblLicKey.Location = New System.Drawing.Point(21, 372)
        Me.lblLicKey.Name = StringTable.GetString351()
        Me.lblLicKey.Size = New System.Drawing.Size(116, 20)
        Me.lblLicKey.TabIndex = 18
        Me.lblLicKey.Text = StringTable.GetString352()
        '
        'phone_number
        '
        Me.phone_number.Location = New System.Drawing.Point(23, 150)
        Me.phone_number.Name = StringTable.GetString353()
        Me.phone_number.Size = New System.Drawing.Size(326, 22)
        Me.phone_number.TabIndex = 19
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNumber.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhoneNumber.Location = New System.Drawing.Point(20, 127)
        Me.lblPhoneNumber.Name = StringTable.GetString354()
        Me.lblPhoneNumber.Size = New System.Drawing.Size(139, 20)
        Me.lblPhoneNumber.TabIndex = 17
        Me.lblPhoneNumber.Text = StringTable.GetString355()
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.DimGray
        Me.lblCountry.Location = New System.Drawing.Point(20, 311)
        Me.lblCountry.Name = StringTable.GetString356()
        Me.lblCountry.Size = New System.Drawing.Size(81, 20)
        Me.lblCountry.TabIndex = 16
        Me.lblCountry.Text = StringTable.GetString357()
        '
        'company_name
        '
        Me.company_name.Location = New System.Drawing.Point(23, 86)
        Me.company_name.Name = StringTable.GetString358()
        Me.company_name.Size = New System.Drawing.Size(326, 22)
        Me.company_name.TabIndex = 15
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font(StringTable.GetString51(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.DimGray
        Me.lblName.Location = New System.Drawing.Point(20, 67)
        Me.lblName.Name = StringTable.GetString359()
        Me.lblName.Size = New System.Drawing.Size(64, 20)
        Me.lblName.TabIndex = 14
        Me.lblName.Text = StringTable.GetString360()
        '
        'btnActivateLic
        '
        Me.btnActivateLic.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnActivateLic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivateLic.Font = New System.Drawing.Font(StringTable.GetString51(), 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnActivateLic.ForeColor = System.Drawing.Color.White
        Me.btnActivateLic.Location = New System.Drawing.Point(25, 475)
        Me.btnActivateLic.Name = StringTable.GetString361()
        Me.btnActivateLic.Size = New System.Drawing.Size(326, 35)
        Me.btnActivateLic.TabIndex = 26
        Me.btnActivateLic.Text = StringTable.GetString362()
        Me.btnActivateLic.UseVisualStyleBackColor = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'linkBuyNow
        '
        Me.linkBuyNow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.linkBuyNow.Location = New System.Drawing.Point(100, 516)
        Me.linkBuyNow.Name = StringTable.GetString363()
        Me.linkBuyNow.Size = New System.Drawing.Size(166, 23)
        Me.linkBuyNow.TabIndex = 31
        Me.linkBuyNow.Text = StringTable.GetString364()
        '
        'lblWhatsNew
        '
        Me.lblWhatsNew.AutoSize = True
        Me.lblWhatsNew.FontSize = MetroFramework.MetroLabelSize.Small
        Me.lblWhatsNew.FontWeight = MetroFramework.MetroLabelWeight.Regular
        Me.lblWhatsNew.Location = New System.Drawing.Point(272, 34)
        Me.lblWhatsNew.Name = StringTable.GetString365()
        Me.lblWhatsNew.Size = New System.Drawing.Size(77, 17)
        Me.lblWhatsNew.TabIndex = 32
        Me.lblWhatsNew.Text = StringTable.GetString144()
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Controls.Add(Me.lblStatus)
        Me.MetroPanel1.HorizontalScrollbarBarColor = True
        Me.MetroPanel1.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.HorizontalScrollbarSize = 10
        Me.MetroPanel1.Location = New System.Drawing.Point(25, 423)
        Me.MetroPanel1.Name = StringTable.GetString142()
        Me.MetroPanel1.Size = New System.Drawing.Size(324, 46)
        Me.MetroPanel1.TabIndex = 33
        Me.MetroPanel1.VerticalScrollbarBarColor = True
        Me.MetroPanel1.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.VerticalScrollbarSize = 10
        '
        'frmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 546)
        Me.Controls.Add(Me.MetroPanel1)
        Me.Controls.Add(Me.lblWhatsNew)
        Me.Controls.Add(Me.linkBuyNow)
        Me.Controls.Add(Me.keypicturebox)
        Me.Controls.Add(Me.country)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.place)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtkey)
        Me.Controls.Add(Me.lblLicKey)
        Me.Controls.Add(Me.phone_number)
        Me.Controls.Add(Me.lblPhoneNumber)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.company_name)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnActivateLic)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString366()
        Me.Resizable = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = StringTable.GetString367()
        CType(Me.keypicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatus As Label
    Friend WithEvents keypicturebox As PictureBox
    Friend WithEvents country As ComboBox
    Friend WithEvents email As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents place As TextBox
    Friend WithEvents lblCity As Label
    Friend WithEvents txtkey As TextBox
    Friend WithEvents lblLicKey As Label
    Friend WithEvents phone_number As TextBox
    Friend WithEvents lblPhoneNumber As Label
    Friend WithEvents lblCountry As Label
    Friend WithEvents company_name As TextBox
    Friend WithEvents lblName As Label
    Friend WithEvents btnActivateLic As Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents linkBuyNow As MetroFramework.Controls.MetroLink
    Friend WithEvents lblWhatsNew As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroPanel1 As MetroFramework.Controls.MetroPanel
End Class
