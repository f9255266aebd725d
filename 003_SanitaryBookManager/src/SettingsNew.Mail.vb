' Handles the mail, service, profile and tab sections of the settings form. SMTP values move from
' the text boxes into MailConfig when saved. ReloadSmtpUiFromRegistry reads them back and resets
' which inputs are enabled, and the test button builds its client from either the boxes or
' MailConfig. The auto-send checkbox starts or stops the SBMService service and updates the
' sbm_service_binding table; the _loadingServiceSettings flag keeps code-driven checkbox changes
' from repeating that work. Form load fills every section, and each label click shows one marker
' and one content panel.
Imports System.IO
Imports System.Net.Http
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Text.Json
Imports MySql.Data.MySqlClient
Imports Squirrel

Partial Public Class SettingsNew
    Inherits System.Windows.Forms.Form

#Region "Email Messages"

    ''' <summary>
    ''' Sends one plain-text message so the current SMTP settings can be checked without saving them
    ''' first. With the box checked, the client is built from the unsaved text boxes; otherwise
    ''' MailConfig builds it. Any failure is shown as a warning, whether it comes from a bad
    ''' address, a refused connection or failed authentication.
    ''' </summary>
    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles btntestsend.Click
        Try
            Dim client As SmtpClient
            Dim fromAddress As String
            Dim toAddress As String

            ' A checked box means the client is built from the host, port, user and SSL values
            ' typed into this form.
            If chkUseLocalSmtp.Checked Then
                ' A szerver részletek kiszedése a textboxokból
                Dim host As String = txtSmtpHost.Text.Trim()
                Dim port As Integer
                ' A blank, non-numeric or non-positive port falls back to 587, so "abc" or "0"
                ' tests against 587.
                If Not Integer.TryParse(txtSmtpPort.Text, port) OrElse port <= 0 Then port = 587
                Dim user As String = txtSmtpUser.Text.Trim()
                Dim pass As String = txtSmtpPass.Text
                Dim ssl As Boolean = chkSmtpSsl.Checked

                If String.IsNullOrWhiteSpace(host) Then
                    MessageBox.Show("Client mode requires SMTP Host.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If

                client = New SmtpClient(host, port) With {.EnableSsl = ssl}
                ' With no user name the client sends the current Windows account's default network
                ' credentials instead of a user and password pair.
                If Not String.IsNullOrWhiteSpace(user) Then
                    client.Credentials = New Net.NetworkCredential(user, pass)
                Else
                    client.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
                End If

            Else
                client = MailConfig.BuildSmtpClient()
            End If

            ' Disposing the client here closes its connection in both modes, including after a
            ' failed send.
            Using client
                ' The sender is the SMTP user name only in local mode with a user filled in;
                ' otherwise MailConfig supplies it. The user name must therefore be a valid
                ' address, or MailAddress throws and the catch reports the failure.
                fromAddress = If(chkUseLocalSmtp.Checked AndAlso Not String.IsNullOrWhiteSpace(txtSmtpUser.Text), txtSmtpUser.Text.Trim(), MailConfig.DefaultFromAddress())
                toAddress = If(Not String.IsNullOrWhiteSpace(txtFromAddress.Text), txtFromAddress.Text.Trim(), fromAddress)

                Using msg As New MailMessage()
                    msg.From = New MailAddress(fromAddress)
                    msg.To.Add(toAddress)
                    msg.Subject = "SMTP Test - OK"
                    msg.Body = "If you can read this, SMTP settings are correct."
                    msg.IsBodyHtml = False
                    client.Send(msg)
                End Using
            End Using

            MessageBox.Show("Test email sent successfully.", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("SMTP test failed: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the SMTP settings through MailConfig and the admin address in My.Settings, then
    ''' reloads the UI from what was stored.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles edit_save.Click
        ' The flag passed to SaveSmtpSettings is the negation of the checkbox;
        ' ReloadSmtpUiFromRegistry negates the loaded flag again, so the two must stay in step.
        Dim local As Boolean = Not chkUseLocalSmtp.Checked

        If Not local Then
            ' Validáció csak kliens módban (ellentétben a globálissal)
            If String.IsNullOrWhiteSpace(txtSmtpHost.Text) Then
                MessageBox.Show("SMTP Host is required for local mode.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            ' Strict checks run only when the checkbox is checked, so an invalid port blocks
            ' saving there and nowhere else.
            Dim p As Integer
            If Not Integer.TryParse(txtSmtpPort.Text, p) OrElse p <= 0 Then
                MessageBox.Show("Invalid SMTP port.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If

        ' Ha üres maradt, legyen alapértelmezett 587
        Dim port As Integer
        ' The result is ignored on purpose: a failed parse leaves port at 0, and the next line
        ' turns it into 587, so "abc" in global mode is saved as 587.
        Integer.TryParse(txtSmtpPort.Text, port)
        If port <= 0 Then port = 587

        MailConfig.SaveSmtpSettings(
        local,
        txtSmtpHost.Text,
        port,
        txtSmtpUser.Text,
        txtSmtpPass.Text,
        chkSmtpSsl.Checked
    )

        ' The admin address is stored separately from the SMTP settings and is saved even when it
        ' is empty.
        My.Settings.admin_mail = txtFromAddress.Text.Trim()
        My.Settings.Save()

        ' ← Újra betöltjük abból, amit épp elmentettünk
        ReloadSmtpUiFromRegistry()

        MessageBox.Show("Mail settings saved.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' Állapot-visszatöltés, hogy ugyanazzal nyíljon, ahogy elmentetted
    Private Sub ReloadSmtpUiFromRegistry()
        ' These locals receive the values from LoadSmtpSettings through its ByRef parameters.
        Dim useCustom As Boolean, host As String = Nothing, port As Integer, user As String = Nothing, pass As String = Nothing, ssl As Boolean
        MailConfig.LoadSmtpSettings(useCustom, host, port, user, pass, ssl)

        ' Setting Checked from code raises chkUseLocalSmtp_CheckedChanged, but that handler asks
        ' for confirmation only when the box has focus.
        chkUseLocalSmtp.Checked = Not useCustom
        txtSmtpHost.Text = host
        txtSmtpPort.Text = port.ToString()
        txtSmtpUser.Text = user
        txtSmtpPass.Text = pass
        chkSmtpSsl.Checked = ssl

        ' The "Default admin mail" box shows the stored admin mail.
        txtFromAddress.Text = My.Settings.admin_mail
        ' Both calls apply the same enabled state to the SMTP inputs. ApplySmtpUiState runs last
        ' and also re-enables both buttons.
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        ApplySmtpUiState()
    End Sub

    ' Gyors engedélyezés/tiltás egy helyen (több helyen fogadom)
    Private Sub ToggleMailInputs(enabled As Boolean)
        ' Enables or disables the five SMTP inputs together; it does not touch ReadOnly or the
        ' buttons.
        txtSmtpHost.Enabled = enabled
        txtSmtpPort.Enabled = enabled
        chkSmtpSsl.Enabled = enabled
        txtSmtpUser.Enabled = enabled
        txtSmtpPass.Enabled = enabled
    End Sub
    ''' <summary>
    ''' Applies the client-field state for the current checkbox, then forces the save and test
    ''' buttons back on. As a result the buttons stay usable in both modes, overriding what
    ''' SetClientInputsState just set.
    ''' </summary>
    Private Sub ApplySmtpUiState()
        Dim user As Boolean = chkUseLocalSmtp.Checked
        SetClientInputsState(user)
        edit_save.Enabled = True
        btntestsend.Enabled = True

    End Sub
    ''' <summary>
    ''' Sets Enabled and ReadOnly on the SMTP text boxes together with the two buttons; the SSL
    ''' checkbox gets Enabled only.
    ''' </summary>
    Private Sub SetClientInputsState(enable As Boolean)
        ' csak a klienses mezők kapcsolása – NEM nyúlunk globális módhoz
        txtSmtpHost.Enabled = enable
        txtSmtpPort.Enabled = enable
        txtSmtpUser.Enabled = enable
        txtSmtpPass.Enabled = enable
        chkSmtpSsl.Enabled = enable

        ' Callers that go through ApplySmtpUiState see this and the save button's state
        ' overwritten to True right afterwards.
        btntestsend.Enabled = enable

        edit_save.Enabled = enable

        ' ReadOnly is segít lemondani a textboxok vizuális “aktív” mivoltát
        txtSmtpHost.ReadOnly = Not enable
        txtSmtpPort.ReadOnly = Not enable
        txtSmtpUser.ReadOnly = Not enable
        txtSmtpPass.ReadOnly = Not enable
    End Sub
    ''' <summary>
    ''' Reacts to the local-SMTP checkbox. The Focused test separates a user click from code changes
    ''' such as the one in ReloadSmtpUiFromRegistry, so only user clicks can trigger the switch
    ''' dialog.
    ''' </summary>
    Private Sub chkUseLocalSmtp_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseLocalSmtp.CheckedChanged
        If chkUseLocalSmtp.Focused Then
            ' An unchecked box after a click is a request to move to the global server, which
            ' needs confirmation.
            If Not chkUseLocalSmtp.Checked Then
                ' KLIENS -> GLOBÁLIS
                Dim result = MessageBox.Show(
            "Do you want to switch to the global mail server?" & Environment.NewLine &
            "(All emails will be sent through mail.dravevex.example until you enable the local one again.)",
            "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' On Yes, the global mode is persisted first. Reloading then refills the boxes
                ' with the stored values and resets the control states.
                If result = DialogResult.Yes Then
                    ' Globális mód ÉS tiltjuk a mezőket + kitöltjük a globális szerverrel
                    MailConfig.SetUseGlobalMail(True)
                    ReloadSmtpUiFromRegistry()

                    MessageBox.Show("The application is now using the global mail server.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Visszavonja: maradjon CLIENT, és engedélyezett mezők
                    chkUseLocalSmtp.Checked = True
                    ' Re-checking the box fires this handler again before Exit Sub runs; that
                    ' nested run enables the fields whichever branch it takes.
                    Exit Sub
                End If

            Else
                ' GLOBÁLIS -> KLIENS
                ' Itt csak visszakapcsolunk: ilyenkor is CLIENT lesz, és mezők mehetnek
                ToggleMailInputs(True)
            End If
        End If

        ' Mindig ezzel kapcsolgatunk
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        ' Runs for every change, including code-driven ones, so the field states always follow the
        ' checkbox.
        ApplySmtpUiState()
    End Sub

#End Region

#Region "Service"

    ''' <summary>
    ''' Syncs the auto-send checkbox with the real state of the SBMService service without running
    ''' the change handler.
    ''' </summary>
    Private Sub LoadServiceCheckboxStatus()
        ' While the flag is set, chkUseAutoSendMail_CheckedChanged returns at once, so the
        ' assignment below does not start or stop the service.
        _loadingServiceSettings = True
        Try
            Try
                Using sc As New ServiceController("SBMService")
                    sc.Refresh()
                    ' A service that is still starting counts as on; stopped, paused or
                    ' pending-stop states leave the box unchecked.
                    chkUseAutoSendMail.Checked = (sc.Status = ServiceControllerStatus.Running OrElse sc.Status = ServiceControllerStatus.StartPending)
                End Using
            Catch
                ' Any error, such as the service not being installed or its status being
                ' unreadable, is shown as "off".
                chkUseAutoSendMail.Checked = False
            End Try
        Finally
            ' The Finally block clears the flag even if setting the checkbox throws, so later user
            ' clicks are still handled.
            _loadingServiceSettings = False
        End Try
    End Sub

    ''' <summary>
    ''' Links this machine to the logged-in user in sbm_service_binding and marks the link enabled.
    ''' It refuses to run without a positive user ID.
    ''' </summary>
    Private Sub SaveServiceBindingForCurrentUser()
        If LoggedInUserID <= 0 Then
            Throw New Exception("Logged in user ID is missing.")
        End If

        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            ' ON DUPLICATE KEY UPDATE makes the write an upsert: if the insert collides with an
            ' existing unique key, that row gets the new owner, is re-enabled and has its
            ' timestamp refreshed instead of failing.
            Dim query As String = "INSERT INTO sbm_service_binding " &
                              "(machine_name, owner_user_id, is_enabled, updated_at) " &
                              "VALUES (@machine_name, @owner_user_id, 1, NOW()) " &
                              "ON DUPLICATE KEY UPDATE owner_user_id = VALUES(owner_user_id), " &
                              "is_enabled = 1, updated_at = NOW();"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@machine_name", Environment.MachineName)
                cmd.Parameters.AddWithValue("@owner_user_id", LoggedInUserID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Marks this machine's binding rows as disabled; when no row matches the machine name the
    ''' update changes nothing and raises no error.
    ''' </summary>
    Private Sub DisableServiceBindingForThisComputer()
        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            Dim query As String =
            "UPDATE sbm_service_binding " &
            "SET is_enabled = 0, " &
            "updated_at = NOW() " &
            "WHERE machine_name = @machine_name;"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@machine_name", Environment.MachineName)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Starts or stops the automatic expiry-mail service when the user toggles the checkbox.
    ''' </summary>
    Private Sub chkUseAutoSendMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseAutoSendMail.CheckedChanged
        If _loadingServiceSettings Then Exit Sub

        Try
            ' Disabling the box during the work prevents a second click from starting a parallel
            ' install or stop; the Finally block re-enables it.
            chkUseAutoSendMail.Enabled = False

            If chkUseAutoSendMail.Checked Then
                Dim enableUserID As Integer

                ' In local-database mode the service is registered for user ID 0; in remote mode a
                ' positive logged-in user ID is required.
                If IsLocalDatabase Then
                    enableUserID = 0 ' local/offline admin
                Else
                    If LoggedInUserID <= 0 Then
                        Throw New Exception("Logged in user ID is missing.")
                    End If
                    enableUserID = LoggedInUserID
                End If

                ' The token path is built under the machine-wide application data folder, the same
                ' folder for every Windows user.
                Dim serviceDataDir As String = IO.Path.Combine(
                Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                "SBMService"
            )
                Dim tokenPath As String = IO.Path.Combine(serviceDataDir, "service.token")
                ' Deleting any existing token before registration means the registration step
                ' starts without a token file from an earlier run.
                If IO.File.Exists(tokenPath) Then
                    IO.File.Delete(tokenPath)
                End If

                ServiceRegistration.PrepareServiceRegistration(enableUserID)

                SBMServiceInstaller.EnableAutoMailService()

                MessageBox.Show("SBM Service is now running." & vbCrLf &
                    "Automatic sanitary-book expiry notifications are enabled.",
                    "SBM Service",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information)
            Else
                ' The service is stopped before the database binding is disabled; if stopping
                ' throws, the catch runs and the binding row is left as it was.
                SBMServiceInstaller.DisableAutoMailService()

                DisableServiceBindingForThisComputer()
                MessageBox.Show("SBM Service has been stopped." & vbCrLf &
                                "Automatic sanitary-book expiry notifications are disabled.",
                            "SBM Service",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Service configuration error: " & ex.Message & vbCrLf & vbCrLf &
                        "Dravevex Support: Please run application as administrator.",
                        "SBM Service",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
            ' The checkbox is re-read from the actual service state under the loading flag, so a
            ' failed toggle does not leave the box showing a state the service is not in.
            LoadServiceCheckboxStatus()
        Finally
            chkUseAutoSendMail.Enabled = True
        End Try
    End Sub

#End Region

#Region "Profile"

    ''' <summary>
    ''' Fills every section of the form from its stored sources when the form opens.
    ''' </summary>
    Private Sub SettingsNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.Default ' vagy Cursors.Arrow

        ' LOCAL MODE → letiltjuk a távoli login tiltása és a jelszócsere opciókat
        If IsLocalDatabase Then
            cbBlockRemote.Enabled = False
            txtOldPassword.Enabled = False
            txtNewPassword.Enabled = False
            txtConfirmNewPassword.Enabled = False
            Guna2Button4.Enabled = False
        Else
            cbBlockRemote.Enabled = True
        End If

        ' 1) Remote DB-ből követjük az értéket
        Dim remoteConnString As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(remoteConnString)
                conn.Open()
                Using cmd As New MySqlCommand("SELECT block_remote_logout FROM users WHERE id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    Dim result = cmd.ExecuteScalar()

                    ' A missing row or a NULL column leaves the checkbox as the designer set it.
                    If result IsNot Nothing AndAlso result IsNot DBNull.Value Then
                        ' Felülírjuk a checkbox állapotát, event kikapcsolva, hogy ne vissza-upsert-elje!
                        isLoadingRemoteBlock = True
                        cbBlockRemote.Checked = Convert.ToBoolean(result)
                        isLoadingRemoteBlock = False
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error reading remote block setting: " & ex.Message)
        End Try

        ' Service
        LoadServiceCheckboxStatus()

        ' Email Messages
        LoadCompanySettings()

        ' Mail
        ReloadSmtpUiFromRegistry()
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        ApplySmtpUiState()

        Guna2ComboBox1.SelectedIndex = 0
        ' --- 1. CSA Sanitary Message settings betöltése ---
        txtCustomMessage.Text = My.Settings.CustomSanitaryMessage
        ' The counters show the current length against the limits 500 and 20; for example, a
        ' 12-character message shows "12/500".
        lblCharCount.Text = $"{txtCustomMessage.Text.Length}/500"

        ' --- 2. 2YA Header + SubHeader settings betöltése ---
        TextBox2.Text = My.Settings.CustomSanitaryMessage1
        lblCharCount1.Text = $"{TextBox2.Text.Length}/20"

        ' The preview label mirrors the loaded header text.
        subtext.Text = TextBox2.Text


        ' --- 3. Entrepreise Logó ---
        Dim companyLogoPath As String = My.Settings.CompanyLogoPath
        ' The logo loads only when a path is stored and the file still exists; otherwise the
        ' preview keeps its current image.
        If Not String.IsNullOrEmpty(companyLogoPath) AndAlso File.Exists(companyLogoPath) Then
            picLogoPreview.Image = Image.FromFile(companyLogoPath)
        End If
    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Returns the SHA-256 of a file's contents as lowercase hex, two characters per byte, so
    ''' always 64 characters. The file is streamed rather than read into memory at once.
    ''' </summary>
    Private Function Sha256Hex(path As String) As String
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            Using stream As IO.FileStream = IO.File.OpenRead(path)
                Dim hash = sha.ComputeHash(stream)
                Dim sb As New System.Text.StringBuilder(hash.Length * 2)
                For Each b In hash : sb.Append(b.ToString("x2")) : Next
                Return sb.ToString()
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Compares versions numerically by component, so "1.2.10" counts as newer than "1.2.9". Any
    ''' string that Version cannot parse gives False instead of throwing.
    ''' </summary>
    Private Function IsNewerThanCurrent(remoteVer As String) As Boolean
        Try
            Dim cur As New Version(My.Application.Info.Version.ToString())
            Dim remoteVersion As New Version(remoteVer)
            Return remoteVersion > cur
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes the password after checking the old one. The read, the check and the update all run
    ''' in one transaction.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        ' All three inputs are trimmed, so leading and trailing spaces are never part of a stored
        ' password.
        Dim oldPassword As String = txtOldPassword.Text.Trim()
        Dim newPassword As String = txtNewPassword.Text.Trim()
        Dim confirmNewPassword As String = txtConfirmNewPassword.Text.Trim()

        If String.IsNullOrWhiteSpace(oldPassword) OrElse String.IsNullOrWhiteSpace(newPassword) OrElse String.IsNullOrWhiteSpace(confirmNewPassword) Then
            MessageBox.Show("All fields are required!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If newPassword <> confirmNewPassword Then
            MessageBox.Show("The new password and confirmation do not match.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim userId As Integer
        ' In local-database mode the password of user ID 0 is changed.
        If IsLocalDatabase Then userId = 0 Else userId = LoggedInUserID

        Dim connString As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connString)
                conn.Open()

                Using tx = conn.BeginTransaction()
                    Dim currentHash As String = Nothing

                    ' Read current password from DB
                    Using sel As New MySqlCommand(
                    "SELECT password FROM users WHERE id = @id LIMIT 1",
                    conn, tx)
                        sel.Parameters.Add("@id", MySqlDbType.Int32).Value = userId

                        Dim cur = sel.ExecuteScalar()
                        ' No row or a NULL password ends the change; the transaction is rolled
                        ' back before leaving the method.
                        If cur Is Nothing OrElse cur Is DBNull.Value Then
                            tx.Rollback()
                            MessageBox.Show("The user could not be found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        currentHash = Convert.ToString(cur)
                    End Using

                    Dim inputHash As String = HashPassword(oldPassword)
                    ' Both sides are hashes compared without regard to case, so upper- and
                    ' lowercase hex of the same hash match.
                    If Not String.Equals(currentHash, inputHash, StringComparison.OrdinalIgnoreCase) Then
                        tx.Rollback()
                        MessageBox.Show("The old password is incorrect.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    Using upd As New MySqlCommand(
                    "UPDATE users SET password = @password WHERE id = @id",
                    conn, tx)
                        upd.Parameters.Add("@password", MySqlDbType.VarChar).Value = HashPassword(newPassword)
                        upd.Parameters.Add("@id", MySqlDbType.Int32).Value = userId

                        Dim rows As Integer = upd.ExecuteNonQuery()
                        ' Zero affected rows means the update failed, and the rollback keeps the
                        ' database unchanged.
                        If rows = 0 Then
                            tx.Rollback()
                            MessageBox.Show("The password could not be updated.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End Using

                    tx.Commit()
                End Using
            End Using

            MessageBox.Show("Password has been successfully updated!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form closes only after the commit succeeded.
            Me.Close()

        Catch ex As MySqlException
            MessageBox.Show("Database error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the profile picture on form load. Every error is ignored so a missing picture or
    ''' database never blocks the form.
    ''' </summary>
    Private Sub ChangeProfileForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim userName As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim connectionString As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connectionString)
                conn.Open()
                Dim query As String = "SELECT profile_picture FROM users WHERE id = @id"
                Using cmd As New MySqlCommand(query, conn)
                    ' The same user selection as the password change: ID 0 in local mode,
                    ' otherwise the logged-in user.
                    cmd.Parameters.AddWithValue("@id", If(IsLocalDatabase, 0, LoggedInUserID))
                    Dim img = cmd.ExecuteScalar()
                    ' When no row exists, ExecuteScalar returns Nothing, which passes this test.
                    ' Building the stream from it then throws, and the empty catch absorbs that.
                    If img IsNot DBNull.Value Then
                        Dim imgBytes As Byte() = CType(img, Byte())
                        Using ms As New MemoryStream(imgBytes)
                            Using loadedImage As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                                ' Copying into a new Bitmap lets the stream and the decoded image
                                ' be disposed here, because GDI+ needs the source stream open for
                                ' the life of an image built with FromStream.
                                pictureBoxProfile.Image = New Bitmap(loadedImage)
                            End Using
                        End Using
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' Nem zavarjuk meg, ha nincs profilkép vagy nincs DB kapcsolat
        End Try
    End Sub

    ''' <summary>
    ''' Encodes an image as JPEG bytes, returning Nothing for a Nothing image. The output is always
    ''' JPEG whatever the source format was.
    ''' </summary>
    Private Function ImageToBytes(img As Image) As Byte()
        If img Is Nothing Then Return Nothing
        Using ms As New MemoryStream()
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function
#End Region

#Region "Tabs"
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Opens the admin panel as an owned window of this form, so it stays in front of it and
        ' closes with it.
        AdminPanel.Show(Me)
    End Sub
    ''' <summary>
    ''' Opens the mail tab. Each tab shows one marker panel (tab1, t2–t6) and at most one content
    ''' panel, and hides all the others.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        tab1.Visible = False
        t2.Visible = True
        t3.Visible = False
        t4.Visible = False
        t5.Visible = False
        t6.Visible = False
        mailpanel.Visible = True
        servicepanel.Visible = False
        login_panel.Visible = False
        updatepanel.Visible = False
        aboutpanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the first marker and hides every content panel. Adding a panel means hiding it in each
    ''' of these handlers too.
    ''' </summary>
    Private Sub Label43_Click(sender As Object, e As EventArgs) Handles Label43.Click
        tab1.Visible = True
        t2.Visible = False
        t3.Visible = False
        t4.Visible = False
        t5.Visible = False
        t6.Visible = False
        mailpanel.Visible = False
        servicepanel.Visible = False
        login_panel.Visible = False
        updatepanel.Visible = False
        aboutpanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the service panel with marker t3.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        tab1.Visible = False
        t2.Visible = False
        t3.Visible = True
        t4.Visible = False
        t5.Visible = False
        t6.Visible = False
        mailpanel.Visible = False
        servicepanel.Visible = True
        login_panel.Visible = False
        updatepanel.Visible = False
        aboutpanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the login panel with marker t4.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        tab1.Visible = False
        t2.Visible = False
        t3.Visible = False
        t4.Visible = True
        t5.Visible = False
        t6.Visible = False
        mailpanel.Visible = False
        servicepanel.Visible = False
        login_panel.Visible = True
        updatepanel.Visible = False
        aboutpanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the update panel with marker t5.
    ''' </summary>
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        tab1.Visible = False
        t2.Visible = False
        t3.Visible = False
        t4.Visible = False
        t5.Visible = True
        t6.Visible = False
        mailpanel.Visible = False
        servicepanel.Visible = False
        login_panel.Visible = False
        updatepanel.Visible = True
        aboutpanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the about panel with marker t6.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        tab1.Visible = False
        t2.Visible = False
        t3.Visible = False
        t4.Visible = False
        t5.Visible = False
        t6.Visible = True
        mailpanel.Visible = False
        servicepanel.Visible = False
        login_panel.Visible = False
        updatepanel.Visible = False
        aboutpanel.Visible = True
    End Sub

#End Region

End Class
