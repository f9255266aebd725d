' Exports dashboard records to CSV and handles the dashboard's navigation, logout and
' single-device session checks. One export path writes only the list controls currently visible on
' the dashboard. The other path queries every row of the health_books table directly. Logout and
' the force-logout timer share one piece of state: the device_id column of the users row for
' LoggedInUserID. Logout sets that column to NULL, and the timer compares it with this machine's
' processor ID from GetDeviceID. Both paths end in Application.Restart, which
' DashboardNew_FormClosed lets through by not calling End for ApplicationExitCall closes.
Imports System.IO
Imports System.Text
Imports System.Management
Imports System.Net.NetworkInformation
Imports MySql.Data.MySqlClient
Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one row for each sqldatabaselist child of database_load that is visible and not
    ''' disposed, in the order of the Controls collection, so the file matches whatever the
    ''' dashboard currently shows. A blank path only shows a warning and touches no file.
    ''' </summary>
    Private Sub ExportVisibleItemsToCsv(ByVal csvPath As String)
        If String.IsNullOrWhiteSpace(csvPath) Then
            MessageBox.Show("CSV path is empty.", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Try
            ' Uzmi samo vidljive sqldatabaselist kontrole
            Dim visibleItems As List(Of sqldatabaselist) = database_load.Controls.OfType(Of sqldatabaselist)().Where(Function(item) item.Visible AndAlso Not item.IsDisposed).ToList()

            ' With nothing visible the method returns before the StreamWriter is created, so an
            ' existing file at csvPath is left untouched.
            If visibleItems.Count = 0 Then
                Dim noExportMessage As String

                If My.Settings.Language = "sr" Then
                    noExportMessage = "Nema trenutno prikazanih stavki za izvoz."
                Else
                    noExportMessage = "There are no currently displayed records to export."
                End If

                MessageBox.Show(noExportMessage, "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The second argument False overwrites any existing file. UTF8Encoding(True) writes a
            ' byte-order mark so that spreadsheet programs read non-ASCII letters as UTF-8.
            Using writer As New StreamWriter(csvPath, False, New UTF8Encoding(True))
                ' Header
                Dim header As String() = {"Full name", "Start date", "End date", "Email", "Phone", "Status"}
                ' The header goes through the same escaping as the data, so every field in the
                ' file is quoted.
                writer.WriteLine(String.Join(",", header.Select(Function(value) EscapeCsvValue(value))))

                For Each item In visibleItems
                    ' The order here must match the header above. Status is passed through
                    ' Convert.ToString rather than read from a label.
                    Dim row As String() = {item.fullname.Text, item.startdata.Text, item.enddata.Text, item.email.Text, item.lblphone.Text, Convert.ToString(item.status)}

                    writer.WriteLine(String.Join(",", row.Select(Function(value) EscapeCsvValue(value))))
                Next
            End Using

            ' The message is built only after the Using block has closed the writer, so the file
            ' is flushed before success is reported.
            Dim successMessage As String

            If My.Settings.Language = "sr" Then
                successMessage = "Uspješno je izvezeno " & visibleItems.Count.ToString() & " trenutno prikazanih stavki." &
                                 Environment.NewLine & Environment.NewLine & csvPath
            Else
                successMessage = visibleItems.Count.ToString() & " currently displayed records were exported successfully." &
                                 Environment.NewLine & Environment.NewLine & csvPath
            End If

            MessageBox.Show(successMessage, "Export CSV",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As UnauthorizedAccessException
            ' Raised, for example, when the folder is read-only or protected. It is not an
            ' IOException, so it must be caught separately from the next handler.
            MessageBox.Show("You do not have permission to save the file in this location.", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As IO.IOException
            ' A file held open by another program raises a sharing-violation IOException. The
            ' system message is appended because other I/O failures, such as a full disk, land
            ' here too.
            MessageBox.Show("The CSV file may already be open in Excel." & Environment.NewLine &
                            ex.Message, "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error exporting CSV:" & Environment.NewLine & ex.Message, "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a value into one quoted CSV field. Nothing becomes an empty field. CR and LF each
    ''' become a space, so a record stays on one line and CRLF becomes two spaces. Inner quotes are
    ''' doubled, so He said "hi" becomes "He said ""hi""". Commas need no handling because the field
    ''' is always quoted.
    ''' </summary>
    Private Function EscapeCsvValue(ByVal value As String) As String
        If value Is Nothing Then
            value = String.Empty
        End If

        value = value.Replace(vbCr, " ").Replace(vbLf, " ")
        value = value.Replace("""", """""")

        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Dumps every row of health_books regardless of the dashboard's filter. The header row is the
    ''' raw column names, unquoted. Each value is quoted with doubled inner quotes, but any line
    ''' breaks are written as they are inside the quotes. Encoding.UTF8 also writes a byte-order
    ''' mark.
    ''' </summary>
    Private Sub ExportToCsv(ByVal csvPath As String)

        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "example_health_book")
        Dim user As String = RegistrySecureSettings.ReadStringSecure("DbUser", "db_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim expiringUsersList As New List(Of ExpiringUser)
        Dim connectionString As String = GetConnectionString()
        Dim exportQuery As String = "SELECT id, first_name, last_name, start_date, end_date, user_email, status FROM health_books"

        Try
            Using connection As New MySqlConnection(connectionString)
                connection.Open()
                Using command As New MySqlCommand(exportQuery, connection)
                    ' The file is opened only after ExecuteReader succeeds, so a failing query
                    ' leaves an existing file unchanged.
                    Using reader As MySqlDataReader = command.ExecuteReader()
                        Using writer As New StreamWriter(csvPath, False, Encoding.UTF8)
                            For i As Integer = 0 To reader.FieldCount - 1
                                writer.Write(reader.GetName(i))
                                If i < reader.FieldCount - 1 Then
                                    writer.Write(","c)
                                End If
                            Next
                            writer.WriteLine()
                            While reader.Read()
                                For i As Integer = 0 To reader.FieldCount - 1
                                    ' A NULL column reads as DBNull, whose ToString is empty.
                                    ' Dates are formatted by the current culture. A value of 5" is
                                    ' written as "5""".
                                    Dim data As String = reader(i).ToString().Replace("""", """""")
                                    writer.Write($"""{data}""")
                                    If i < reader.FieldCount - 1 Then
                                        writer.Write(","c)
                                    End If
                                Next
                                writer.WriteLine()
                            End While

                        End Using
                    End Using
                End Using
            End Using

            If My.Settings.Language = "sr" Then
                MessageBox.Show($"Data is saved:: {csvPath}", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show($"Data is saved: {csvPath}", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Guna2GradientButton2_Click(sender As Object, e As EventArgs)
        t1.Visible = False
        t2.Visible = True
        t4.Visible = False
    End Sub

    Private Sub Guna2GradientButton3_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Logout runs only after a Yes answer. Clearing device_id for LoggedInUserID ends the
    ''' server-side session. A database error is shown but does not stop the logout: the session
    ''' globals are still reset and the application restarts.
    ''' </summary>
    Private Sub Guna2GradientButton4_Click(sender As Object, e As EventArgs)
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "example_health_book")
        Dim user As String = RegistrySecureSettings.ReadStringSecure("DbUser", "db_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim expiringUsersList As New List(Of ExpiringUser)
        Dim connectionString As String = GetConnectionString()
        Dim result As DialogResult = MessageBox.Show("Do you want to log out?", "Log out", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then

            Try
                Using conn As New MySqlConnection(connectionString)
                    conn.Open()
                    Dim clearDeviceIDQuery As String = "UPDATE users SET device_id=NULL WHERE id=@userId"
                    Using cmd As New MySqlCommand(clearDeviceIDQuery, conn)
                        cmd.Parameters.AddWithValue("@userId", LoggedInUserID)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            LoggedInUserID = 0

            LoggedInFullName = ""

            LoggedInProfilePicture = Nothing


            Dim loginForm As New Form1()
            loginForm.Show()


            ProfilView.Close()
            Settings.Close()
            Activation.Close()
            Add_Employee.Close()
            EditEmployeeForm.Close()
            ' Restart closes this form with CloseReason.ApplicationExitCall, so
            ' DashboardNew_FormClosed skips End and the new instance is started.
            Application.Restart()
        End If
    End Sub

    Private Sub Guna2GradientButton5_Click(sender As Object, e As EventArgs)
        t1.Visible = False
        t2.Visible = False
        t3.Visible = False
        t4.Visible = True
        Try
            ' Any exception from showing the settings window is swallowed, so the click then has
            ' no visible effect apart from the indicator changes above.
            SettingsNew.Show(Me)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On each tick against a remote database, reads the device_id stored for LoggedInUserID and
    ''' compares it with this machine's ID. A mismatch stops the timers, tells the user and
    ''' restarts. Any exception is swallowed, so a dropped connection does not log the user out and
    ''' the next tick simply tries again.
    ''' </summary>
    Private Sub forceLogoutTimer_Tick(sender As Object, e As EventArgs) Handles forceLogoutTimer.Tick
        If Not IsLocalDatabase Then
            Try
                Dim connectionString As String = GetConnectionString()
                Using conn As New MySqlConnection(connectionString)
                    conn.Open()
                    Using cmd As New MySqlCommand("SELECT device_id FROM users WHERE id=@uid", conn)
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        ' A NULL column returns DBNull, whose ToString is empty, and a missing row
                        ' returns Nothing, which the If turns into "". Either case therefore
                        ' counts as a mismatch with this device.
                        Dim activeDeviceID As String = If(cmd.ExecuteScalar()?.ToString(), "")
                        Dim thisDeviceID As String = GetDeviceID()
                        If activeDeviceID <> thisDeviceID Then
                            ' The timer is stopped before the message box because the box pumps
                            ' messages, so further ticks would otherwise stack more boxes and
                            ' restarts.
                            forceLogoutTimer.Stop()
                            ' The older Dashboard, when open, checks the same session: one box, one restart.
                            For Each board As Dashboard In Application.OpenForms.OfType(Of Dashboard)()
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
            ' With a local database there is no device session, so the first tick stops the timer
            ' for good.
            forceLogoutTimer.Stop()
        End If
    End Sub

    Private Sub netTimer_Tick(sender As Object, e As EventArgs) Handles netTimer.Tick

    End Sub
    ''' <summary>
    ''' Returns the ProcessorId of the first Win32_Processor instance found through WMI. If WMI
    ''' fails, or the property is null and Value.ToString throws, the result is "UNKNOWN". If no
    ''' instance is returned at all, the result is "".
    ''' </summary>
    Public Function GetDeviceID() As String
        Dim deviceID As String = ""
        Try

            Dim vbCpu As New ManagementClass("Win32_Processor")
            For Each moCpu As ManagementObject In vbCpu.GetInstances()
                deviceID = moCpu.Properties("ProcessorId").Value.ToString()
                Exit For
            Next
        Catch
            deviceID = "UNKNOWN"
        End Try
        Return deviceID
    End Function
    Private Sub HideNetBanner()

        ShowNetBanner.Visible = False
        slowpanel.Visible = False
    End Sub
    Private Sub btnMembers_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMembers_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMembers_MouseLeave(sender As Object, e As EventArgs)

    End Sub


    Private Sub Guna2GradientButton2_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2GradientButton2_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2GradientButton5_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2Button10_Click(sender As Object, e As EventArgs) Handles Guna2Button10.Click
        FeedBack.Show()
        FeedBack.txtFullName.Text = LoggedInFullName

    End Sub

    Private Sub Guna2Button9_Click(sender As Object, e As EventArgs) Handles Guna2Button9.Click
        t1.Visible = True
        t2.Visible = False
        t3.Visible = False
        t4.Visible = False
        meni = "all"
    End Sub

    ''' <summary>
    ''' One handler serves five buttons. Sender is cast to Guna2Button, so only Guna2Button controls
    ''' may be wired to it. The matching MouseLeave handler restores the Transparent fill.
    ''' </summary>
    Private Sub Guna2Button9_MouseHover(sender As Object, e As EventArgs) Handles Guna2Button9.MouseHover, Guna2Button11.MouseHover, Guna2Button12.MouseHover, Guna2Button13.MouseHover, Guna2Button14.MouseHover
        CType(sender, Guna.UI2.WinForms.Guna2Button).FillColor = Color.WhiteSmoke
    End Sub

    Private Sub Guna2Button9_MouseLeave(sender As Object, e As EventArgs) Handles Guna2Button9.MouseLeave, Guna2Button11.MouseLeave, Guna2Button12.MouseLeave, Guna2Button13.MouseLeave, Guna2Button14.MouseLeave
        CType(sender, Guna.UI2.WinForms.Guna2Button).FillColor = Color.Transparent
    End Sub

    Private Sub Guna2Button12_Click(sender As Object, e As EventArgs) Handles Guna2Button12.Click
        t1.Visible = False
        t2.Visible = False
        t3.Visible = True
        t4.Visible = False
        ' A new FDetails is built for the current LoggedInUserID on each click, so every click
        ' opens a separate window owned by the dashboard.
        Dim details As New FDetails(LoggedInUserID)
        details.Show(Me)
    End Sub

    Private Sub Guna2Button11_Click(sender As Object, e As EventArgs) Handles Guna2Button11.Click
        t1.Visible = False
        t2.Visible = True
        t3.Visible = False
        t4.Visible = False
        ' Result is used as a shared instance, so repeated clicks show the same window rather than
        ' new ones.
        Result.Show(Me)
    End Sub

    Private Sub Guna2Button13_Click(sender As Object, e As EventArgs) Handles Guna2Button13.Click
        t1.Visible = False
        t2.Visible = False
        t3.Visible = False
        t4.Visible = True
        SettingsNew.Show(Me)
    End Sub


    ''' <summary>
    ''' One handler serves both the button click and the link click, and opens Activation owned by
    ''' the dashboard.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click, LinkLabel3.LinkClicked
        Activation.Show(Me)
    End Sub

    ''' <summary>
    ''' End stops the process immediately, so closing the dashboard also ends every other open form
    ''' without running their own closing events. Application.Exit (and so Application.Restart after
    ''' a logout) closes the forms itself and must reach its restart.
    ''' </summary>
    Private Sub DashboardNew_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing from the title bar gives UserClosing, so End runs. Application.Restart after a
        ' logout or forced logout gives ApplicationExitCall, so this handler returns normally.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then End
    End Sub
End Class
