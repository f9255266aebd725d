Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json

Partial Public Class SettingsNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks the user to confirm each change of the remote-logout protection box. On Yes, it writes
    ''' the new state to the logged-in user's row in users. On No, it flips the box back.
    ''' isLoadingRemoteBlock stops this handler from acting on changes that code makes to the box.
    ''' </summary>
    Private Sub cbBlockRemote_CheckedChanged(sender As Object, e As EventArgs) Handles cbBlockRemote.CheckedChanged
        ' While the flag is set, the change came from code, such as the revert below, so no prompt
        ' is shown and nothing is written.
        If isLoadingRemoteBlock Then Exit Sub

        ' The box has already changed when this runs, so Checked is the state the user is asking
        ' for: checked means enable, unchecked means disable.
        Dim msg As String = "This setting protects your account from being automatically logged out when someone logs in on another device." & Environment.NewLine &
                    "When enabled, you must manually logout from each PC before logging in on another." & Environment.NewLine & Environment.NewLine &
                    "Do you want to " & If(cbBlockRemote.Checked, "enable", "disable") & " this protection?"

        Dim dr As DialogResult = MessageBox.Show(msg, "Remote Logout Protection", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dr = DialogResult.No Then
            ' Vrati checked state u UI bez okidanja event-a
            isLoadingRemoteBlock = True
            ' Inverting restores the state from before the click. For example, a user who
            ' unchecked a checked box and then answered No sees it checked again.
            cbBlockRemote.Checked = Not cbBlockRemote.Checked
            ' The flag must be cleared after the revert. If it stayed set, every later click would
            ' return at the first line and never be saved.
            isLoadingRemoteBlock = False
            Return
        End If

        ' Sačuvaj u bazu ako je YES
        Try
            Dim connstring As String = GetConnectionString()
            Using conn As New MySqlConnection(connstring)
                conn.Open()
                Using cmd As New MySqlCommand("UPDATE users SET block_remote_logout = @val WHERE id = @uid", conn)
                    ' The value written is the box's state after confirmation, so the database
                    ' follows what the user agreed to in the dialog.
                    cmd.Parameters.AddWithValue("@val", cbBlockRemote.Checked)
                    ' The row is chosen only by LoggedInUserID. If no row has that id, the UPDATE
                    ' changes nothing and no message says so. A failed write is reported, but the
                    ' box keeps its new state.
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Failed to update setting: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub guna2ControlBox1_Click(sender As Object, e As EventArgs) Handles guna2ControlBox1.Click

    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every close of this form, through Guna2Button3 or any other way, clicks Guna2Button9 on
    ''' DashboardNew from code, just as if the user had pressed it.
    ''' </summary>
    Private Sub SettingsNew_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        DashboardNew.Guna2Button9.PerformClick()
    End Sub
    ''' <summary>
    ''' Opens the custom-message panel and swaps which of the two markers is visible. Label31 does
    ''' the reverse, so the two handlers keep the pair opposite.
    ''' </summary>
    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        b1.Visible = False
        b2.Visible = True
        mailmessagepanel.Visible = True
    End Sub

    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click
        b1.Visible = True
        b2.Visible = False
        mailmessagepanel.Visible = False
    End Sub
    Private Sub txtCustomMessage_TextChanged(sender As Object, e As EventArgs) Handles txtCustomMessage.TextChanged

        Dim length As Integer = txtCustomMessage.Text.Length
        ' Shows the current length against 500. For example, 37 characters display as "37/500".
        lblCharCount.Text = $"{length}/500"


        ' Every keystroke saves to user settings, so the message persists without a separate save
        ' step. The settings store is written again on each change.
        My.Settings.CustomSanitaryMessage = txtCustomMessage.Text
        My.Settings.Save()
    End Sub

    Private Sub subtext_TextChanged(sender As Object, e As EventArgs) Handles subtext.TextChanged
        ' Copying into TextBox2 raises TextBox2_TextChanged, which saves CustomSanitaryMessage1.
        ' So typing here also persists that setting.
        TextBox2.Text = subtext.Text
    End Sub
    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnBrowseLogo_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Loads a chosen image into selectedImageBytes and the preview only. Nothing reaches the
    ''' database until Guna2Button2_Click_1 saves it.
    ''' </summary>
    Private Sub Guna2Button6_Click(sender As Object, e As EventArgs) Handles Guna2Button6.Click
        Using ofd As New OpenFileDialog()
            ofd.Title = "Select logo"
            ofd.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif"

            If ofd.ShowDialog() = DialogResult.OK Then
                Dim fi As New FileInfo(ofd.FileName)

                ' The limit is 5 * 1024 * 1024 = 5,242,880 bytes. A file of exactly that size
                ' passes, one byte more is refused, and the earlier selection and preview stay as
                ' they were.
                If fi.Length > 5 * 1024 * 1024 Then
                    MessageBox.Show("Image must be smaller than 5 MB.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' The raw file bytes are kept without re-encoding, so the saved logo keeps its
                ' original format.
                selectedImageBytes = File.ReadAllBytes(ofd.FileName)

                ' Image.FromStream needs its stream for the image's lifetime. Copying into a new
                ' Bitmap before both are disposed lets the preview outlive the stream.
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
    ''' Saves the name and logo with one INSERT. When the insert hits an existing key, that row's
    ''' name and logo are overwritten instead of adding a row. Which key applies is defined by the
    ''' table.
    ''' </summary>
    Private Sub Guna2Button2_Click_1(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        If txtCompanyName.Text.Trim() = "" Then
            MsgBox("Please enter company name.", vbExclamation, "Company")
            Return
        End If

        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim sql As String =
                "INSERT INTO company_settings (user_id, company_name, company_logo)
                 VALUES (@user_id, @company_name, @company_logo)
                 ON DUPLICATE KEY UPDATE
                 company_name = VALUES(company_name),
                 company_logo = VALUES(company_logo)"

                Using cmd As New MySqlCommand(sql, conn)
                    ' A local database uses user_id 0, so everyone on it shares one company row.
                    ' Otherwise each logged-in user has their own. LoadCompanySettings and
                    ' Guna2Button7_Click use the same expression, and all three must stay in step.
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@company_name", txtCompanyName.Text.Trim())

                    ' With no image selected, NULL is stored, which clears any saved logo. A logo
                    ' survives a name-only save only because LoadCompanySettings put its bytes
                    ' into selectedImageBytes.
                    If selectedImageBytes IsNot Nothing Then
                        ' Typing the parameter as LongBlob sends the bytes as binary data.
                        cmd.Parameters.Add("@company_logo", MySqlDbType.LongBlob).Value = CType(selectedImageBytes, Object)
                    Else
                        cmd.Parameters.Add("@company_logo", MySqlDbType.LongBlob).Value = DBNull.Value
                    End If

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Company settings saved successfully.")
            ' Reloading shows what was actually stored, such as the trimmed name, and refreshes
            ' selectedImageBytes from the database.
            LoadCompanySettings()

        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the name box, preview and selectedImageBytes from the stored row. With no row or a
    ''' NULL logo, it clears them, so a later save cannot write a stale image.
    ''' </summary>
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
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))

                    Using rd As MySqlDataReader = cmd.ExecuteReader()
                        ' Only the first row returned is used.
                        If rd.Read() Then

                            Dim companyName As String = ""
                            If Not IsDBNull(rd("company_name")) Then
                                companyName = rd("company_name").ToString().Trim()
                            End If

                            txtCompanyName.Text = companyName

                            If Not IsDBNull(rd("company_logo")) Then
                                ' The loaded bytes become the current selection, so saving with
                                ' only the name changed writes the same logo back.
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

    Private Sub Label39_Click(sender As Object, e As EventArgs) Handles Label39.Click
        memorandum.Visible = True
        g1.Visible = False
        g2.Visible = True
    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click
        g1.Visible = True
        memorandum.Visible = False
        g2.Visible = False
    End Sub


    ''' <summary>
    ''' Clears the row's name and logo rather than deleting the row. If no row matches, nothing
    ''' changes in the database, but the screen is still reset and success is still shown.
    ''' </summary>
    Private Sub Guna2Button7_Click(sender As Object, e As EventArgs) Handles Guna2Button7.Click
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim sql As String =
                "UPDATE company_settings
             SET company_logo = NULL,
                 company_name = ''
             WHERE user_id = @user_id"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            ' Reset UI
            selectedImageBytes = Nothing
            picLogoPreview.Image = Nothing
            txtCompanyName.Text = ""

            MessageBox.Show("Company name and logo removed successfully.")

        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message)
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        My.Settings.CustomSanitaryMessage1 = TextBox2.Text
        My.Settings.Save()
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Dim length As Integer = TextBox2.Text.Length
        ' Shows the current length against 20. For example, 8 characters display as "8/20".
        lblCharCount1.Text = $"{length}/20"


        ' Like the main message, this text is saved to user settings on every change, including
        ' changes copied in from subtext.
        My.Settings.CustomSanitaryMessage1 = TextBox2.Text
        My.Settings.Save()
    End Sub

    Private Sub txtCompanyName_TextChanged(sender As Object, e As EventArgs) Handles txtCompanyName.TextChanged

    End Sub

    Private Sub memorandum_Paint(sender As Object, e As PaintEventArgs) Handles memorandum.Paint

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Passing Me makes this form the owner of the AdminMain window.
        AdminMain.Show(Me)

    End Sub

    Private Sub aboutpanel_Paint(sender As Object, e As PaintEventArgs) Handles aboutpanel.Paint
        ' Each of these panel Paint handlers resets the form cursor to the default, and this
        ' happens on every repaint of that panel.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mailpanel_Paint(sender As Object, e As PaintEventArgs) Handles mailpanel.Paint
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mailmessagepanel_Paint(sender As Object, e As PaintEventArgs) Handles mailmessagepanel.Paint
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub updatepanel_Paint(sender As Object, e As PaintEventArgs) Handles updatepanel.Paint
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub servicepanel_Paint(sender As Object, e As PaintEventArgs) Handles servicepanel.Paint
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub login_panel_Paint(sender As Object, e As PaintEventArgs) Handles login_panel.Paint
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fetches the update feed and compares versions. It asks the user unless the release is
    ''' mandatory, downloads and verifies the SHA-256, then starts the elevated updater and exits.
    ''' Every failure lands in the Catch, and Finally restores the screen unless the updater
    ''' started.
    ''' </summary>
    Private Async Sub Guna2Button1_Click_2(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        ' This check runs before the button is disabled, so the early return leaves nothing to
        ' restore.
        If IsLocalDatabase Then
            MsgBox("You can’t check for a new version because your organization controls updates through Northwind Systems.", vbInformation)
            Return
        End If

        Guna2Button1.Enabled = False

        ' Stays False on every path that does not launch the updater, including the early Returns.
        ' Those still run Finally, so the button is enabled again.
        Dim startedElevated As Boolean = False
        Try
            Dim feedUrl As String = My.Settings.AppcastUrl
            Dim updateInfo = Await FetchAppcastAsync(feedUrl)

            If updateInfo Is Nothing OrElse String.IsNullOrWhiteSpace(updateInfo.version) Then
                Throw New Exception("Could not read update information.")
            End If

            If Not IsNewerThanCurrent(updateInfo.version) Then
                MessageBox.Show("You already have the latest version.", "Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' A mandatory release is installed without asking the user.
            If Not updateInfo.mandatory Then
                Dim dr = MessageBox.Show("New version " & updateInfo.version & " is available." & vbCrLf & vbCrLf &
                                     "Do you want to install it now?",
                                     "Update available", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dr <> DialogResult.Yes Then Return
            End If

            ' The version string is part of the file name, so each version downloads to its own
            ' temp file. A failed delete is ignored because File.Create truncates anyway.
            Dim downloadPath As String = Path.Combine(Path.GetTempPath(), "SBM_" & updateInfo.version & ".zip")
            Try
                If File.Exists(downloadPath) Then File.Delete(downloadPath)
            Catch
            End Try

            Await DownloadFileAsync(updateInfo.url, downloadPath)

            ' A release without a hash is refused rather than installed unverified.
            If String.IsNullOrWhiteSpace(updateInfo.sha256) Then
                Throw New Exception("Security check failed. The update information has no file hash.")
            End If

            Dim fileHash As String = Sha256Hex(downloadPath)
            ' The expected hash is trimmed and compared ignoring case, so an upper-case or padded
            ' value in the feed still matches.
            If Not fileHash.Equals(updateInfo.sha256.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Throw New Exception("Security check failed. The update file is not valid.")
            End If

            ' The panel appears only once the download has passed verification.
            Panel2.Visible = True

            Dim appPath As String = AppDomain.CurrentDomain.BaseDirectory
            Dim exeName As String = Path.GetFileName(Application.ExecutablePath)

            ' The zip is staged beside the executable. If that folder cannot be written, the
            ' updater is given the temp copy instead.
            Dim stagedZip As String = Path.Combine(appPath, Path.GetFileName(downloadPath))
            Try
                File.Copy(downloadPath, stagedZip, True)
            Catch
                stagedZip = downloadPath
            End Try

            Dim updaterExe As String = Path.Combine(appPath, "SBM.Updater.exe")
            If Not File.Exists(updaterExe) Then
                Throw New Exception("SBM.Updater.exe was not found." & vbCrLf & updaterExe)
            End If

            ' The three values travel as one quoted argument joined by "|::|", so the updater must
            ' split on that same separator. The order is zip path, app folder, then executable
            ' name.
            Dim argJoined As String = String.Join("|::|", {stagedZip, appPath, exeName})
            Dim psi As New ProcessStartInfo(updaterExe) With {
            .UseShellExecute = True,
            .Verb = "runas",
            .Arguments = """" & argJoined & """"
        }
            ' With the "runas" verb, declining the elevation prompt throws. That lands in the
            ' Catch, and the screen is restored.
            Process.Start(psi)

            startedElevated = True

            ' The short delay gives the updater time to start before this application exits.
            Await Task.Delay(500)
            Application.Exit()

        Catch ex As Exception
            MessageBox.Show("Update failed:" & vbCrLf & ex.Message, "Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not startedElevated Then
                Guna2Button1.Enabled = True
                Panel2.Visible = False
            End If
        End Try
    End Sub
    Private Async Function FetchAppcastAsync(appcastUrl As String) As Task(Of Appcast)
        Using http As New HttpClient()
            Dim jsonText As String = Await http.GetStringAsync(appcastUrl)
            ' Returns Nothing if the feed body is the JSON literal null. The caller treats that
            ' the same as a missing version.
            Dim a As Appcast = JsonConvert.DeserializeObject(Of Appcast)(jsonText)
            Return a
        End Using
    End Function
    Private Async Function DownloadFileAsync(url As String, dstPath As String) As Task
        Using http As New HttpClient()
            Using resp As HttpResponseMessage = Await http.GetAsync(url, HttpCompletionOption.ResponseHeadersRead)
                ' A non-success status throws before File.Create runs, so an HTTP error does not
                ' create or truncate the target file. ResponseHeadersRead lets the body stream
                ' straight to disk.
                resp.EnsureSuccessStatusCode()
                Using fs As FileStream = File.Create(dstPath)
                    Await resp.Content.CopyToAsync(fs)
                End Using
            End Using
        End Using
    End Function
End Class
