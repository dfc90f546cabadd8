Imports System.ComponentModel
Imports App.Resources

''' <summary>
''' Collects contact details and a license key, checks the key on each edit, and runs activation on
''' BackgroundWorker1 before switching to the main window. Load fills the fields from
''' Core.AppContext and disables the activate button. txtkey_TextChanged feeds verifyLicensekey,
''' which is the only code that enables the button. A click checks the fields and starts the worker.
''' DoWork activates and verifies, and RunWorkerCompleted restores the button and opens frmMain on
''' success. DoWork and RunWorkerCompleted share state only through Core.AppContext flags such as
''' Trylicense and Status.
''' </summary>
Public Class frmLicense

    ''' <summary>
    ''' Only the first empty field is reported, in this fixed order. The key is not checked here,
    ''' because the button is enabled only after verifyLicensekey accepts it.
    ''' </summary>
    Private Sub btnActivateLic_Click(sender As Object, e As EventArgs) Handles btnActivateLic.Click
        If company_name.Text = String.Empty Then
            MsgBox(StringTable.GetString368())
        ElseIf country.SelectedItem = String.Empty Then
            MsgBox(StringTable.GetString369())
        ElseIf phone_number.Text = String.Empty Then
            MsgBox(StringTable.GetString370())
        ElseIf place.Text = String.Empty Then
            MsgBox(StringTable.GetString371())
        ElseIf email.Text = String.Empty Then
            MsgBox(StringTable.GetString372())
        Else
            ' RunWorkerAsync throws if the worker is already running, so a click during activation
            ' is ignored.
            If Not BackgroundWorker1.IsBusy Then
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads and writes the form's controls directly. Load disables
    ''' CheckForIllegalCrossThreadCalls before this can run. Any exception thrown here arrives in
    ''' RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Console.WriteLine(StringTable.GetString373())
        btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString374())
        btnActivateLic.Enabled = False
        Core.AppContext.ActivateLicense(txtkey.Text, company_name.Text, phone_number.Text, email.Text, place.Text, country.SelectedItem)
        ' The key is verified only when ActivateLicense has set Trylicense.
        If Core.AppContext.Trylicense = True Then
            Core.AppContext.VerifyLicenseKey(txtkey.Text)
        End If
    End Sub


    ''' <summary>
    ''' Every branch sets the button back to the caption Load gives it and re-enables it, undoing
    ''' what DoWork changed.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Console.WriteLine(StringTable.GetString375())

        If e.Error IsNot Nothing Then
            btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString376())
            btnActivateLic.Enabled = True
            MsgBox(StringTable.GetString377())
        ElseIf e.Cancelled Then
            btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString376())
            btnActivateLic.Enabled = True
            MsgBox(StringTable.GetString378())
        Else
            If Core.AppContext.Trylicense = True Then
                btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString376())
                btnActivateLic.Enabled = True
                ' The form moves on only when Status is also 1. The form is hidden, not closed, so
                ' it remains loaded behind frmMain.
                If Core.AppContext.Trylicense = True And Core.AppContext.Status = 1 Then
                    Me.Hide()
                    My.Forms.frmMain.Show()
                    My.Forms.frmMain.Focus()
                    My.Forms.frmMain.Activate()
                End If
            Else
                btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString376())
                btnActivateLic.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The text boxes are set before the button is disabled below. Their TextChanged events leave
    ''' the button untouched, because only txtkey is handled.
    ''' </summary>
    Private Sub frmLicense_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        company_name.Text = Core.AppContext.clientName
        phone_number.Text = Core.AppContext.phoneNumber
        email.Text = Core.AppContext.emailaddress
        place.Text = Core.AppContext.city
        country.Text = Core.AppContext.countryname

        lblName.Text = Core.Localization.TranslateText(StringTable.GetString98())
        lblPhoneNumber.Text = Core.Localization.TranslateText(StringTable.GetString379())
        lblEmail.Text = Core.Localization.TranslateText(StringTable.GetString12())
        lblCity.Text = Core.Localization.TranslateText(StringTable.GetString380())
        lblCountry.Text = Core.Localization.TranslateText(StringTable.GetString344())
        lblLicKey.Text = Core.Localization.TranslateText(StringTable.GetString381())
        Me.btnActivateLic.Text = Core.Localization.TranslateText(StringTable.GetString376())
        Me.linkBuyNow.Text = Core.Localization.TranslateText(StringTable.GetString382())
        Me.Text = Core.Localization.TranslateText(StringTable.GetString383())


        ' Any failure in GetClientInfo is swallowed, so the form still opens. The code below then
        ' handles ClientData being Nothing.
        Try
            Core.AppContext.GetClientInfo()
        Catch ex As Exception

        End Try

        If Core.AppContext.ClientData IsNot Nothing Then
            Core.ThemeColors.ApplyTheme(Me)
            ' The entry read here is the same one linkBuyNow_Click opens. When it equals
            ' GetString55, there is nothing to open, so the link is hidden.
            If CStr(Core.AppContext.ClientData(StringTable.GetString384())) = StringTable.GetString55() Then
                linkBuyNow.Visible = False
            Else
                linkBuyNow.Visible = True
            End If
        Else
            Console.WriteLine(StringTable.GetString385())
        End If
        Control.CheckForIllegalCrossThreadCalls = False

        btnActivateLic.Enabled = False

        ' When hints are off, the link is always hidden. The early Returns only skip the end of
        ' Load.
        If Core.ThemeSettings.ShowHints = True Then
            If Core.AppContext.ClientData IsNot Nothing Then
                If CStr(Core.AppContext.ClientData(StringTable.GetString384())) = StringTable.GetString55() Then
                    linkBuyNow.Visible = False
                    Return
                ElseIf Core.ThemeSettings.SettingsKey = StringTable.GetString55() Then
                    linkBuyNow.Visible = False
                    Return
                End If
            End If
        Else
            linkBuyNow.Visible = False
        End If

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Both flags must be set before the form is hidden. It stays loaded while invisible.
        If Core.AppContext.Trylicense = True And Core.AppContext.notrynextrelease = True Then
            Me.Visible = False
        End If
    End Sub

    Private Sub txtkey_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtkey.TextChanged
        verifyLicensekey(txtkey.Text)
    End Sub

    ''' <summary>
    ''' The key is read through two late-bound member reads and compared to 19, which is txtkey's
    ''' MaxLength. For example, at 18 characters the cross icon shows and the button stays disabled.
    ''' At 19 characters, ValidateLicenseKey sets License, and a failed key shows errordays and
    ''' errormsg in lblStatus. Validation reads txtkey.Text, not the key argument. The function
    ''' returns no value.
    ''' </summary>
    Public Function verifyLicensekey(ByVal key)
        If CInt(CallByName(CallByName(key, StringTable.GetString386(), CallType.Get), StringTable.GetString387(), CallType.Get)) = 19 Then
            Core.AppContext.ValidateLicenseKey(txtkey.Text)
            If Core.AppContext.License = True Then
                keypicturebox.Image = Core.ImageResources.true_sign_icon_138187
                lblStatus.Visible = False
                btnActivateLic.Enabled = True
            Else
                keypicturebox.Image = Core.ImageResources.false_sign_icon_138192
                lblStatus.Visible = True
                lblStatus.Text = Core.AppContext.errordays & StringTable.GetString388() & Core.AppContext.errormsg
                btnActivateLic.Enabled = False
            End If
        Else
            keypicturebox.Image = Core.ImageResources.false_sign_icon_138192
            lblStatus.Text = StringTable.GetString55()
            lblStatus.Visible = False
            btnActivateLic.Enabled = False
        End If
    End Function

    Private Sub linkBuyNow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles linkBuyNow.Click
        If Core.AppContext.ClientData IsNot Nothing Then
            ' Process.Start hands the string to the shell, which opens it with its default
            ' handler. ThemeSettings.SettingsKey is used when no client data was loaded.
            System.Diagnostics.Process.Start(CStr(Core.AppContext.ClientData(StringTable.GetString384())))
        Else
            System.Diagnostics.Process.Start(Core.ThemeSettings.SettingsKey)
        End If
    End Sub

    Private Sub lblWhatsNew_Click(sender As Object, e As EventArgs) Handles lblWhatsNew.Click
        ' My.Forms returns a default instance, so repeated clicks reuse the same form.
        My.Forms.frmWhatsNew.Show()
    End Sub
End Class
