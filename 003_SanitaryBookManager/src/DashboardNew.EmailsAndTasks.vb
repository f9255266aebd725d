' Emails every user whose sanitary booklet expires within 30 days, then sends the administrator a
' PDF list of the same users. It also loads the logged-in user's tasks from MySQL into a panel of
' task controls, and checks server connectivity when the form is shown and every five minutes
' after that. Each method runs its database, file or network work through Task.Run or awaited
' calls. After each Await it touches the form's controls: log_list for the send log,
' taskpanelfloat for tasks, and the banner panels for network state.
Option Strict Off
Option Explicit On

Imports System.Diagnostics.Eventing.Reader
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Threading
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
Imports Squirrel

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole notification pass. The per-user sends come first, then the PDF is built and
    ''' mailed to the administrator, and last the dashboard switches back to its first view.
    ''' </summary>
    Private Async Function SendExpirationEmailsAsync() As Task
        Dim allexpirationUsers = Await Task.Run(Function() GetUsersExpiringIn30Days())

        ' An empty or missing list ends the method here, before any SMTP client is built or any
        ' PDF is created.
        If allexpirationUsers Is Nothing OrElse allexpirationUsers.Count = 0 Then
            MessageBox.Show("No users expiring within the next 30 days.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If

        Try
            ' One client is reused for every user message and for the administrator message, and
            ' it is disposed only after both stages finish.
            Using smtpClient As SmtpClient = MailConfig.BuildSmtpClient()
                For Each user In allexpirationUsers
                    ' The inner Try keeps one failed send from stopping the loop. The failure is
                    ' logged and the loop moves on to the next user.
                    Try
                        ' The only check on the address is that it is non-blank and contains "@".
                        ' For example, "name.example" is skipped, while "a@" passes and is left to
                        ' MailAddress or the SMTP server to reject.
                        If String.IsNullOrWhiteSpace(user.Email) OrElse Not user.Email.Contains("@") Then
                            If Me.log_list IsNot Nothing Then
                                Me.log_list.Items.Add("⚠️ [SKIP sending] User: " & $"{user.FirstName} {user.LastName} - Email not valid.")
                            End If
                            Continue For
                        End If

                        Using message As New MailMessage()
                            message.From = New MailAddress(MailConfig.DefaultFromAddress())
                            message.To.Add(user.Email)

                            ' When the language setting is "sr", the stored custom text replaces
                            ' the standard paragraph, and a blank custom text falls back to that
                            ' same paragraph. Both branches use the same subject and greeting.
                            If My.Settings.Language = "sr" Then
                                Dim customMessage As String = My.Settings.CustomSanitaryMessage.Trim()
                                If String.IsNullOrWhiteSpace(customMessage) Then
                                    customMessage = $"Your sanitary booklet will expire on {user.EndDate:yyyy-MM-dd}." & vbCrLf &
                                                    "Please make sure to renew it on time. Contact your supervisor for more details."
                                End If
                                message.Subject = "Sanitary Booklet Expiry Notification"
                                message.Body = $"Dear {user.FirstName} {user.LastName}," & vbCrLf & vbCrLf & customMessage
                            Else
                                message.Subject = "Sanitary Booklet Expiry Notification"
                                message.Body = $"Dear {user.FirstName} {user.LastName}," & vbCrLf & vbCrLf &
                                               $"Your sanitary booklet will expire on {user.EndDate:yyyy-MM-dd}." & vbCrLf &
                                               "Please make sure to renew it on time. Contact your supervisor for more details."
                            End If

                            Await smtpClient.SendMailAsync(message)
                        End Using

                        If Me.log_list IsNot Nothing Then
                            Me.log_list.Items.Add("✅ [SEND] " & $"{user.FirstName} {user.LastName} - {user.Email}")
                            ' Moves the list's top row to the newest entry so the log follows
                            ' progress.
                            If Me.log_list.Items.Count > 0 Then
                                Me.log_list.TopIndex = Me.log_list.Items.Count - 1
                            End If
                        End If

                    Catch ex As Exception
                        If Me.log_list IsNot Nothing Then
                            Me.log_list.Items.Add("❌ Error sending email: " & $"{user.FirstName} {user.LastName} - {user.Email} ({ex.Message})")
                        End If
                    End Try

                    ' Pauses 50 ms between users. Skipped users reach Next through Continue For
                    ' and get no pause.
                    Await Task.Delay(50)
                Next

                Dim expirationPdfPath As String
                ' The PDF is built on a worker thread from the full list, so it includes users who
                ' were skipped or whose send failed. If this call throws, the exception reaches
                ' the outer Catch, the administrator mail is not sent, and the view reset below is
                ' skipped.
                expirationPdfPath = Await Task.Run(Function()
                                                       Return CreateExpirationPDF(allexpirationUsers)
                                                   End Function)


                ' A failed administrator send is only logged, so the view reset below still runs.
                Try
                    Using msg As New MailMessage()
                        msg.From = New MailAddress(MailConfig.DefaultFromAddress())
                        msg.To.Add(My.Settings.admin_mail)
                        msg.Subject = "List of users whose sanitary booklet expires within the next 30 days"
                        ' The total counts every user in the list, including any that were skipped
                        ' or failed above.
                        msg.Body = $"Total users: {allexpirationUsers.Count}" & vbCrLf & "Details are in the attached PDF file."
                        ' If the PDF path does not point to an existing file, the mail still goes
                        ' out, but without an attachment.
                        If IO.File.Exists(expirationPdfPath) Then
                            msg.Attachments.Add(New Attachment(expirationPdfPath))
                        End If
                        Await smtpClient.SendMailAsync(msg)
                    End Using

                    If Me.log_list IsNot Nothing Then
                        Me.log_list.Items.Add("✅ Expiration PDF sent to administrator.")
                    End If
                Catch ex As Exception
                    If Me.log_list IsNot Nothing Then
                        Me.log_list.Items.Add("❌ Failed to send expiration PDF to administrator: " & ex.Message)
                    End If
                End Try
            End Using

            ' Reached only when nothing escaped the inner handlers. It clicks that button, shows
            ' only the t1 panel, and hides the send-alert button.
            Guna2Button9.PerformClick()
            t1.Visible = True
            t2.Visible = False
            t3.Visible = False
            t4.Visible = False
            btnsendalert.Visible = False

        Catch ex As Exception
            MessageBox.Show("Error sending expiration notifications:" & Environment.NewLine & ex.Message, "Email Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' As an Async Sub, callers cannot await it or see when it has finished. Every error ends in
    ''' the message box at the bottom, and on error the panel keeps its previous contents.
    ''' </summary>
    Public Async Sub LoadMyTasks()
        Dim taskItems As List(Of TaskLoadItem)

        Try
            Dim userId As Integer
            ' A local database stores tasks under user id 0, so the logged-in user's id is only
            ' used against the shared server.
            If IsLocalDatabase Then userId = 0 Else userId = LoggedInUserID

            ' The query and the row conversion run on the thread pool. Controls are only created
            ' once the Await returns to the UI context.
            taskItems = Await Task.Run(Function() As List(Of TaskLoadItem)

                                           Dim list As New List(Of TaskLoadItem)

                                           Using conn As New MySqlConnection(GetConnectionString())

                                               conn.Open()

                                               ' Ordering by end_date ascending fixes the display
                                               ' order: the task with the earliest deadline is
                                               ' added first.
                                               Dim query As String = "SELECT
                                id,
                                task_name,
                                start_date,
                                end_date,
                                notify_before,
                                notes,
                                status
                             FROM tasks
                             WHERE user_id = @uid
                             ORDER BY end_date ASC"

                                               Using cmd As New MySqlCommand(query, conn)

                                                   cmd.Parameters.AddWithValue("@uid", userId)

                                                   Using r As MySqlDataReader = cmd.ExecuteReader()

                                                       While r.Read()

                                                           Dim item As New TaskLoadItem

                                                           item.ID = Convert.ToInt32(r("id"))
                                                           ' Null text columns become empty strings. The two
                                                           ' date columns are converted directly, so a null
                                                           ' date throws and aborts the whole load.
                                                           item.TaskName = If(IsDBNull(r("task_name")), "", r("task_name").ToString())
                                                           item.StartDate = Convert.ToDateTime(r("start_date"))
                                                           item.EndDate = Convert.ToDateTime(r("end_date"))
                                                           item.NotifyBefore = If(IsDBNull(r("notify_before")), "", r("notify_before").ToString())
                                                           item.Notes = If(IsDBNull(r("notes")), "", r("notes").ToString())
                                                           item.Status = If(IsDBNull(r("status")), "", r("status").ToString())

                                                           list.Add(item)

                                                       End While
                                                   End Using
                                               End Using
                                           End Using

                                           Return list

                                       End Function)

            ' 🔹 2. UI work — create controls
            Dim taskControls As New List(Of Control)

            For Each item In taskItems

                Dim ctrl As New TaskControl()

                ' isLoading is set True before the task fields are assigned and back to False
                ' after them, so the flag brackets only these assignments.
                ctrl.isLoading = True

                ctrl.TaskID = item.ID
                ctrl.StartDate = item.StartDate
                ctrl.EndDate = item.EndDate
                ctrl.Status = item.Status
                ctrl.NotifyType = item.NotifyBefore
                ctrl.lblTaskName.Text = item.TaskName
                ctrl.lblNotes.Text = item.Notes

                ' bitno za skrolovanje
                ctrl.Size = New Size(1004, 339)
                ctrl.Margin = New Padding(3)

                ctrl.isLoading = False

                taskControls.Add(ctrl)

            Next

            ' 🔹 3. Batch add — samo JEDNOM
            taskpanelfloat.SuspendLayout()

            ' The Finally turns AutoScroll back on and resumes layout even if Clear or AddRange
            ' throws.
            Try

                taskpanelfloat.AutoScroll = False
                ' Clearing first makes each call replace the panel contents rather than add to
                ' them.
                taskpanelfloat.Controls.Clear()

                ' With no tasks, the panel is simply left empty.
                If taskControls.Count > 0 Then
                    taskpanelfloat.Controls.AddRange(taskControls.ToArray())
                End If

            Finally

                taskpanelfloat.AutoScroll = True
                taskpanelfloat.ResumeLayout(True)

            End Try

        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "Task Manager",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' The first probe is awaited before the timer starts. The interval is 5 × 60 × 1000 = 300000
    ''' ms, which is five minutes.
    ''' </summary>
    Private Async Sub DashboardNew_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Await ProbeConnectivity()
        netTimer.Interval = 5 * 60 * 1000
        AddHandler netTimer.Tick, Async Sub() Await ProbeConnectivity()
        netTimer.Start()
    End Sub

    Private Async Function ProbeConnectivity() As Task
        Dim serverIp As String = My.Settings.GlobalServer
        ' A three-second connection timeout is appended to the connection string, so an
        ' unreachable database fails quickly instead of waiting out the default timeout.
        Dim mysqlConn As String = GetConnectionString(True) & "Connection Timeout=3;"

        ' The ping waits at most 1200 ms, and its result can be empty. An empty result never
        ' triggers the slow banner below.
        Dim pingMs As Integer? = Await NetHealth.PingHostAsync(serverIp, 1200)
        Dim db = Await NetHealth.MeasureMySqlAsync(mysqlConn, 3)

        Const warnPing As Integer = 900
        Const warnDb As Integer = 2000

        ' The checks run from worst to mildest and the first match shows its banner and returns.
        ' Item1 is the success flag, Item2 the measured milliseconds and Item3 the detail text.
        ' For example, a 2500 ms query gives "very slow", a 1000 ms query gives "slow", and a 500
        ' ms query with an 850 ms ping also gives "slow".
        ' ShowNetBanner is the no-connection panel here (Label19); slowpanel (Label20) takes both slow cases.
        If Not db.Item1 Then
            ' Each branch calls HideNetBanner before showing its own panel, and the healthy path
            ' at the end makes only that call.
            HideNetBanner()
            Label19.Text = $"      No stable connection to the server (attempt {db.Item2} ms). Details: {db.Item3}"
            ShowNetBanner.Visible = True
            Return
        End If
        If db.Item2 >= warnDb Then
            HideNetBanner()
            Label20.Text = $"      Connection to the server is very slow ({db.Item2} ms). Some functions may be delayed."
            slowpanel.Visible = True
            Return
        End If
        ' warnPing (900) is compared with the database time, while the ping itself uses a separate
        ' limit of 800. For example, a 300 ms query with no ping result shows no banner.
        If db.Item2 >= warnPing OrElse (pingMs.HasValue AndAlso pingMs.Value > 800) Then
            HideNetBanner()
            Label20.Text = $"      Connection to the server is slow ({db.Item2} ms)."
            slowpanel.Visible = True
            Return
        End If
        ' Reached only when the query succeeded in under 900 ms and the ping was either missing or
        ' at most 800 ms.
        HideNetBanner()
    End Function
End Class
