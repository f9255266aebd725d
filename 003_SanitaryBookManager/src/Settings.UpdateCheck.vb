' Runs three jobs on the settings form: it disables this computer's service binding row, checks
' for and installs application updates, and tests, saves and switches the SMTP mail settings. An
' update reads the appcast URL from settings, fetches and deserializes it, compares versions, and
' asks the user unless the update is mandatory. It then downloads the zip to the temp folder,
' checks its SHA-256, copies it next to the executable, starts SBM.Updater.exe elevated and exits.
' While it runs, the update panel, the button text and Guna2Button2 are shared UI state, and the
' Finally block restores them unless the showDownloadPanel flag is set. Mail changes go through
' MailConfig, and then the UI is reloaded from the stored values.
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Management
Imports System.Net.Http
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.ServiceProcess
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports System.DirectoryServices.AccountManagement
Imports System.Windows.Forms.DataVisualization.Charting
Imports Guna.Charts.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security
Imports Guna.UI2.WinForms
Imports Microsoft.VisualBasic.Devices
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.NetworkInformation
Imports System.Web
Imports Microsoft.SqlServer
Imports System.Drawing.Printing
Imports ComboBox = System.Windows.Forms.ComboBox
Imports DataGridView = System.Windows.Forms.DataGridView
Imports System.Text.Json


Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets is_enabled to 0 on every sbm_service_binding row whose machine_name equals this
    ''' computer's name, and stamps updated_at with the database clock; rows are kept, and no
    ''' matching row is not an error.
    ''' </summary>
    Private Sub DisableServiceBindingForThisComputer()
        Using c As New MySqlConnection(GetConnectionString())
            c.Open()
            Dim q As String = "UPDATE sbm_service_binding SET is_enabled = 0, updated_at = NOW() WHERE machine_name = @machine_name;"
            Using cmd As New MySqlCommand(q, c)
                cmd.Parameters.AddWithValue("@machine_name", Environment.MachineName)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    Private Async Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles chcforupdate.Click
        Dim showDownloadPanel As Boolean = False

        ' Local-database installations return before any UI change, so there is nothing for the
        ' Finally block to restore.
        If IsLocalDatabase Then
            MsgBox("You can’t check for a new version because your organization controls updates through Dravevex IT Solutions.",
                   MsgBoxStyle.Information)
            Return
        End If

        ' The panel stays visible and the other button stays disabled for the whole check; the
        ' Finally block undoes both unless the updater was launched.
        updatepanel.Visible = True
        Guna2Button2.Enabled = False
        chcforupdate.Text = "Checking for updates..."

        Try
            Dim appcastUrl = My.Settings.AppcastUrl

            Dim app = Await FetchAppcastAsync(appcastUrl)
            ' A null result or an empty version becomes an exception, so the Catch shows one
            ' message and the Finally resets the UI.
            If app Is Nothing OrElse String.IsNullOrWhiteSpace(app.version) Then
                Throw New Exception("Could not read update information.")
            End If

            ' Returning here still runs the Finally, so the button text and the panel go back to
            ' their idle state.
            If Not IsNewerThanCurrent(app.version) Then
                MessageBox.Show("You already have the latest version.", "Update",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' Mandatory updates skip the question and go straight to the download.
            If Not app.mandatory Then
                Dim ans = MessageBox.Show("New version " & app.version & " is available." & vbCrLf & vbCrLf &
                                          "Do you want to install it now?", "Update available",
                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ans <> DialogResult.Yes Then Return
            End If

            chcforupdate.Text = "Downloading update..."
            ' The version goes into the file name, e.g. version 2.1.0 gives SBM_2.1.0.zip in the
            ' temp folder; a failed delete of an old copy is ignored because File.Create in
            ' DownloadFileAsync overwrites the file anyway.
            Dim tmpZip = Path.Combine(Path.GetTempPath(), "SBM_" & app.version & ".zip")

            Try
                If File.Exists(tmpZip) Then File.Delete(tmpZip)
            Catch
            End Try

            Await DownloadFileAsync(app.url, tmpZip)

            ' Without a published checksum the downloaded file is removed and the update is
            ' refused.
            If String.IsNullOrWhiteSpace(app.sha256) Then
                Try
                    If File.Exists(tmpZip) Then File.Delete(tmpZip)
                Catch
                End Try
                Throw New Exception("Security check failed. The update information has no checksum.")
            End If

            chcforupdate.Text = "Verifying update..."
            Dim sha = Sha256Hex(tmpZip)
            ' The match ignores case and surrounding spaces in the published hash, so an uppercase
            ' hex digest is accepted as well.
            If Not sha.Equals(app.sha256.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Try
                    If File.Exists(tmpZip) Then File.Delete(tmpZip)
                Catch
                End Try
                Throw New Exception("Security check failed. The update file is not valid.")
            End If

            chcforupdate.Text = "Starting updater..."
            Dim appDir As String = AppDomain.CurrentDomain.BaseDirectory
            Dim exeName As String = Path.GetFileName(Application.ExecutablePath)
            Dim localZip As String = Path.Combine(appDir, Path.GetFileName(tmpZip))
            ' The verified zip is copied into the application folder; if the copy fails, e.g.
            ' without write access there, the updater gets the temp path instead.
            Try : File.Copy(tmpZip, localZip, True) : Catch : localZip = tmpZip : End Try

            Dim updater As String = Path.Combine(appDir, "SBM.Updater.exe")
            If Not File.Exists(updater) Then
                Throw New Exception("SBM.Updater.exe was not found." & vbCrLf & updater)
            End If

            ' Zip path, application folder and executable name are joined with "|::|" and wrapped
            ' in quotes, so they reach the updater as one argument even when the paths contain
            ' spaces.
            Dim args As String = String.Join("|::|", {localZip, appDir, exeName})
            ' The "runas" verb needs UseShellExecute to be True and asks for elevation; if the
            ' user declines, Process.Start throws and the Catch reports it.
            Dim psi As New ProcessStartInfo(updater) With {
            .UseShellExecute = True,
            .Verb = "runas",
            .Arguments = """" & args & """"
        }
            Process.Start(psi)

            ' The flag keeps the Finally block from restoring the UI while the app shuts down, and
            ' the short delay lets the started updater get going before Application.Exit.
            showDownloadPanel = True
            Await Task.Delay(500)
            Application.Exit()
        Catch ex As Exception
            MessageBox.Show("Update failed:" & vbCrLf & ex.Message,
                            "Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not showDownloadPanel Then
                Guna2Button2.Enabled = True
                chcforupdate.Text = "Check for update"
                updatepanel.Visible = False
            End If
        End Try
    End Sub
    Private Async Function DownloadFileAsync(url As String, dstPath As String) As Task
        Using http As New HttpClient()
            ' ResponseHeadersRead streams the body to disk instead of buffering it in memory; a
            ' failing status throws before the destination file is created.
            Using resp = Await http.GetAsync(url, HttpCompletionOption.ResponseHeadersRead)
                resp.EnsureSuccessStatusCode()
                Using fs As FileStream = File.Create(dstPath)
                    Await resp.Content.CopyToAsync(fs)
                End Using
            End Using
        End Using
    End Function
    Private Async Function FetchAppcastAsync(appcastUrl As String) As Task(Of Appcast)
        Using http As New HttpClient()
            Dim json As String = Await http.GetStringAsync(appcastUrl)
            ' The JSON maps onto Appcast by property name (version, url, sha256 and mandatory are
            ' read by the caller); malformed JSON throws here and ends up in the caller's Catch.
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of Appcast)(json)
        End Using
    End Function

    ''' <summary>
    ''' Sends one test message with the settings on screen, without saving them: the own server in
    ''' client mode, otherwise the stored shared configuration.
    ''' </summary>
    Private Sub btntestsend_Click(sender As Object, e As EventArgs) Handles btntestsend.Click
        Try
            Dim client As SmtpClient

            If chkUseLocalSmtp.Checked Then
                Dim host As String = txtSmtpHost.Text.Trim()
                Dim port As Integer
                ' A missing, non-numeric, zero or negative port falls back to 587, e.g. "abc" or
                ' "0" both become 587.
                If Not Integer.TryParse(txtSmtpPort.Text, port) OrElse port <= 0 Then port = 587

                If String.IsNullOrWhiteSpace(host) Then
                    MessageBox.Show("Client mode requires SMTP Host.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If

                client = New SmtpClient(host, port) With {.EnableSsl = chkSmtpSsl.Checked}
                ' A typed user name sends explicit credentials; otherwise the credentials of the
                ' current Windows account are used.
                If Not String.IsNullOrWhiteSpace(txtSmtpUser.Text) Then
                    client.Credentials = New Net.NetworkCredential(txtSmtpUser.Text.Trim(), txtSmtpPass.Text)
                Else
                    client.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
                End If
            Else
                client = MailConfig.BuildSmtpClient()
            End If

            ' The sender is the typed user only in own-server mode with a user filled in,
            ' otherwise MailConfig's default; the recipient is the address field or, when it is
            ' empty, the sender itself.
            Dim fromAddress As String = If(chkUseLocalSmtp.Checked AndAlso Not String.IsNullOrWhiteSpace(txtSmtpUser.Text), txtSmtpUser.Text.Trim(), MailConfig.DefaultFromAddress())
            Dim toAddress As String = If(Not String.IsNullOrWhiteSpace(txtFromAddress.Text), txtFromAddress.Text.Trim(), fromAddress)

            ' Disposes the SmtpClient whichever branch created it.
            Using client
                Using msg As New MailMessage()
                    msg.From = New MailAddress(fromAddress)
                    msg.To.Add(toAddress)
                    msg.Subject = "SMTP Test - OK"
                    msg.Body = "If you can read this, SMTP settings are correct."
                    client.Send(msg)
                End Using
            End Using

            MessageBox.Show("Test email sent successfully.", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("SMTP test failed: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub edit_save_Click(sender As Object, e As EventArgs) Handles edit_save.Click
        ' True means the shared server; the own server needs a host and a port.
        Dim useGlobal As Boolean = Not chkUseLocalSmtp.Checked
        Dim port As Integer
        ' A failed parse leaves port at 0, which own-server mode rejects; in shared mode 0 is
        ' quietly replaced with 587 below.
        Integer.TryParse(txtSmtpPort.Text, port)

        If Not useGlobal Then
            If String.IsNullOrWhiteSpace(txtSmtpHost.Text) Then
                MessageBox.Show("SMTP Host is required for local mode.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            If port <= 0 Then
                MessageBox.Show("Invalid SMTP port.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If
        If port <= 0 Then port = 587

        ' Host, user and password are saved even in shared mode, the admin address goes to the
        ' application settings, and the reload makes the screen show what was actually stored.
        MailConfig.SaveSmtpSettings(useGlobal, txtSmtpHost.Text, port, txtSmtpUser.Text, txtSmtpPass.Text, chkSmtpSsl.Checked)
        My.Settings.admin_mail = txtFromAddress.Text.Trim()
        My.Settings.Save()
        ReloadSmtpUiFromRegistry()

        MessageBox.Show("Mail settings saved.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub chkUseLocalSmtp_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseLocalSmtp.CheckedChanged
        ' Only a click by the user asks; the reload and the revert below change it without focus.
        If chkUseLocalSmtp.Focused AndAlso Not chkUseLocalSmtp.Checked Then
            If MessageBox.Show("Do you want to switch to the global mail server?" & Environment.NewLine &
                               "(All emails will be sent through mail.dravevex.example until you enable the local one again.)",
                               "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                MailConfig.SetUseGlobalMail(True)
                ReloadSmtpUiFromRegistry()
                MessageBox.Show("The application is now using the global mail server.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Setting Checked back raises this handler again without focus, so that nested run
                ' only refreshes the inputs and the outer run exits here.
                chkUseLocalSmtp.Checked = True
                Exit Sub
            End If
        End If

        ' Both helpers run on every change, whether it comes from a click, a reload or the revert
        ' above, so the inputs always follow the checkbox.
        ToggleMailInputs(chkUseLocalSmtp.Checked)
        ApplySmtpUiState()
    End Sub

End Class
