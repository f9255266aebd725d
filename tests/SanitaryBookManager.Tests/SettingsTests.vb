Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' SettingsNew and the old Settings window through the forms' own handlers, on the program's
' database as the test's own user. Needs a display (xvfb-run): message boxes are answered Yes, file dialogs
' open the test's image. The mail settings, admin mail and messages the tests change are put back.
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test runs as its own user; Dispose deletes that user's company_settings rows before
    ''' disposing the user.
    ''' </summary>
    Private ReadOnly user As New TestUser()
    ''' <summary>
    ''' The GUID keeps the file name apart from other runs. DialogAnswers(image) hands this path to
    ''' the forms' file dialogs, and Dispose deletes the file.
    ''' </summary>
    Private ReadOnly image As String = Path.Combine(Path.GetTempPath(), "settings-test-" & Guid.NewGuid().ToString("N") & ".png")
    Private ReadOnly settings As Sanitary_Book_Manager.My.MySettings = Sanitary_Book_Manager.My.Settings
    ''' <summary>
    ''' Both messages are read when the fields are initialised, before any test edits them, and
    ''' Dispose writes them back.
    ''' </summary>
    Private ReadOnly saved As String() = {settings.CustomSanitaryMessage, settings.CustomSanitaryMessage1}
    ''' <summary>
    ''' Built without a port, it only records the current SMTP settings and admin_mail for Dispose
    ''' to restore; it does not redirect mail.
    ''' </summary>
    Private ReadOnly mailSettings As New SavedMailSettings()

    Public Sub New()
        ' The forms read and write rows for Module1.LoggedInUserID, so every query in these tests
        ' is keyed to this user's id.
        Module1.LoggedInUserID = user.Id
        ' A blank 16×16 PNG. The profile test compares the stored logo with this file byte for
        ' byte.
        Using bitmap As New Bitmap(16, 16)
            bitmap.Save(image, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' The mail settings are restored first. The update flag is set to True, then Save persists it
    ''' with the two restored messages in one call.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mailSettings.Dispose()
        settings.CustomSanitaryMessage = saved(0)
        settings.CustomSanitaryMessage1 = saved(1)
        settings.update = True
        settings.Save()
        ' The company rows go before the user they belong to is disposed.
        Execute("DELETE FROM company_settings WHERE user_id = @p0", user.Id)
        user.Dispose()
        File.Delete(image)
    End Sub

    <Fact>
    Public Sub OwnSmtpAndAdminMailAreSavedAndTheTestMailReachesTheAdmin()
        ' DialogAnswers answers each message box Yes and records its text in order.
        Using form As New SettingsNew(), dialogs As New DialogAnswers()
            form.Show()
            form.chkUseLocalSmtp.Checked = True
            form.txtSmtpHost.Text = ""
            ' The first test send has an empty host in client mode, so it must be refused with
            ' this message.
            Click(form.btntestsend)
            Assert.Equal("Client mode requires SMTP Host.", dialogs.Messages.Last())

            ' SmtpSink listens on a local port, so the test mail goes no further than this
            ' process.
            Using sink As New SmtpSink()
                form.txtSmtpHost.Text = "127.0.0.1"
                form.txtSmtpPort.Text = sink.Port.ToString()
                form.chkSmtpSsl.Checked = False
                form.txtFromAddress.Text = "admin@example.test"
                ' Saving comes before the test send, so the send uses the saved host, port and
                ' address.
                Click(form.edit_save)
                Click(form.btntestsend)
                ' Skip(1) drops the earlier refusal, leaving exactly the save message and then the
                ' send message.
                Assert.Equal({"Mail settings saved.", "Test email sent successfully."}, dialogs.Messages.Skip(1))
                ' The only recipient is the From address, which also becomes admin_mail, as
                ' checked below.
                Assert.Equal({"admin@example.test"}, sink.Recipients)
            End Using
        End Using

        ' A fresh form has to load the values back, which proves they were stored and not just
        ' left in the first form's controls.
        Using again As New SettingsNew()
            again.Show()
            Assert.True(again.chkUseLocalSmtp.Checked)
            Assert.Equal({"admin@example.test", "127.0.0.1"}, {again.txtFromAddress.Text, again.txtSmtpHost.Text})
            Assert.Equal("admin@example.test", settings.admin_mail)
        End Using
    End Sub

    <Fact>
    Public Sub TheCustomMessageAndSubjectAreKept()
        ' No save button is clicked. Editing the two texts and disposing the form is enough for a
        ' new form to show them.
        Using form As New SettingsNew()
            form.Show()
            form.txtCustomMessage.Text = "Please renew your book."
            form.subtext.Text = "Book expires"
        End Using
        Using again As New SettingsNew()
            again.Show()
            Assert.Equal({"Please renew your book.", "Book expires"}, {again.txtCustomMessage.Text, again.subtext.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ThePasswordIsChangedAndTheOldOneRefusedAfter()
        ' The wrong old password is refused first, so the real one is still in place for the next
        ' call.
        Assert.Equal("The old password is incorrect.", ChangePassword("wrong", "New-password-2"))
        Assert.Equal("Password has been successfully updated!", ChangePassword(TestUser.Password, "New-password-2"))
        ' The column holds HashPassword of the new password, not the plain text.
        Assert.Equal(HashPassword("New-password-2"), Execute("SELECT password FROM users WHERE id = @p0", user.Id))
        ' After the change, the original TestUser.Password is the old one and must be refused.
        Assert.Equal("The old password is incorrect.", ChangePassword(TestUser.Password, "Third-password-3"))
    End Sub

    <Fact>
    Public Sub TheProfilePictureAndTheCompanyNameAndLogoAreSavedForTheProfilePrint()
        ' Here the file dialogs return the test's PNG, for both the profile picture and the logo.
        Using form As New SettingsNew(), dialogs As New DialogAnswers(image)
            form.Show()
            Click(form.LinkLabel1)
            ' Pumps the message loop until the success message appears, at most 10 s.
            Assert.True(PumpUntil(Function() dialogs.Messages.Contains("Profile picture has been successfully updated."), 10000))
            Click(form.Guna2Button6)
            form.txtCompanyName.Text = "Acme Foods"
            Click(form.Guna2Button2)
        End Using

        ' The module's LoggedInProfilePicture must hold the same value as the stored column.
        Assert.Equal(Execute("SELECT profile_picture FROM users WHERE id = @p0", user.Id), LoggedInProfilePicture)
        Using profile As New ProfilView()
            ' Item1 is the company name and Item2 the logo bytes, which must equal the test image
            ' file exactly.
            Dim company = profile.GetCompanySettings(user.Id)
            Assert.Equal("Acme Foods", company.Item1)
            Assert.Equal(File.ReadAllBytes(image), company.Item2)
        End Using
        Using again As New SettingsNew()
            again.Show()
            Assert.Equal("Acme Foods", again.txtCompanyName.Text)
            Assert.NotNull(again.picLogoPreview.Image)
            Assert.NotNull(again.pictureBoxProfile.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TheRemoteLogoutBlockIsStored()
        ' Checking the box raises one confirmation. It is answered Yes, so the choice is stored.
        Using form As New SettingsNew(), dialogs As New DialogAnswers()
            form.Show()
            form.cbBlockRemote.Checked = True
            Assert.Contains("Do you want to enable this protection?", dialogs.Messages.Single())
        End Using
        ' Whatever Execute returns for the column must equal the Boolean True.
        Assert.Equal(True, Execute("SELECT block_remote_logout FROM users WHERE id = @p0", user.Id))
        Using again As New SettingsNew()
            again.Show()
            Assert.True(again.cbBlockRemote.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub TheMailTabsCloseClosesTheWindow()
        Using form As New SettingsNew()
            form.Show()
            ' Guna2Button3 is not public, so Member reads the property by reflection.
            Click(Member(Of Control)(form, "Guna2Button3"))
            ' The click alone must dispose the form; the Using block then disposes it again.
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TheUpdatePanelHidesWhenTheCheckEndsAndItsLabelOpensNoOtherTab()
        ' The check awaits its download; its continuations run on this test's own thread.
        OnOwnThread(
            Sub()
                ' This runs on OnOwnThread's thread, where the check's await continuations run
                ' only inside PumpUntil.
                Using form As New SettingsNew(), dialogs As New DialogAnswers()
                    form.Show()
                    ' As DashboardNew's update button leaves it: the update tab with its progress panel shown.
                    Click(Member(Of Control)(form, "Label6"))
                    ' Panel2 is the progress panel, shown here as the update button leaves it.
                    form.Panel2.Visible = True
                    Click(form.Label45)
                    ' Label45 must keep the update panel open and must not switch to the mail
                    ' panel.
                    Assert.True(form.updatepanel.Visible AndAlso Not form.mailpanel.Visible)

                    ' No feed answers here, so the check fails.
                    Click(form.Guna2Button1)
                    ' Guna2Button1 being enabled again marks the end of the check. Pumping for up
                    ' to 20 s runs its continuations.
                    Assert.True(PumpUntil(Function() form.Guna2Button1.Enabled, 20000))
                    Assert.StartsWith("Update failed:", dialogs.Messages.Single())
                    Assert.False(form.Panel2.Visible)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub TheOldSettingsTabsPanelsAndButtonsEachOpenOrCloseTheirPart()
        Using form As New Settings(), dialogs As New DialogAnswers()
            form.Show()
            ' Each opener shows its panel and its tab's marker; each Close / Back returns to the first tab.
            For Each opened In {({"Label5", "memorandum", "tab2", "Guna2Button4"}), ({"Label8", "mailmessage", "tab3", "Label21se"}),
                                ({"Label9", "about", "tab4", "Label21se"}), ({"LinkLabel4", "about", "tab4", "Label21se"}),
                                ({"LinkLabel3", "Panel2", "tab1", "Guna2Button7"})}
                ' Each row is the opener, its panel, its tab marker and the control that closes
                ' it. Label21se closes three of the panels.
                Click(Member(Of Control)(form, opened(0)))
                Assert.True(Member(Of Control)(form, opened(1)).Visible AndAlso Member(Of Control)(form, opened(2)).Visible, opened(0))
                Click(Member(Of Control)(form, opened(3)))
                ' The closer's name is the failure message, so a broken row names itself.
                Assert.True(form.tab1.Visible AndAlso Not (form.Panel2.Visible OrElse form.about.Visible OrElse form.memorandum.Visible OrElse form.mailmessage.Visible), opened(3))
            Next
            ' Label9 opens the about panel first; Guna2Button5 then shows Panel1 and Guna2Button6
            ' hides it.
            Click(form.Label9)
            Click(Member(Of Control)(form, "Guna2Button5"))
            Assert.True(form.Panel1.Visible)
            Click(Member(Of Control)(form, "Guna2Button6"))
            Assert.False(form.Panel1.Visible)

            ' Add opens the report recipients, the contact button the help desk.
            Dim forms = Sanitary_Book_Manager.My.MyProject.Forms
            ' These clicks show the default instances AdminMain and FeedBack. They are closed here
            ' so no open window is left for later tests.
            Click(form.admin_mail_warining_btn)
            Click(Member(Of Control)(form, "btnkontakt"))
            Assert.True(forms.AdminMain.Visible AndAlso forms.FeedBack.Visible)
            forms.AdminMain.Close()
            forms.FeedBack.Close()

            ' Label18 must dispose the old form.
            Click(form.Label18)
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TheOldSettingsSaveTheMailSettingsAndSendTheTestMail()
        Using form As New Settings(), dialogs As New DialogAnswers()
            form.Show()
            Using sink As New SmtpSink()
                form.chkUseLocalSmtp.Checked = True
                form.txtSmtpHost.Text = "127.0.0.1"
                form.txtSmtpPort.Text = sink.Port.ToString()
                form.chkSmtpSsl.Checked = False
                form.txtFromAddress.Text = "boss@example.test"
                Click(form.edit_save)
                Click(form.btntestsend)
                ' No earlier message is expected on this form, so the recorded list is exactly
                ' these two.
                Assert.Equal({"Mail settings saved.", "Test email sent successfully."}, dialogs.Messages)
                Assert.Equal({"boss@example.test"}, sink.Recipients)
            End Using
        End Using
        ' Saving with client mode checked turns global mail off.
        Assert.False(MailConfig.IsGlobalMail())
        Assert.Equal("boss@example.test", settings.admin_mail)
    End Sub

    <Fact>
    Public Sub TheOldSettingsSaveAndClearTheCompanyAndStoreTheUpdateAndRemoteLogoutChoices()
        ' Clicking picLogoPreview takes the logo from the test's PNG through the file dialog.
        Using form As New Settings(), dialogs As New DialogAnswers(image)
            form.Show()
            Click(form.picLogoPreview)
            form.txtCompanyName.Text = "Old Form Foods"
            Click(form.btnsavelogo)
            ' Only a row that has a logo matches, so a result proves both the name and the logo
            ' were saved.
            Assert.Equal("Old Form Foods", Execute("SELECT company_name FROM company_settings WHERE user_id = @p0 AND company_logo IS NOT NULL", user.Id))
            Click(form.Guna2Button1)
            ' Guna2Button1 keeps the row but empties the name and sets the logo to NULL.
            Assert.Equal("", Execute("SELECT company_name FROM company_settings WHERE user_id = @p0 AND company_logo IS NULL", user.Id))
            Assert.Equal({"Company settings saved successfully.", "Company name and logo removed successfully."}, dialogs.Messages)

            ' The checkbox drives settings.update and chcforupdate.Enabled at once, in both
            ' directions.
            form.Guna2CheckBox3.Checked = False
            Assert.False(settings.update OrElse form.chcforupdate.Enabled)
            form.Guna2CheckBox3.Checked = True
            Assert.True(settings.update AndAlso form.chcforupdate.Enabled)

            form.cbBlockRemote.Checked = True
            Assert.Equal(True, Execute("SELECT block_remote_logout FROM users WHERE id = @p0", user.Id))
        End Using
    End Sub

    ''' <summary>
    ''' Opens a new form for each attempt, fills the old password and the new one twice, and returns
    ''' the single message the change shows.
    ''' </summary>
    Private Function ChangePassword(oldPassword As String, newPassword As String) As String
        Using form As New SettingsNew(), dialogs As New DialogAnswers()
            form.Show()
            form.txtOldPassword.Text = oldPassword
            form.txtNewPassword.Text = newPassword
            form.txtConfirmNewPassword.Text = newPassword
            Click(form.Guna2Button4)
            Return dialogs.Messages.Single()
        End Using
    End Function

End Class
