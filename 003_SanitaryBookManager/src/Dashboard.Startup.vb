' Sets up the dashboard when it opens and runs its background checks. On load it shows the
' connection mode, fetches a version document over HTTP to decide on the update banner, and loads
' employees and book counts from the local or shared database, chosen by a setting. It also shows
' the profile picture and the licence days left, and wires the page-size labels. After an
' eight-second delay a five-second timer compares the user's stored device id with this device and
' restarts the application when they differ. Once the form is shown, a five-minute timer measures
' ping and MySQL latency and writes the result into the status label. Helpers check for elevation,
' detect the SBMService Windows service, and write a per-machine service binding row.
Imports System.IO
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Text
Imports Newtonsoft.Json
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Text.Json
Imports System.Net.Http
Imports Guna.UI2.WinForms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Principal
Imports System.ServiceProcess

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form


    ' ============================================================================
    ' START OF MY CODE - DASHBOARD.VB
    ' ============================================================================

    ' ============================================================================
    ' LOAD EVENTS
    ' ============================================================================

    Private Async Sub Dashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        OperatingLicenceNotifier.CheckAndNotify(LoggedInUserID)

        filltreebox()
        ' The delay timer fires once. Its handler starts forceLogoutTimer at five-second intervals
        ' and then stops itself, so the device check begins only eight seconds after load.
        Dim delayTimer As New System.Windows.Forms.Timer

        ' 4. Pokreni timer

        delayTimer.Interval = 8000 '8 sekundi
        AddHandler delayTimer.Tick, Sub()
                                        forceLogoutTimer.Interval = 5000
                                        forceLogoutTimer.Start()
                                        delayTimer.Stop()
                                    End Sub


        delayTimer.Start()


        If Module1.IsLocalDatabase Then
            orgpanel.Visible = True
            Label14.Text = "     Connected on you org. server"
            linkLabel2da.Visible = False
            Me.panelUpdateBanner.Visible = False ' Sakrij banner
        Else
            orgpanel.Visible = False
            Label14.Text = "     Connected with dravevex database"
            linkLabel2da.Visible = True
            Me.panelUpdateBanner.Visible = True
        End If

        ' Ako je lokalna baza, isključi provjeru ažuriranja i sakrij banner
        If Module1.IsLocalDatabase Then
            Me.panelUpdateBanner.Visible = False
        Else
            ' The banner is hidden before the request and shown again only for a newer version. A
            ' failed request or bad JSON goes to the empty Catch and leaves it hidden, even though
            ' the block above made it visible.
            Try
                Me.panelUpdateBanner.Visible = False
                Dim versionUrl As String = My.Settings.AppcastUrl

                Using client As New HttpClient()
                    Dim json As String = Await client.GetStringAsync(versionUrl)
                    Dim doc = JsonDocument.Parse(json)
                    ' The response must be a JSON object with a string "version" property. If the
                    ' property is missing, GetProperty throws and the Catch swallows it.
                    Dim latestVersion As String = doc.RootElement.GetProperty("version").GetString()

                    Dim currentVersion As String = Application.ProductVersion

                    ' The installed product version is the first argument and the fetched version
                    ' the second.
                    If IsNewerThan(currentVersion, latestVersion) Then
                        lblUpdateInfo.Text = $"A new version is now available {latestVersion}"
                        Me.panelUpdateBanner.Visible = True

                        AddNotification(LoggedInUserID, "info1", "A new version is now available." & latestVersion)
                    End If
                End Using

            Catch ex As Exception
            End Try

        End If

        lblUserName.Text = LoggedInFullName

        ' Učitaj sve zaposlenike u ListBox
        If My.Settings.ad Then
            Module1.IsLocalDatabase = True
            ' Local mode calls the stats method without a scope, so it counts with the default
            ' user_id = 0.
            LoadEmployeesLocal()
            ' Prikaz broja subjekata
            UpdateDashboardStatsLocal()
        Else
            Module1.IsLocalDatabase = False
            ' Shared mode goes through UpdateDashboardStats, which scopes the counts to the
            ' logged-in user's group.
            LoadEmployees()
            UpdateDashboardStats()
        End If
        Updater.CheckForUpdatesSilently()

        ' Postavi sliku od aktivnog korisnika
        If Module1.IsLocalDatabase Then


            pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom


            ' Both branches do the same thing. If the stored bytes cannot be decoded, the picture
            ' stays empty and the load continues.
            If LoggedInProfilePicture IsNot Nothing AndAlso LoggedInProfilePicture.Length > 0 Then
                Try
                    pictureBoxProfile.Image = BytesToImage(LoggedInProfilePicture)
                Catch
                    pictureBoxProfile.Image = Nothing
                End Try
            Else

                pictureBoxProfile.Image = Nothing
            End If

        Else

            pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom

            If LoggedInProfilePicture IsNot Nothing AndAlso LoggedInProfilePicture.Length > 0 Then
                Try
                    pictureBoxProfile.Image = BytesToImage(LoggedInProfilePicture)
                Catch
                    pictureBoxProfile.Image = Nothing
                End Try
            Else
                pictureBoxProfile.Image = Nothing
            End If
        End If

        ' Licence days left from the account's expiry, as DashboardNew reads it.
        Try
            ' Days left is the expiry date minus today. An expiry 30 days ahead gives 30, and one
            ' 3 days past gives -3. A missing row or NULL leaves Label23 unchanged, and a database
            ' error shows a message box and the load continues.
            Using conn As New MySqlConnection(GetConnectionString()), cmd As New MySqlCommand("SELECT expires_on FROM users WHERE id = @uid", conn)
                conn.Open()
                cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                Dim expiresOn = cmd.ExecuteScalar()
                If expiresOn IsNot Nothing AndAlso Not IsDBNull(expiresOn) Then Label23.Text = (CDate(expiresOn).Date - Date.Today).Days.ToString()
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The label text is compared as a number. A value of 7, or any negative value, shows the
        ' panel, appends the number to notif_txt and adds a warning notification; 20 or more hides
        ' the panel.
        If Label23.Text < 20 Then
            notif_panel.Visible = True
            notif_txt.Text &= Label23.Text

            AddNotification(LoggedInUserID, "warning", "Please check you licence")

        Else
            notif_panel.Visible = False
        End If

        pageSizeLabels = New List(Of Label) From {
    lbl10, lbl20, lbl50, lbl100, lblall
}

        ' Every page-size label gets the same click handler and starts in a regular font. lblall
        ' is then made bold as the selected size.
        For Each lbl As Label In pageSizeLabels
            AddHandler lbl.Click, AddressOf PageSizeLabel_Click
            lbl.Font = New Font(lbl.Font.FontFamily, lbl.Font.Size, FontStyle.Regular)
            lbl.Cursor = Cursors.Hand
        Next

        ' Set initial selection (optional, default to All)
        selectedPageSizeLabel = lblall
        selectedPageSizeLabel.Font = New Font(selectedPageSizeLabel.Font.FontFamily, selectedPageSizeLabel.Font.Size, FontStyle.Bold)

        ' This runs last, so the service panel reflects the elevation and installation state when
        ' the form finishes loading.
        RefreshServiceFirstRunPanel()

    End Sub


    ' ============================================================================
    ' TIMER AND MONITORING FUNCTIONS
    ' ============================================================================



    Private Sub netTimer_Tick(sender As Object, e As EventArgs) Handles netTimer.Tick

    End Sub

    ''' <summary>
    ''' DashboardNew's check: on a shared server, a device_id that is no longer this device's (another
    ''' sign-in, or a logout elsewhere) logs this session out. Failures are swallowed.
    ''' </summary>
    Private Sub forceLogoutTimer_Tick(sender As Object, e As EventArgs) Handles forceLogoutTimer.Tick
        If Not IsLocalDatabase Then
            Try
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()
                    Using cmd As New MySqlCommand("SELECT device_id FROM users WHERE id=@uid", conn)
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        ' When no row comes back, the result becomes "", which differs from any
                        ' non-empty device id, so the session is logged out.
                        Dim activeDeviceID As String = If(cmd.ExecuteScalar()?.ToString(), "")
                        If activeDeviceID <> DashboardNew.GetDeviceID() Then
                            forceLogoutTimer.Stop()
                            ' The timers on any open DashboardNew forms are stopped too, before
                            ' the message box blocks and the application restarts.
                            For Each board As DashboardNew In Application.OpenForms.OfType(Of DashboardNew)()
                                board.forceLogoutTimer.Stop()
                            Next
                            MessageBox.Show("You have been logged out due to login from another device.", "Forced Logout", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Application.Restart()
                        End If
                    End Using
                End Using
            Catch ex As Exception

            End Try
        Else
            ' In local mode the first tick stops the timer, so no device check is ever made.
            forceLogoutTimer.Stop()
        End If
    End Sub

    Private Async Sub Dashboard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Proba za prvi put
        Await ProbeConnectivity()
        ' Period provjere (5 minuta)
        netTimer.Interval = 300000
        ' The probe runs once when the form is shown and then every 300000 ms (five minutes) from
        ' this lambda. The Handles-bound netTimer_Tick also runs on each tick.
        AddHandler netTimer.Tick, Async Sub() Await ProbeConnectivity()
        netTimer.Start()
    End Sub

    Private Async Function ProbeConnectivity() As Task
        Dim serverIp As String = My.Settings.GlobalServer
        ' The timeout text is appended directly, so the returned connection string must already
        ' end with a separator.
        Dim mysqlConn As String = GetConnectionString(True) & "Connection Timeout=3;"

        Dim pingMs As Integer? = Await NetHealth.PingHostAsync(serverIp, 1200)
        ' The result is read as a tuple: Item1 is success, Item2 the elapsed milliseconds, and
        ' Item3 the error detail.
        Dim db = Await NetHealth.MeasureMySqlAsync(mysqlConn, 3)

        Const warnPing As Integer = 900
        Const warnDb As Integer = 2000

        ' The checks run in order of severity and each returns after showing its banner. First a
        ' failed connection, then 2000 ms or more as "very slow", then 900 ms or more of database
        ' time, or a ping above 800 ms, as "slow". For example, database 400 ms with ping 850 ms
        ' is slow, while database 400 ms with no ping reply counts as healthy.
        If Not db.Item1 Then
            ShowNetBanner($"      No stable connection to the server (attempt {db.Item2} ms). Details: {db.Item3}")
            Return
        End If
        If db.Item2 >= warnDb Then
            ShowNetBanner($"      Connection to the server is very slow ({db.Item2} ms). Some functions may be delayed.")
            Return
        End If
        If db.Item2 >= warnPing OrElse (pingMs.HasValue AndAlso pingMs.Value > 800) Then
            ShowNetBanner($"      Connection to the server is slow ({db.Item2} ms).")
            Return
        End If
        HideNetBanner()
    End Function

    Private Sub statuspanel_Paint(sender As Object, e As PaintEventArgs) Handles statuspanel.Paint, orgpanel.Paint

    End Sub

    Private Sub linkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        Try
            Process.Start(New ProcessStartInfo With {.FileName = "https://" & linkLabel1.Text, .UseShellExecute = True})
        Catch ex As Exception
            MessageBox.Show("Browser error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Guna2Button14_Click_1(sender As Object, e As EventArgs) Handles Guna2Button14.Click
        Try
            Dim psi As New System.Diagnostics.ProcessStartInfo(Application.ExecutablePath)
            psi.UseShellExecute = True
            psi.Verb = "runas" ' Ovo traži admin prava
            System.Diagnostics.Process.Start(psi)
            ' The current instance exits only after the elevated copy has started. A refused UAC
            ' prompt makes Process.Start throw, which leaves this instance running.
            Application.Exit()
        Catch
            ' Korisnik je odbio UAC – ne radi ništa ili izađi
        End Try
    End Sub

    Private Sub RefreshServiceFirstRunPanel()
        Dim isAdmin As Boolean = IsRunningAsAdministrator()
        Dim serviceInstalled As Boolean = IsSBMServiceInstalled()

        ' The panel appears only when the process is not elevated and the service is missing. An
        ' elevated run without the service, or a plain run with it installed, hides the panel.
        pnlServiceAdminRequired.Visible = (Not isAdmin AndAlso Not serviceInstalled)
    End Sub

    Private Function IsRunningAsAdministrator() As Boolean
        Try
            Using identity = WindowsIdentity.GetCurrent()
                Dim principal = New WindowsPrincipal(identity)
                Return principal.IsInRole(WindowsBuiltInRole.Administrator)
            End Using
        Catch
            ' Any failure to read the Windows identity counts as not elevated.
            Return False
        End Try
    End Function


    Private Function IsSBMServiceInstalled() As Boolean
        Try
            ' Service names are matched case-insensitively. If enumeration fails, the method falls
            ' through and reports the service as missing.
            For Each sc In ServiceController.GetServices()
                If String.Equals(sc.ServiceName, "SBMService", StringComparison.OrdinalIgnoreCase) Then
                    Return True
                End If
            Next
        Catch
            ' Ignoriši greške prilikom enumeracije servisa
        End Try

        Return False
    End Function

    Private Sub SaveServiceBindingForCurrentUser()
        ' A user id of zero or less stops the write before any connection opens. This exception
        ' and any database error go to the caller.
        If LoggedInUserID <= 0 Then
            Throw New Exception("Logged in user ID is missing.")
        End If

        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            ' When the insert hits an existing unique key, the row is re-pointed to this user and
            ' re-enabled instead of adding a duplicate. updated_at is refreshed either way.
            Dim sql As String =
            "INSERT INTO sbm_service_binding (machine_name, owner_user_id, is_enabled, updated_at) VALUES (@machine_name, @owner_user_id, 1, NOW()) ON DUPLICATE KEY UPDATE owner_user_id = VALUES(owner_user_id), is_enabled = 1, updated_at = NOW();"

            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@machine_name", Environment.MachineName)
                cmd.Parameters.AddWithValue("@owner_user_id", LoggedInUserID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub


    Private Sub DisableServiceBindingForThisComputer()
        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            ' The binding is disabled rather than deleted. If this machine has no row, nothing
            ' changes.
            Dim sql As String =
            "UPDATE sbm_service_binding SET is_enabled = 0, updated_at = NOW() WHERE machine_name = @machine_name;"

            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@machine_name", Environment.MachineName)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub


    Private Sub Guna2Panel8_Paint(sender As Object, e As PaintEventArgs) Handles pnlServiceAdminRequired.Paint

    End Sub

    Private Sub sharelog_Click(sender As Object, e As EventArgs) Handles sharelog.Click


        Try
            ' With an empty log list, no file is written and no mail item is created.
            If log_list.Items.Count = 0 Then
                MessageBox.Show("Nema logova za slanje.")
                Exit Sub
            End If

            ' Snimi log u temp fajl
            Dim logFilePath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(),
            "SBM_Log_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm") & ".txt")


            Using writer As New System.IO.StreamWriter(logFilePath, False, System.Text.Encoding.UTF8)
                For Each item In log_list.Items
                    writer.WriteLine(item.ToString())
                Next
            End Using

            ' Pošalji preko Outlooka (Late Binding)
            Dim outlookApp = CreateObject("Outlook.Application")
            Dim mailItem = outlookApp.CreateItem(0) ' 0 = olMailItem

            With mailItem
                .Subject = "Application log"
                .Body = "Hello," & vbCrLf & vbCrLf &
                    "Please find attached the application log file." & vbCrLf & vbCrLf &
                    "Best regards,"
                .Attachments.Add(logFilePath)
                .Display() ' prikazuje prozor, ne šalje automatski
            End With

        Catch ex As Exception
            MessageBox.Show("Outlook mail error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click_3(sender As Object, e As EventArgs)
        ' The admin window opens modally with the dashboard as owner and is disposed when it
        ' closes.
        Using frm As New AdminMain()
            frm.ShowDialog(Me)
        End Using

    End Sub

    ''' <summary>
    ''' Group-scoped twin of UpdateDashboardStatsLocal: the same counts over the books of the
    ''' logged-in user's group, the rows the global list shows.
    ''' </summary>
    Private Sub UpdateDashboardStats()
        UpdateDashboardStatsLocal("user_id IN (SELECT id FROM users WHERE group_id = @gid)")
    End Sub

    Private Sub UpdateDashboardStatsLocal(Optional scope As String = "user_id = 0")
        Dim connStr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(connStr)
                Dim totalBooks As Integer
                conn.Open()
                Dim validBooks, expiredBooks, invalidBooks As Integer

                ' Every count is limited to the scope, user_id = 0 unless a caller passes another.
                Using cmdTotal As New MySqlCommand("SELECT COUNT(*) FROM health_books WHERE " & scope & ";", conn)
                    cmdTotal.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    totalBooks = CInt(cmdTotal.ExecuteScalar())
                End Using

                ' A valid book needs status 'Valid' and an end date of today or later. Expired
                ' counts by date alone and invalid by status alone, so one book can fall in both,
                ' and the three percentages need not add up to 100.
                Using cmdValid As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND status = 'Valid' AND end_date >= CURDATE();", conn)
                    cmdValid.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    validBooks = CInt(cmdValid.ExecuteScalar())
                End Using

                Using cmdExpired As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND end_date < CURDATE();", conn)
                    cmdExpired.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    expiredBooks = CInt(cmdExpired.ExecuteScalar())
                End Using

                Using cmdInvalid As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND status = 'Invalid';", conn)
                    cmdInvalid.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    invalidBooks = CInt(cmdInvalid.ExecuteScalar())
                End Using

                ' With 7 books and 3 valid, 300/7 = 42.86 rounds to 43%. With no books every
                ' percentage is 0, which avoids dividing by zero.
                Dim getPercent = Function(value As Integer) If(totalBooks = 0, 0, CInt(Math.Round(value * 100.0 / totalBooks)))

                lblTotalBooks.Text = totalBooks.ToString()
                lblValidBooks.Text = String.Format("{0} ({1}%)", validBooks, getPercent(validBooks))
                lblExpiredBooks.Text = String.Format("{0} ({1}%)", expiredBooks, getPercent(expiredBooks))
                lblkliconose.Text = String.Format("{0} ({1}%)", invalidBooks, getPercent(invalidBooks))

                ' The maximum is kept at least 1, so an empty scope still gives a valid range.
                ' Each value is clamped to the maximum.
                prgValidBooks.Maximum = Math.Max(totalBooks, 1)
                prgValidBooks.Value = Math.Min(validBooks, prgValidBooks.Maximum)

                prgExpiredBooks.Maximum = Math.Max(totalBooks, 1)
                prgExpiredBooks.Value = Math.Min(expiredBooks, prgExpiredBooks.Maximum)

                prgInvalidBooks.Maximum = Math.Max(totalBooks, 1)
                prgInvalidBooks.Value = Math.Min(invalidBooks, prgInvalidBooks.Maximum)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function BytesToImage(bytes As Byte()) As Image
        If bytes Is Nothing OrElse bytes.Length = 0 Then
            Return Nothing
        End If

        ' A Bitmap read from a stream needs that stream to stay open. Copying it into a new Bitmap
        ' gives an image that outlives the disposed stream.
        Using ms As New MemoryStream(bytes)
            Using tmp As New Bitmap(ms)
                Return New Bitmap(tmp)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Dashboard has no banner panel: the status line (Label14) shows the warning until a later
    ''' probe finds the connection good again.
    ''' </summary>
    Private Sub ShowNetBanner(msg As String)
        Label14.Text = msg
        Label14.ForeColor = Color.Firebrick
    End Sub

    Private Sub HideNetBanner()
        ' This restores the same status text that load sets, chosen by the current IsLocalDatabase
        ' value, and the default text colour.
        Label14.Text = If(Module1.IsLocalDatabase, "     Connected on you org. server", "     Connected with dravevex database")
        Label14.ForeColor = SystemColors.ControlDarkDark
    End Sub

End Class
