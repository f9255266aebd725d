' A Windows Forms user control that shows one row of the tasks table as a card, with its status,
' the time left until EndDate, a fill colour for each status and an email notification choice. The
' host sets TaskID, StartDate, EndDate, Status and NotifyType before Load runs. Load fills both
' combo boxes while isLoading is set, and starts the timer only for Running. Each timer tick calls
' RefreshTime, which marks the task Finished once EndDate has passed and may start a background
' email. Status changes and deletes from the card write straight to MySQL by TaskID, and callers
' update Status, lblStatus and the status column together.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail

Public Class TaskControl

    Public Property TaskID As Integer
    ''' <summary>
    ''' Set only during Load, so the SelectedIndexChanged handlers ignore the items that Load
    ''' selects and make no database writes.
    ''' </summary>
    Public isLoading As Boolean = False
    ''' <summary>
    ''' Load sets the interval to one minute. The timer runs only while the status is Running, and
    ''' each tick calls RefreshTime.
    ''' </summary>
    Private WithEvents tmr As New Timer

    Public Property NotifyType As String
    Public Property StartDate As DateTime
    Public Property EndDate As DateTime
    Public Property Status As String

    ''' <summary>
    ''' Guards against a second email from this card if the finished branch runs again. The
    ''' email_sent column guards across cards.
    ''' </summary>
    Private emailSent As Boolean = False

    Private Sub TaskControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isLoading = True
        tmr.Interval = 60000

        ' A missing status or "Not completed" is treated as Running and written back, so the task
        ' starts counting when it is first shown.
        If String.IsNullOrEmpty(Status) Or Status = "Not completed" Then
            Status = "Running"
            UpdateStatusInDB("Running")
        End If

        lblStatus.Text = Status

        cmbstatus.Items.Clear()
        cmbstatus.Items.AddRange(New String() {"Run", "Pause", "Stop", "Finish"})

        ' Unknown stored values show as "Run". The SelectedIndexChanged event this raises is
        ' ignored because isLoading is set.
        cmbstatus.SelectedItem = DbToComboStatus(Status)

        If Status = "Running" Then
            tmr.Start()
        Else
            tmr.Stop()
        End If

        ' RefreshTime runs here for every status, so a Paused task whose EndDate has passed
        ' becomes Finished when it loads.
        RefreshTime()
        UpdateBackColorByStatus()

        ' Finished and Stopped are final states, so the combo is locked.
        If Status = "Finished" Or Status = "Stopped" Then
            cmbstatus.Enabled = False
        End If

        cmbnotif.Items.Clear()
        cmbnotif.Items.AddRange(New String() {"None", "Notif me via Email (free)"})
        cmbnotif.Text = NotifyType
        isLoading = False
    End Sub

    ''' <summary>
    ''' Called from Load, from each tick and after a manual status change. The checks run in order:
    ''' final state, not yet started, past the end, then time remaining.
    ''' </summary>
    Public Sub RefreshTime()
        If Status = "Finished" Or Status = "Stopped" Then
            lblTimeLeft.Text = Status
            tmr.Stop()
            Exit Sub
        End If

        Dim now = DateTime.Now
        If now < StartDate Then
            Dim ts0 = StartDate - now
            ' Minutes are dropped here. For example, 2 days 5 hours 30 minutes before the start
            ' shows "Starts in 2d 5h".
            lblTimeLeft.Text = $"Starts in {ts0.Days}d {ts0.Hours}h"
            Exit Sub
        End If

        Dim ts = EndDate - now
        ' This branch is reached for any status other than Finished or Stopped, including Paused.
        ' It writes Finished both in memory and to the database.
        If ts.TotalSeconds <= 0 Then
            lblTimeLeft.Text = "Finished"
            Status = "Finished"
            lblStatus.Text = "Finished"
            UpdateStatusInDB("Finished")
            UpdateBackColorByStatus()
            tmr.Stop()
            ' Matches any notify text that contains "email" in any case, such as "Notif me via
            ' Email (free)".
            If Not emailSent AndAlso NotifyType IsNot Nothing AndAlso NotifyType.ToLower().Contains("email") Then
                emailSent = True
                SendFinishEmail()
            End If
            Exit Sub
        End If

        Dim days = ts.Days
        Dim hours = ts.Hours
        Dim minutes = ts.Minutes

        Dim parts As New List(Of String)

        ' Minutes show only when less than a day is left. 1 day 3 hours 20 minutes gives "1 day 3
        ' hours", and 1 hour 5 minutes gives "1 hour 5 min". Under one minute left, the label
        ' becomes empty.
        If days > 0 Then
            parts.Add($"{days} day" & If(days > 1, "s", ""))
        End If
        If hours > 0 Then
            parts.Add($"{hours} hour" & If(hours > 1, "s", ""))
        End If
        If minutes > 0 AndAlso days = 0 Then
            parts.Add($"{minutes} min")
        End If

        lblTimeLeft.Text = String.Join(" ", parts)
    End Sub

    Private Sub cmbstatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbstatus.SelectedIndexChanged
        If isLoading Then Exit Sub

        ' A final state is never left, even if this event fires after the combo was disabled.
        If Status = "Finished" Or Status = "Stopped" Then
            Exit Sub
        End If

        Select Case cmbstatus.Text
            Case "Run"
                Status = "Running"
                lblStatus.Text = "Running"
                UpdateStatusInDB("Running")
                tmr.Start()

            Case "Pause"
                Status = "Paused"
                lblStatus.Text = "Paused"
                UpdateStatusInDB("Paused")
                tmr.Stop()

            Case "Stop"
                Status = "Stopped"
                lblStatus.Text = "Stopped"
                UpdateStatusInDB("Stopped")
                tmr.Stop()
                cmbstatus.Enabled = False

            Case "Finish"
                Status = "Finished"
                lblStatus.Text = "Finished"
                UpdateStatusInDB("Finished")
                tmr.Stop()
                cmbstatus.Enabled = False
        End Select

        UpdateBackColorByStatus()
        ' After Run, this redraws the countdown at once instead of waiting up to a minute. After
        ' Stop or Finish, it shows the status word in the time label.
        RefreshTime()
    End Sub

    Private Sub cmbnotif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbnotif.SelectedIndexChanged
        If isLoading Then Exit Sub
        ' The selected item's text is stored as is in the notify_before column. RefreshTime later
        ' tests that text for "email".
        NotifyType = cmbnotif.Text
        Using conn As New MySqlConnection(GetConnectionString)
            conn.Open()
            Using cmd As New MySqlCommand("UPDATE tasks SET notify_before=@n WHERE id=@id", conn)
                cmd.Parameters.AddWithValue("@n", NotifyType)
                cmd.Parameters.AddWithValue("@id", TaskID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A status not listed here leaves the colour unchanged.
    ''' </summary>
    Private Sub UpdateBackColorByStatus()
        Select Case Status
            Case "Running"
                Guna2Panel1.FillColor = Color.FromArgb(180, 255, 180)
            Case "Paused"
                Guna2Panel1.FillColor = Color.FromArgb(255, 245, 170)
            Case "Stopped"
                Guna2Panel1.FillColor = Color.FromArgb(255, 180, 180)
            Case "Finished"
                Guna2Panel1.FillColor = Color.FromArgb(180, 200, 255)
        End Select
    End Sub

    ''' <summary>
    ''' Writes only the column. Each caller sets Status and lblStatus itself.
    ''' </summary>
    Private Sub UpdateStatusInDB(newStatus As String)
        Using conn As New MySqlConnection(GetConnectionString)
            conn.Open()
            Dim sql = "UPDATE tasks SET status=@s WHERE id=@id"
            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@s", newStatus)
                cmd.Parameters.AddWithValue("@id", TaskID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function DbToComboStatus(dbStatus As String) As String
        Select Case dbStatus
            Case "Running" : Return "Run"
            Case "Paused" : Return "Pause"
            Case "Stopped" : Return "Stop"
            Case "Finished" : Return "Finish"
            Case Else : Return "Run"
        End Select
    End Function

    Private Function Confirm(msg As String) As Boolean
        Return MessageBox.Show(msg, "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
    End Function

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        ' Checks the label, which holds the same value as Status.
        If lblStatus.Text = "Running" Or lblStatus.Text = "Paused" Then
            MessageBox.Show("Task must be STOPPED or FINISHED before deleting.", "Delete blocked", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim res = MessageBox.Show("Delete this task permanently?", "Confirm delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If res <> DialogResult.Yes Then Exit Sub

        Try
            Using conn As New MySqlConnection(GetConnectionString)
                conn.Open()
                Using cmd As New MySqlCommand("DELETE FROM tasks WHERE id=@id", conn)
                    cmd.Parameters.AddWithValue("@id", TaskID)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            ' Taking the card off its parent raises ParentChanged with no parent, which stops the
            ' timer before Dispose.
            Me.Parent.Controls.Remove(Me)
            Me.Dispose()

        Catch ex As Exception
            MessageBox.Show("Delete error: " & ex.Message)
        End Try
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        RefreshTime()
    End Sub

    Private Sub TaskControl_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged
        ' A reload clears the list without disposing its cards: a card taken off the list stops counting.
        If Parent Is Nothing Then tmr.Stop()
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
    Private Sub SendFinishEmail()
        ' The label is read here on the UI thread, because the background task must not touch
        ' controls.
        Dim taskName As String = lblTaskName.Text
        System.Threading.Tasks.Task.Run(Sub()
                                            Try
                                                ' email_sent is claimed first, so another card of the same task sends nothing.
                                                Using conn As New MySqlConnection(GetConnectionString)
                                                    conn.Open()
                                                    Using cmd As New MySqlCommand("UPDATE tasks SET email_sent=1 WHERE id=@id AND email_sent=0", conn)
                                                        cmd.Parameters.AddWithValue("@id", TaskID)
                                                        ' Zero affected rows means the flag was already 1 or
                                                        ' the row was deleted, so no mail is sent.
                                                        If cmd.ExecuteNonQuery() = 0 Then Exit Sub
                                                    End Using
                                                End Using

                                                Dim mail As New MailMessage()
                                                mail.From = New MailAddress(MailConfig.DefaultFromAddress())
                                                mail.To.Add(My.Settings.admin_mail)
                                                mail.Subject = "Task finished: " & taskName
                                                mail.Body = "Hello," & vbCrLf & vbCrLf &
                                                            "Your task has finished:" & vbCrLf & vbCrLf &
                                                            "Task name: " & taskName & vbCrLf & vbCrLf &
                                                            "Please review the task." & vbCrLf & vbCrLf &
                                                            "Regards," & vbCrLf &
                                                            "Sanitary Book Manager"

                                                ' Sender and SMTP settings come from MailConfig. A
                                                ' failure is only written to debug output, and
                                                ' email_sent stays 1, so the mail is not retried.
                                                Using smtp As SmtpClient = MailConfig.BuildSmtpClient()
                                                    smtp.Send(mail)
                                                End Using
                                            Catch ex As Exception
                                                System.Diagnostics.Debug.WriteLine("Email error: " & ex.Message)
                                            End Try
                                        End Sub)
    End Sub
End Class
