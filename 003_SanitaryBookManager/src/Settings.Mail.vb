' Builds and runs the settings window: on load it fills the controls from four places (MySQL
' tables for the remote-logout flag and company name/logo, MailConfig for SMTP values, My.Settings
' for message texts, logo path and update flag, and the Windows service state for auto-mail). Most
' controls write back as soon as they change: checkboxes update the database or start/stop the
' service, and text boxes save My.Settings on each keystroke. The isLoadingRemoteBlock and
' _loadingServiceSettings flags must be raised around any code that sets those checkboxes, or
' their CheckedChanged handlers would prompt, write or reconfigure the service. Company settings
' are keyed by user_id 0 in local-database mode and by LoggedInUserID otherwise. Tabs and panels
' are switched only by toggling Visible.
Imports System.Text.Json
Imports System.Net.Http
Imports System.Globalization
Imports System.ServiceProcess
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.IO

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    Public WithEvents Label21 As Label
    Public WithEvents Label22 As Label
    Public WithEvents Label23 As Label
    Public WithEvents Label24 As Label
    Public WithEvents Guna2Button7 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents tab4 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab1 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents label13da As Label
    Public WithEvents Label25 As Label
    Public WithEvents Label26 As Label
    Public WithEvents chcforupdate As Guna.UI2.WinForms.Guna2Button
    Public WithEvents Label27 As Label
    Public WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents Label30 As Label

    Public Property version As String
    Public Property url As String
    Public Property sha256 As String
    Public Property changelog As String
    Public Property mandatory As Boolean

    ''' <summary>
    ''' Makes the dashboard visible again before this form closes.
    ''' </summary>
    Private Sub edit_back_Click(sender As Object, e As EventArgs) Handles edit_back.Click
        Dashboard.Opacity = 100
        Dashboard.Show()
        Me.Close()
    End Sub
    Public Function GetFormConnectionString() As String
        If IsLocalDatabase Then
            Dim server = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbname = RegistrySecureSettings.ReadStringSecure("DbName", "demo_records_db")
            Dim user = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim pass = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim ssl = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Return $"Server={server};Port={port};Database={dbname};Uid={user};Pwd={pass};SslMode={ssl};AllowPublicKeyRetrieval=True;"
        Else
            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=demo_records_db;Uid=app_user;Pwd=YOUR_DB_PASSWORD;SslMode=None;AllowPublicKeyRetrieval=True;"
        End If
    End Function
    ''' <summary>
    ''' Order matters: the service and company settings load first, so the logo file check further
    ''' down can replace the database logo in the preview.
    ''' </summary>
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadServiceCheckboxStatus()
        LoadCompanySettings()

        ' Remote-logout protection can be changed only when a remote database is in use.
        If IsLocalDatabase Then
            cbBlockRemote.Enabled = False
        Else
            cbBlockRemote.Enabled = True
        End If
        Dim connString = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connString)
                conn.Open()
                ' When the user has no row or the column is NULL, the checkbox keeps its designer
                ' state.
                Using cmd As New MySqlCommand("SELECT block_remote_logout FROM users WHERE id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    Dim result = cmd.ExecuteScalar()

                    If result IsNot Nothing AndAlso Not result Is DBNull.Value Then
                        ' The guard stops cbBlockRemote_CheckedChanged from asking for
                        ' confirmation and writing the value straight back.
                        isLoadingRemoteBlock = True
                        cbBlockRemote.Checked = Convert.ToBoolean(result)
                        isLoadingRemoteBlock = False
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error reading remote block setting: " & ex.Message)
        End Try

        ' If this changes the checkbox, its handler runs and re-saves the same value; the
        ' check-for-updates button is usable only while the option is on.
        If My.Settings.update = True Then
            Guna2CheckBox3.Checked = True
            chcforupdate.Enabled = True
        Else
            Guna2CheckBox3.Checked = False
            chcforupdate.Enabled = False
        End If

        Label13.Text = "Application version: 1.1.5.24"
        Label15.Text = "Last update: 14.07.2026"

        ReloadSmtpUiFromRegistry()
        Dim enabled As Boolean
        Dim host, user, pass As String
        Dim port As Integer
        Dim ssl As Boolean
        ' The first out argument means a custom server is used, so the local-SMTP checkbox shows
        ' its inverse.
        MailConfig.LoadSmtpSettings(enabled, host, port, user, pass, ssl)
        chkUseLocalSmtp.Checked = Not enabled
        txtSmtpHost.Text = host
        txtSmtpPort.Text = port.ToString()
        txtSmtpUser.Text = user
        txtSmtpPass.Text = pass
        chkSmtpSsl.Checked = ssl
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        status_cmb.SelectedIndex = 0
        txtCustomMessage.Text = My.Settings.CustomSanitaryMessage
        ' Counters show the current length against the caps, e.g. a 42-character message gives
        ' "42/500".
        lblCharCount.Text = $"{txtCustomMessage.Text.Length}/500"
        subtext.Text = My.Settings.CustomSanitaryMessage1
        lblCharCount1.Text = $"{subtext.Text.Length}/20"
        Dim imgPath As String = My.Settings.CompanyLogoPath
        ' Because this runs after LoadCompanySettings, an existing file at this path replaces the
        ' database logo in the preview, while selectedImageBytes still holds the database bytes.
        If Not String.IsNullOrEmpty(imgPath) AndAlso File.Exists(imgPath) Then
            picLogoPreview.Image = Image.FromFile(imgPath)
        End If
        ' Called last so its Enabled values win over the ToggleMailInputs call above.
        ApplySmtpUiState()
    End Sub
    ''' <summary>
    ''' The text boxes are both disabled and made read-only when enable is False; the save and test
    ''' buttons set here are re-enabled by ApplySmtpUiState.
    ''' </summary>
    Private Sub SetClientInputsState(enable As Boolean)
        txtSmtpHost.Enabled = enable
        txtSmtpPort.Enabled = enable
        txtSmtpUser.Enabled = enable
        txtSmtpPass.Enabled = enable
        chkSmtpSsl.Enabled = enable
        btntestsend.Enabled = enable
        edit_save.Enabled = enable
        txtSmtpHost.ReadOnly = Not enable
        txtSmtpPort.ReadOnly = Not enable
        txtSmtpUser.ReadOnly = Not enable
        txtSmtpPass.ReadOnly = Not enable
    End Sub
    ''' <summary>
    ''' SMTP inputs follow the local-SMTP checkbox, but save and test send always end up enabled
    ''' because they are set after SetClientInputsState.
    ''' </summary>
    Private Sub ApplySmtpUiState()
        Dim localEnabled As Boolean = chkUseLocalSmtp.Checked

        SetClientInputsState(localEnabled)

        edit_save.Enabled = True
        btntestsend.Enabled = True
    End Sub
    ''' <summary>
    ''' Local mode passes without checks; otherwise host, a positive integer port and a username are
    ''' required, while the password may be empty. A port of "0" or "abc" fails, and focus moves to
    ''' the first failing field.
    ''' </summary>
    Private Function ValidateClientSmtpInputs() As Boolean
        If chkUseLocalSmtp.Checked Then
            Return True
        End If
        If String.IsNullOrWhiteSpace(txtSmtpHost.Text) Then
            MessageBox.Show("Enter SMTP Host (client mode).", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSmtpHost.Focus()
            Return False
        End If
        Dim port As Integer
        If Not Integer.TryParse(txtSmtpPort.Text, port) OrElse port <= 0 Then
            MessageBox.Show("Enter valid SMTP Port (client mode).", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSmtpPort.Focus()
            Return False
        End If
        If String.IsNullOrWhiteSpace(txtSmtpUser.Text) Then
            MessageBox.Show("Enter SMTP Username (client mode).", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSmtpUser.Focus()
            Return False
        End If
        Return True
    End Function
    Private ReadOnly cs As String = GetConnectionString()
    ''' <summary>
    ''' Raised while code sets cbBlockRemote.Checked so its handler exits at once.
    ''' </summary>
    Private isLoadingRemoteBlock As Boolean = False
    ''' <summary>
    ''' Raised while code sets chkUseAutoSendMail.Checked so the service is not started or stopped
    ''' by the load itself.
    ''' </summary>
    Private _loadingServiceSettings As Boolean = False
    Private Sub ToggleSmtpInputs(enable As Boolean)
        txtSmtpHost.Enabled = enable
        txtSmtpPort.Enabled = enable
        txtSmtpUser.Enabled = enable
        txtSmtpPass.Enabled = enable
    End Sub
    ''' <summary>
    ''' The UI culture must be set before InitializeComponent so localized resources load in that
    ''' language: "en" selects English, and any other value, including an empty one, selects "sr".
    ''' </summary>
    Public Sub New()
        Dim savedLang As String = My.Settings.Language

        If savedLang = "en" Then
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        Else
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("sr")
        End If

        InitializeComponent()
    End Sub
    Private Sub txtCustomMessage_TextChanged(sender As Object, e As EventArgs)
        Dim left As Integer = txtCustomMessage.Text.Length
        lblCharCount.Text = $"{left}/500"

        My.Settings.CustomSanitaryMessage = txtCustomMessage.Text
        My.Settings.Save()
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the tab3 marker together with the mail-message panel.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Label8.Click
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = True
        tab4.Visible = False
        memorandum.Visible = False
        about.Visible = False
        Panel2.Visible = False
        mailmessage.Visible = True
    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        mailmessage.Visible = False
    End Sub

    ''' <summary>
    ''' Saves on every keystroke, so the stored message always matches the box; the counter shows
    ''' characters used, not characters left.
    ''' </summary>
    Private Sub txtCustomMessage_TextChanged_1(sender As Object, e As EventArgs) Handles txtCustomMessage.TextChanged
        Dim left As Integer = txtCustomMessage.Text.Length
        lblCharCount.Text = $"{left}/500"

        My.Settings.CustomSanitaryMessage = txtCustomMessage.Text
        My.Settings.Save()
    End Sub

    Private Sub subtext_TextChanged(sender As Object, e As EventArgs) Handles subtext.TextChanged, txtCompanyName.TextChanged, TextBox1.TextChanged, Label13.Click
    End Sub
    ''' <summary>
    ''' The bytes are kept in selectedImageBytes for btnsavelogo_Click, and the preview gets a
    ''' Bitmap copy because an Image from FromStream needs its stream open for its whole life.
    ''' </summary>
    Private Sub btnBrowseLogo_Click(sender As Object, e As EventArgs) Handles btnBrowseLogo.Click, picLogoPreview.Click
        Using ofd As New OpenFileDialog()
            ofd.Title = "Select logo"
            ofd.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            If ofd.ShowDialog() = DialogResult.OK Then
                Dim fi As New FileInfo(ofd.FileName)
                ' The limit is 5,242,880 bytes: a file of exactly that size passes, one byte more
                ' is rejected before anything is read.
                If fi.Length > 5 * 1024 * 1024 Then
                    MessageBox.Show("Image must be smaller than 5 MB.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If

                selectedImageBytes = File.ReadAllBytes(ofd.FileName)
                Using ms As New MemoryStream(selectedImageBytes)
                    Using img As Image = Image.FromStream(ms)
                        picLogoPreview.Image = New Bitmap(img)
                    End Using
                End Using
                picLogoPreview.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Checked means the service is Running or StartPending; any failure, such as the service not
    ''' being installed, shows it as unchecked. The Finally clears the guard even when the lookup
    ''' throws.
    ''' </summary>
    Private Sub LoadServiceCheckboxStatus()
        _loadingServiceSettings = True
        Try
            Try
                Using sc As New ServiceController("SBMService")
                    sc.Refresh()
                    chkUseAutoSendMail.Checked = (sc.Status = ServiceControllerStatus.Running OrElse sc.Status = ServiceControllerStatus.StartPending)
                End Using
            Catch
                chkUseAutoSendMail.Checked = False
            End Try
        Finally
            _loadingServiceSettings = False
        End Try
    End Sub

    Private Sub LoadCompanySettings()
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim sql As String =
                "SELECT company_name, company_logo
                 FROM company_settings
                 WHERE user_id = @user_id
                 LIMIT 1"

                Using cmd As New MySqlCommand(sql, conn)
                    ' Must use the same key as btnsavelogo_Click and Guna2Button1_Click_2, or
                    ' saved settings would not be found.
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))

                    Using rd As MySqlDataReader = cmd.ExecuteReader()
                        If rd.Read() Then

                            Dim companyName As String = ""
                            If Not IsDBNull(rd("company_name")) Then
                                companyName = rd("company_name").ToString().Trim()
                            End If

                            txtCompanyName.Text = companyName

                            If Not IsDBNull(rd("company_logo")) Then
                                ' The database bytes become selectedImageBytes, so saving without
                                ' choosing a new file writes the same logo back.
                                selectedImageBytes = CType(rd("company_logo"), Byte())

                                Using ms As New MemoryStream(selectedImageBytes)
                                    Using img As Image = Image.FromStream(ms)
                                        picLogoPreview.Image = New Bitmap(img)
                                    End Using
                                End Using

                                picLogoPreview.SizeMode = PictureBoxSizeMode.Zoom
                            Else
                                selectedImageBytes = Nothing
                                picLogoPreview.Image = Nothing
                            End If

                        Else
                            ' Nema redova u bazi – sve prazno
                            txtCompanyName.Text = ""
                            selectedImageBytes = Nothing
                            picLogoPreview.Image = Nothing
                        End If
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Load ERROR: " & ex.Message)
        End Try
    End Sub

    ' Állapot-visszatöltés, hogy ugyanazzal nyíljon, ahogy elmentetted
    Private Sub ReloadSmtpUiFromRegistry()
        Dim useCustom As Boolean, host As String = Nothing, port As Integer, user As String = Nothing, pass As String = Nothing, ssl As Boolean
        ' Same source Settings_Load reads afterwards; useCustom true means a custom server, hence
        ' the inverted checkbox.
        MailConfig.LoadSmtpSettings(useCustom, host, port, user, pass, ssl)

        chkUseLocalSmtp.Checked = Not useCustom
        txtSmtpHost.Text = host
        txtSmtpPort.Text = port.ToString()
        txtSmtpUser.Text = user
        txtSmtpPass.Text = pass
        chkSmtpSsl.Checked = ssl

        ' The "Default admin mail" box shows the stored admin mail.
        txtFromAddress.Text = My.Settings.admin_mail
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        ' Runs after ToggleMailInputs, so the save and test buttons end up enabled whatever the
        ' checkbox state.
        ApplySmtpUiState()
    End Sub

    ' Gyors engedélyezés/tiltás egy helyen (több helyen fogadom)
    Private Sub ToggleMailInputs(enabled As Boolean)
        txtSmtpHost.Enabled = enabled
        txtSmtpPort.Enabled = enabled
        chkSmtpSsl.Enabled = enabled
        txtSmtpUser.Enabled = enabled
        txtSmtpPass.Enabled = enabled
    End Sub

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
    ''' Hashes the file as a stream without loading it whole and returns 64 lowercase hex
    ''' characters, two per byte.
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

    ' Tabs: each shows its marker (tab1–tab4) and its panel and hides the others. The Close and Back
    ' buttons of the panels return to the first tab.
    Private Sub Label21se_Click(sender As Object, e As EventArgs) Handles Label21se.Click, Guna2Button4.Click, Guna2Button7.Click
        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        memorandum.Visible = False
        mailmessage.Visible = False
        about.Visible = False
        Panel2.Visible = False
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        tab1.Visible = False
        tab2.Visible = True
        tab3.Visible = False
        tab4.Visible = False
        mailmessage.Visible = False
        about.Visible = False
        Panel2.Visible = False
        memorandum.Visible = True
    End Sub

    ''' <summary>
    ''' LinkLabel4 opens this About tab as well.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click, LinkLabel4.LinkClicked
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = True
        memorandum.Visible = False
        mailmessage.Visible = False
        Panel2.Visible = False
        about.Visible = True
    End Sub

    ' "Click here for more settings" under the mail settings: the SMTP server and the alert service.
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Panel2.Visible = True
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        Me.Close()
    End Sub

    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        ' Panel1 is shown by Guna2Button5 and hidden again by Guna2Button6.
        Panel1.Visible = True
    End Sub

    Private Sub Guna2Button6_Click(sender As Object, e As EventArgs) Handles Guna2Button6.Click
        Panel1.Visible = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        Try
            ' The clicked link's own text becomes the mailto address; UseShellExecute must be True
            ' for the shell to hand the URI to the default mail client.
            Process.Start(New ProcessStartInfo With {.FileName = "mailto:" & CType(sender, LinkLabel).Text, .UseShellExecute = True})
        Catch ex As Exception
            MessageBox.Show("Mail program error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnkontakt_Click(sender As Object, e As EventArgs) Handles btnkontakt.Click
        ' The name is filled in after Show, so the form is created first and then prefilled with
        ' the logged-in user's full name.
        FeedBack.Show()
        FeedBack.txtFullName.Text = LoggedInFullName
    End Sub

    Private Sub admin_mail_warining_btn_Click(sender As Object, e As EventArgs) Handles admin_mail_warining_btn.Click
        AdminMain.Show(Me)
    End Sub

    Private Sub about_Paint(sender As Object, e As PaintEventArgs) Handles about.Paint, Panel1.Paint, Panel2.Paint, tab4.Paint
        ' Each repaint of these panels resets the window cursor to the default arrow.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Guna2CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles Guna2CheckBox3.CheckedChanged
        ' Saved immediately; the check-for-updates button follows the checkbox.
        My.Settings.update = Guna2CheckBox3.Checked
        My.Settings.Save()
        chcforupdate.Enabled = Guna2CheckBox3.Checked
    End Sub

    Private Sub btnsavelogo_Click(sender As Object, e As EventArgs) Handles btnsavelogo.Click
        ' A blank or whitespace-only company name stops the save before any database work.
        If txtCompanyName.Text.Trim() = "" Then
            MsgBox("Please enter company name.", vbExclamation, "Company")
            Return
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                ' ON DUPLICATE KEY UPDATE updates only when the insert collides with a unique or
                ' primary key, so a single row per user_id depends on such a key covering user_id.
                Dim sql As String =
                "INSERT INTO company_settings (user_id, company_name, company_logo)
                 VALUES (@user_id, @company_name, @company_logo)
                 ON DUPLICATE KEY UPDATE
                 company_name = VALUES(company_name),
                 company_logo = VALUES(company_logo)"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@company_name", txtCompanyName.Text.Trim())
                    ' A Nothing byte array is stored as NULL, clearing the logo; CObj gives both
                    ' branches of If the common type Object.
                    cmd.Parameters.Add("@company_logo", MySqlDbType.LongBlob).Value = If(selectedImageBytes Is Nothing, CObj(DBNull.Value), selectedImageBytes)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Company settings saved successfully.")
            ' After a successful save the form returns to the first tab.
            Label21se_Click(sender, e)
        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button1_Click_2(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                ' Only updates an existing row: with no row nothing changes in the database, yet
                ' the controls below are still cleared and success is reported.
                Using cmd As New MySqlCommand("UPDATE company_settings SET company_logo = NULL, company_name = '' WHERE user_id = @user_id", conn)
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            selectedImageBytes = Nothing
            picLogoPreview.Image = Nothing
            txtCompanyName.Text = ""
            MessageBox.Show("Company name and logo removed successfully.")
        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message)
        End Try
    End Sub

    Private Sub cbBlockRemote_CheckedChanged(sender As Object, e As EventArgs) Handles cbBlockRemote.CheckedChanged
        ' Set while the checkbox is being loaded or reverted by code.
        If isLoadingRemoteBlock Then Exit Sub

        Dim msg As String = "This setting protects your account from being automatically logged out when someone logs in on another device." & Environment.NewLine &
                    "When enabled, you must manually logout from each PC before logging in on another." & Environment.NewLine & Environment.NewLine &
                    "Do you want to " & If(cbBlockRemote.Checked, "enable", "disable") & " this protection?"

        If MessageBox.Show(msg, "Remote Logout Protection", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            isLoadingRemoteBlock = True
            ' Example: the user ticks the box and answers No; the guard is raised, Checked returns
            ' to False, and that second event exits at the guard instead of prompting again.
            cbBlockRemote.Checked = Not cbBlockRemote.Checked
            isLoadingRemoteBlock = False
            Return
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("UPDATE users SET block_remote_logout = @val WHERE id = @uid", conn)
                    ' Written for LoggedInUserID in both modes; if the write fails the checkbox
                    ' keeps its new state.
                    cmd.Parameters.AddWithValue("@val", cbBlockRemote.Checked)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Failed to update setting: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub chkUseAutoSendMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseAutoSendMail.CheckedChanged
        If _loadingServiceSettings Then Exit Sub

        Try
            ' Disabled during the operation so another click cannot start a second configuration
            ' while this one runs.
            chkUseAutoSendMail.Enabled = False

            If chkUseAutoSendMail.Checked Then
                Dim enableUserID As Integer = If(IsLocalDatabase, 0, LoggedInUserID)
                ' In remote mode a zero or negative ID throws before the service is touched; local
                ' mode always uses 0.
                If enableUserID <= 0 AndAlso Not IsLocalDatabase Then
                    Throw New Exception("Logged in user ID is missing.")
                End If

                ' Any service.token under CommonApplicationData\SBMService is deleted before
                ' registration, so a token from an earlier registration is not kept.
                Dim tokenPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SBMService", "service.token")
                If File.Exists(tokenPath) Then File.Delete(tokenPath)

                ServiceRegistration.PrepareServiceRegistration(enableUserID)
                SBMServiceInstaller.EnableAutoMailService()

                MessageBox.Show("SBM Service is now running." & vbCrLf &
                                "Automatic sanitary-book expiry notifications are enabled.",
                                "SBM Service", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                SBMServiceInstaller.DisableAutoMailService()
                ' Stopping the service is followed by removing this computer's service binding.
                DisableServiceBindingForThisComputer()

                MessageBox.Show("SBM Service has been stopped." & vbCrLf &
                                "Automatic sanitary-book expiry notifications are disabled.",
                                "SBM Service", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Service configuration error: " & ex.Message & vbCrLf & vbCrLf &
                            "Dravevex Support: Please run application as administrator.",
                            "SBM Service", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Re-reads the real service state with the guard raised, so the checkbox shows the
            ' actual state without re-entering this handler.
            LoadServiceCheckboxStatus()
        Finally
            ' Re-enabled in Finally so the checkbox stays usable after success or failure.
            chkUseAutoSendMail.Enabled = True
        End Try
    End Sub
End Class
