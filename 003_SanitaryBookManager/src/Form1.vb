Imports System.DirectoryServices.AccountManagement
Imports System.IO
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

''' <summary>
''' Signs a user in, either against the global database with e-mail and password or through Active
''' Directory against an organization database with a licence check. It also handles account
''' sign-up, password reset and a database settings panel. Connection and Active Directory settings
''' are read from and written to RegistrySecureSettings under the same keys, and Load fills the
''' settings fields from those keys. Both sign-in paths set IsLocalDatabase and My.Settings.ad
''' first, fill the LoggedIn* globals only once every check has passed, then show DashboardNew and
''' hide this form. DashboardNew reads those globals during its own load, so they must be set before
''' Show.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The UI culture is set on the current thread before InitializeComponent, so localized form
    ''' resources load in the chosen language. Any language setting other than "en", including an
    ''' empty one, gives "sr".
    ''' </summary>
    Public Sub New()
        Dim cult As String = My.Settings.Language

        If cult = "en" Then
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("sr")
        End If

        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 1 is the Active Directory method and index 0 the global database.
        ' login_metod_SelectedIndexChanged uses the same mapping to choose which sign-in button to
        ' show.
        login_metod.SelectedIndex = If(My.Settings.ad, 1, 0)

        ' Each field shows the stored value, or the given default when the key is absent.
        ' setdatabase_btn_Click writes the edited values back under the same keys.
        txtDbServer.Text = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
        txtDbPort.Text = RegistrySecureSettings.ReadIntSecure("DbPort", 3306).ToString()
        txtDbName.Text = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        txtDbUser.Text = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
        txtDbPassword.Text = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
        ' Any stored mode other than "None" ticks the box. Saving stores only "Required" or
        ' "None".
        chkSsl.Checked = RegistrySecureSettings.ReadStringSecure("SslMode", "None") <> "None"
        txtAdDomain.Text = RegistrySecureSettings.ReadStringSecure("AdDomain")
        txtAdServiceUser.Text = RegistrySecureSettings.ReadStringSecure("AdServiceUser")
        txtAdServicePass.Text = RegistrySecureSettings.ReadStringSecure("AdServicePass")
        txtAdRequiredGroup.Text = RegistrySecureSettings.ReadStringSecure("AdRequiredGroup")
        ' Setting the radios raises rbtnGlobal_CheckedChanged, which enables or disables the local
        ' database and Active Directory fields to match.
        rbtnAD.Checked = My.Settings.ad
        rbtnGlobal.Checked = Not My.Settings.ad

        ' The banner shows on the first start after an update: a version other than the one that ran last.
        Dim version As String = My.Application.Info.Version.ToString()
        ' The current version is the default, so a first install with nothing stored shows no
        ' banner. Because the version is saved on every load, the banner shows on one start only
        ' per new version.
        newbanner.Visible = RegistrySecureSettings.ReadStringSecure("LastVersion", version) <> version
        If newbanner.Visible Then
            Label24.Text = "New version " & version & " has been installed successfully."
            ' newbanertick counts the banner down through newbaner_sec and hides it at zero.
            newbanertick.Start()
        End If
        RegistrySecureSettings.SaveStringSecure("LastVersion", version)
    End Sub

#Region "Sign in"
    Private Sub login_metod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles login_metod.SelectedIndexChanged
        ' The two SING IN buttons lie on top of each other; only the chosen method's one shows.
        login_btn_globaldatabasae.Visible = login_metod.SelectedIndex <> 1
        ' Any index other than 1, including -1 with nothing selected, shows the global database
        ' button.
        ad_login_button.Visible = login_metod.SelectedIndex = 1
    End Sub

    Private Sub login_btn_globaldatabasae_Click(sender As Object, e As EventArgs) Handles login_btn_globaldatabasae.Click
        ' The mode is saved before the credentials are checked, so a failed attempt still leaves
        ' global mode stored.
        IsLocalDatabase = False
        My.Settings.ad = False
        My.Settings.Save()

        Dim userId As Integer
        Dim groupId As Integer
        Dim fullName As String
        Dim picture As Byte()
        Dim deviceId As String
        Dim blockRemoteLogout As Boolean
        Dim licenseKey As String
        Dim expiresOn As DateTime?
        Dim isAdminHelper As Boolean

        ' Every column goes into locals first. The globals are assigned only after the expiry,
        ' session and device steps succeed, so a rejected attempt leaves the earlier globals as
        ' they were.
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("SELECT id, password, full_name, profile_picture, group_id, device_id, block_remote_logout, license_key, expires_on, is_admin_helper FROM users WHERE email = @email LIMIT 1", conn)
                    ' The e-mail is trimmed. The password is hashed exactly as typed.
                    cmd.Parameters.AddWithValue("@email", cmbmail.Text.Trim())
                    ' The typed password's hash is compared with the stored value ignoring case,
                    ' so a digest stored in upper-case or lower-case hex matches either way. An
                    ' empty password field fails before the reader is read.
                    Using reader = cmd.ExecuteReader()
                        ' An unknown e-mail and a wrong password show the same message.
                        If txtPasswordnew.Text = "" OrElse Not reader.Read() OrElse
                           Not String.Equals(Convert.ToString(reader("password")), HashPassword(txtPasswordnew.Text), StringComparison.OrdinalIgnoreCase) Then
                            err_msg.Visible = True
                            err_timer.Start()
                            Return
                        End If
                        userId = Convert.ToInt32(reader("id"))
                        ' A null group_id becomes 0 and a null picture becomes Nothing.
                        ' Convert.ToString turns a null device_id or licence key into an empty
                        ' string, which the session check treats as no recorded device.
                        groupId = If(IsDBNull(reader("group_id")), 0, Convert.ToInt32(reader("group_id")))
                        fullName = Convert.ToString(reader("full_name"))
                        picture = If(IsDBNull(reader("profile_picture")), Nothing, CType(reader("profile_picture"), Byte()))
                        deviceId = Convert.ToString(reader("device_id"))
                        ' block_remote_logout and is_admin_helper must be non-null. A DBNull there
                        ' makes Convert.ToBoolean throw, and the attempt ends in the error message
                        ' below.
                        blockRemoteLogout = Convert.ToBoolean(reader("block_remote_logout"))
                        licenseKey = Convert.ToString(reader("license_key"))
                        expiresOn = If(IsDBNull(reader("expires_on")), CType(Nothing, DateTime?), Convert.ToDateTime(reader("expires_on")))
                        isAdminHelper = Convert.ToBoolean(reader("is_admin_helper"))
                    End Using
                End Using

                ' Only the date parts are compared. An account that expires today can still sign
                ' in, and one that expired yesterday gets TrialOver instead. Returning here skips
                ' the device update, and the Using closes the connection.
                If expiresOn.HasValue AndAlso expiresOn.Value.Date < Date.Today Then
                    Dim trialOver As New TrialOver(userId, expiresOn.Value)
                    trialOver.Show()
                    Me.Hide()
                    Return
                End If

                ' One session per account: with remote logout blocked, another device keeps it until it logs out;
                ' otherwise this login takes it over and the other device's force-logout timer ends its session.
                Dim thisDeviceId As String = DashboardNew.GetDeviceID()
                ' An empty device_id means no recorded session, and a matching id lets the same PC
                ' sign in again. A different device blocks the login only when remote logout is
                ' blocked.
                If deviceId <> "" AndAlso deviceId <> thisDeviceId AndAlso blockRemoteLogout Then
                    MessageBox.Show("This account is still logged in on another device." & Environment.NewLine &
                                    "Please logout on that PC before logging in here.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If

                ' Writing this PC's id claims the session for this device.
                Using cmd As New MySqlCommand("UPDATE users SET device_id = @device WHERE id = @id", conn)
                    cmd.Parameters.AddWithValue("@device", thisDeviceId)
                    cmd.Parameters.AddWithValue("@id", userId)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        LoggedInUserID = userId
        LoggedInGroupID = groupId
        LoggedInFullName = fullName
        LoggedInDisplayName = fullName
        LoggedInProfilePicture = picture
        LoggedInLicenseKey = licenseKey
        ' A null expiry is stored as the DateTime default value.
        LoggedInExpiresOn = expiresOn.GetValueOrDefault()
        LoggedInIsAdminHelper = isAdminHelper

        DashboardNew.Show()
        Me.Hide()
    End Sub

    Private Sub ad_login_button_Click(sender As Object, e As EventArgs) Handles ad_login_button.Click
        ' As with the global sign-in, organization mode is saved before the Active Directory check
        ' runs.
        IsLocalDatabase = True
        My.Settings.ad = True
        My.Settings.Save()

        ' The Windows user must be in the configured domain and in its required group.
        Dim displayName As String
        Try
            ' The domain is opened with the stored service account. The user is looked up by the
            ' current Windows logon name and the group by its stored name. FindByIdentity gives
            ' Nothing when no match is found, and that case is handled below. The three resources
            ' are disposed together when the block ends.
            Using ctx As New PrincipalContext(ContextType.Domain, RegistrySecureSettings.ReadStringSecure("AdDomain"),
                                              RegistrySecureSettings.ReadStringSecure("AdServiceUser"), RegistrySecureSettings.ReadStringSecure("AdServicePass")),
                  user = UserPrincipal.FindByIdentity(ctx, Environment.UserName),
                  group = GroupPrincipal.FindByIdentity(ctx, RegistrySecureSettings.ReadStringSecure("AdRequiredGroup"))
                If user Is Nothing OrElse group Is Nothing OrElse Not user.IsMemberOf(group) Then
                    MessageBox.Show("Your Windows account (" & Environment.UserName & ") is not allowed to use Sanitary Book Manager." & Environment.NewLine &
                                    "Please contact your IT department.", "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If
                ' An account with no display name falls back to the logon name.
                displayName = If(String.IsNullOrWhiteSpace(user.DisplayName), Environment.UserName, user.DisplayName)
            End Using
        Catch ex As Exception
            MessageBox.Show("Active Directory error: " & ex.Message, "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        ' The organization licence: the cached check, else the activation form.
        Dim licence As LicenseService.LicenseStatus = LicenseService.ValidateLicenseFromCache()
        ' With no cached status or an invalid one, the activation dialog opens, prefilled with the
        ' cached organization and key when a status exists. Cancelling it ends the sign-in with
        ' organization mode still saved.
        If licence Is Nothing OrElse Not licence.IsValid Then
            Using activationForm As New FormLicenseActivation()
                If licence IsNot Nothing Then
                    activationForm.Organization = licence.Organization
                    activationForm.LicenseKey = licence.LicenseKey
                End If
                If activationForm.ShowDialog(Me) <> DialogResult.OK Then Return
                licence = activationForm.ResultStatus
            End Using
        End If

        ' A local database keeps the organization's data and picture under user 0.
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("SELECT profile_picture FROM users WHERE id = 0", conn)
                    Dim picture = cmd.ExecuteScalar()
                    ' The type test maps a missing row (Nothing) and a NULL column (DBNull) to
                    ' Nothing, so only real bytes become the picture.
                    LoggedInProfilePicture = If(TypeOf picture Is Byte(), CType(picture, Byte()), Nothing)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        ' In organization mode the session always runs as user 0, group 0, with the Windows
        ' display name.
        LoggedInUserID = 0
        LoggedInGroupID = 0
        LoggedInFullName = displayName
        LoggedInDisplayName = displayName
        LoggedInLicenseKey = licence.LicenseKey
        LoggedInExpiresOn = licence.ExpiresAt

        DashboardNew.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' One timer hides both the sign-in and sign-up error labels. Stopping it on the first tick
    ''' makes each error a single timed display.
    ''' </summary>
    Private Sub err_timer_Tick(sender As Object, e As EventArgs) Handles err_timer.Tick
        err_msg.Visible = False
        err2_msg.Visible = False
        err_timer.Stop()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim email As String = cmbmail.Text.Trim()
        If email = "" Then
            MessageBox.Show("Please enter your email address first.", "Forgot Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' The new password is kept only once it has been mailed to the account's address.
        Dim newPassword As String = Guid.NewGuid().ToString("N").Substring(0, 10)
        Try
            Using conn As New MySqlConnection(GetConnectionString(True))
                conn.Open()
                Using tx = conn.BeginTransaction()
                    Using cmd As New MySqlCommand("UPDATE users SET password = @password WHERE email = @email", conn, tx)
                        cmd.Parameters.AddWithValue("@password", HashPassword(newPassword))
                        cmd.Parameters.AddWithValue("@email", email)
                        ' Zero affected rows means no account has this e-mail. The explicit
                        ' rollback ends the transaction before returning.
                        If cmd.ExecuteNonQuery() = 0 Then
                            tx.Rollback()
                            MessageBox.Show("No account was found for this email address.", "Forgot Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return
                        End If
                    End Using

                    ' If building the client or sending throws, the transaction is disposed
                    ' without Commit and the old password stays in place.
                    Using smtp = MailConfig.BuildSmtpClient(), mail As New MailMessage(MailConfig.DefaultFromAddress(), email)
                        mail.Subject = "Sanitary Book Manager - new password"
                        mail.Body = "Your new password is: " & newPassword & Environment.NewLine &
                                    "Please change it in Settings after logging in."
                        smtp.Send(mail)
                    End Using
                    tx.Commit()
                End Using
            End Using
            MessageBox.Show("A new password has been sent to " & email & ".", "Forgot Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Sign up"
    Private Sub create_account_btn_Click(sender As Object, e As EventArgs) Handles create_account_btn.Click, Guna2Button2.Click, Guna2Button4.Click
        ' Three buttons share this handler, and each click flips the sign-up panel between shown
        ' and hidden.
        singup.Visible = Not singup.Visible
    End Sub

    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        OpenFileDialog1.Filter = "Image Files (*.jpg;*.jpeg;*.png)|*.jpg;*.jpeg;*.png"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            picProfile.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImage As Image = picProfile.Image
            ' The picture is copied into a new Bitmap so the file is released when the loaded
            ' image is disposed. The previous image is disposed only after it has been replaced.
            Using img As Image = Image.FromFile(OpenFileDialog1.FileName)
                picProfile.Image = New Bitmap(img)
            End Using
            If oldImage IsNot Nothing Then oldImage.Dispose()
            picProfile.Visible = True
        End If
    End Sub

    Private Sub singup_btn_Click(sender As Object, e As EventArgs) Handles singup_btn.Click
        Dim email As String = txt_email.Text.Trim()
        Dim errorText As String = Nothing
        ' Empty fields are checked before the password match, so only the first error found is
        ' shown. Passwords are compared untrimmed.
        If txt_firstname.Text.Trim() = "" OrElse txt_lastname.Text.Trim() = "" OrElse email = "" OrElse txt_password.Text = "" OrElse txt_confirm_pwd.Text = "" Then
            errorText = "Please fill in all fields."
        ElseIf txt_password.Text <> txt_confirm_pwd.Text Then
            errorText = "The passwords do not match."
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString(True))
                ' The connection is opened only when the fields passed validation. The duplicate
                ' e-mail check can then add its own error.
                If errorText Is Nothing Then
                    conn.Open()
                    Using cmd As New MySqlCommand("SELECT COUNT(*) FROM users WHERE email = @email", conn)
                        cmd.Parameters.AddWithValue("@email", email)
                        If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then errorText = "An account with this email already exists."
                    End Using
                End If
                If errorText IsNot Nothing Then
                    err2_msg.Text = errorText
                    err2_msg.Visible = True
                    err_timer.Start()
                    Return
                End If

                ' A new account is a group of its own, with the 90-day trial.
                Using cmd As New MySqlCommand("INSERT INTO users (email, password, full_name, profile_picture, expires_on) VALUES (@email, @password, @name, @picture, @expires);
                                               UPDATE users SET group_id = id WHERE id = LAST_INSERT_ID();", conn)
                    ' Both statements run in one command on the same connection, so LAST_INSERT_ID
                    ' refers to the row just inserted and group_id becomes that row's own id.
                    cmd.Parameters.AddWithValue("@email", email)
                    cmd.Parameters.AddWithValue("@password", HashPassword(txt_password.Text))
                    cmd.Parameters.AddWithValue("@name", txt_firstname.Text.Trim() & " " & txt_lastname.Text.Trim())
                    ' With no picture chosen the column gets NULL. Otherwise the image is stored
                    ' as JPEG bytes.
                    cmd.Parameters.AddWithValue("@picture", If(picProfile.Image Is Nothing, DBNull.Value, CType(ImageToBytes(picProfile.Image), Object)))
                    ' The trial ends 90 days after today. Because the sign-in check compares whole
                    ' dates, the account still works on that last day.
                    cmd.Parameters.AddWithValue("@expires", Date.Today.AddDays(90))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        MessageBox.Show("Your account has been created. Your 90-day trial starts today.", "Sign Up", MessageBoxButtons.OK, MessageBoxIcon.Information)
        singup.Visible = False
        ' After sign-up the e-mail is prefilled, the password is cleared and the global database
        ' method is selected, ready for the first sign-in.
        cmbmail.Text = email
        txtPasswordnew.Text = ""
        login_metod.SelectedIndex = 0
    End Sub

    Private Function ImageToBytes(img As Image) As Byte()
        Using ms As New MemoryStream()
            ' Every image is re-encoded as JPEG whatever its source format, so transparency is not
            ' kept.
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function
#End Region

#Region "Database settings"
    Private Sub pictureBox1_Click(sender As Object, e As EventArgs) Handles pictureBox1.Click, label5.Click
        database_settings.Visible = True
    End Sub

    Private Sub bck_btn1_Click(sender As Object, e As EventArgs) Handles bck_btn1.Click
        database_settings.Visible = False
    End Sub

    ''' <summary>
    ''' Both radios share this handler, and the fields follow rbtnAD whichever radio raised the
    ''' change.
    ''' </summary>
    Private Sub rbtnGlobal_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnGlobal.CheckedChanged, rbtnAD.CheckedChanged
        ' The server, database and Active Directory fields belong to the local database mode.
        For Each c As Control In {txtDbServer, txtDbPort, txtDbName, txtDbUser, txtDbPassword, chkSsl, btnTestConnection,
                                  txtAdDomain, txtAdServiceUser, txtAdServicePass, txtAdRequiredGroup, Guna2Button3}
            c.Enabled = rbtnAD.Checked
        Next
    End Sub

    Private Sub setdatabase_btn_Click(sender As Object, e As EventArgs) Handles setdatabase_btn.Click
        Try
            ' The port is parsed first. A non-numeric port throws before any key is written, so
            ' nothing is saved.
            Dim port As Integer = CInt(txtDbPort.Text)
            RegistrySecureSettings.SaveStringSecure("DbServer", txtDbServer.Text.Trim())
            RegistrySecureSettings.SaveIntSecure("DbPort", port)
            RegistrySecureSettings.SaveStringSecure("DbName", txtDbName.Text.Trim())
            RegistrySecureSettings.SaveStringSecure("DbUser", txtDbUser.Text.Trim())
            RegistrySecureSettings.SaveStringSecure("DbPassword", txtDbPassword.Text)
            RegistrySecureSettings.SaveStringSecure("SslMode", If(chkSsl.Checked, "Required", "None"))
            RegistrySecureSettings.SaveStringSecure("AdDomain", txtAdDomain.Text.Trim())
            RegistrySecureSettings.SaveStringSecure("AdServiceUser", txtAdServiceUser.Text.Trim())
            RegistrySecureSettings.SaveStringSecure("AdServicePass", txtAdServicePass.Text)
            RegistrySecureSettings.SaveStringSecure("AdRequiredGroup", txtAdRequiredGroup.Text.Trim())

            ' Saving also switches the stored mode, the global flag and the sign-in method to
            ' match the chosen radio.
            My.Settings.ad = rbtnAD.Checked
            My.Settings.Save()
            IsLocalDatabase = rbtnAD.Checked
            login_metod.SelectedIndex = If(rbtnAD.Checked, 1, 0)
            MessageBox.Show("Database settings have been saved.", "Database settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnTestConnection_Click(sender As Object, e As EventArgs) Handles btnTestConnection.Click
        ' The test connects with the field values as they stand, without saving them, so settings
        ' can be tried before setdatabase_btn_Click stores them.
        Dim connectionString As String = $"Server={txtDbServer.Text.Trim()};Port={txtDbPort.Text.Trim()};Database={txtDbName.Text.Trim()};Uid={txtDbUser.Text.Trim()};Pwd={txtDbPassword.Text};SslMode={If(chkSsl.Checked, "Required", "None")};AllowPublicKeyRetrieval=True;"
        Try
            Using conn As New MySqlConnection(connectionString)
                conn.Open()
            End Using
            MessageBox.Show("Connection to the database was successful.", "Database settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Connection failed: " & ex.Message, "Database settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Try
            Using ctx As New PrincipalContext(ContextType.Domain, txtAdDomain.Text.Trim(), txtAdServiceUser.Text.Trim(), txtAdServicePass.Text)
                ' The service account's credentials are checked first. The required group is
                ' looked up only when they are valid.
                If Not ctx.ValidateCredentials(txtAdServiceUser.Text.Trim(), txtAdServicePass.Text) Then
                    MessageBox.Show("The service account or its password is incorrect.", "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If
                Using group = GroupPrincipal.FindByIdentity(ctx, txtAdRequiredGroup.Text.Trim())
                    If group Is Nothing Then
                        MessageBox.Show("The group " & txtAdRequiredGroup.Text.Trim() & " was not found in the domain.", "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return
                    End If
                End Using
            End Using
            MessageBox.Show("The Active Directory account works.", "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Active Directory error: " & ex.Message, "Active Directory", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Update banner"
    Private Sub newbanertick_Tick(sender As Object, e As EventArgs) Handles newbanertick.Tick
        ' The label doubles as the counter. Each tick takes one off its number, and at zero the
        ' timer stops and the banner hides.
        newbaner_sec.Text = CStr(CInt(newbaner_sec.Text) - 1)
        If CInt(newbaner_sec.Text) <= 0 Then
            newbanertick.Stop()
            newbanner.Visible = False
        End If
    End Sub
#End Region

    Private Sub Guna2ControlBox1_Click(sender As Object, e As EventArgs) Handles Guna2ControlBox1.Click

    End Sub

    Private Sub Guna2Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel1.Paint, database_settings.Paint, newbanner.Paint, singup.Paint

    End Sub
End Class
