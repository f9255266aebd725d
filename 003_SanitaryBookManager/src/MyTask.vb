' Lets the user create a timed task. The load handler seeds the date pickers and the two-digit
' hour and minute boxes. The key and leave handlers keep those boxes to clamped digits. The save
' handler builds start and end times from them, checks them, and inserts one row into the tasks
' table. After a successful insert it refreshes a dashboard's task list, confirms, records a
' notification and resets the inputs, while any exception during saving is shown and recorded as
' an error notification.
Imports Guna.UI2.WinForms
Imports MySql.Data.MySqlClient

Public Class MyTask

    ' Reference to the Dashboard that opened this form
    Public Property DashboardRef As Dashboard

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The name is checked before any parsing, and the time boxes are parsed inside the Try. Empty
    ''' or out-of-range values, such as an hour of 24 typed without leaving the box, then raise an
    ''' exception that the Catch reports instead of the form failing.
    ''' </summary>
    Private Sub savetask_task_Click(sender As Object, e As EventArgs) Handles savetask_task.Click
        If String.IsNullOrWhiteSpace(txtTaskName.Text) Then
            MsgBox("Please enter task name.", MsgBoxStyle.Exclamation, "Task")
            Return
        End If

        Dim connStr As String = GetConnectionString()
        Try
            Dim start As New DateTime(
                dtStart.Value.Year,
                dtStart.Value.Month,
                dtStart.Value.Day,
                CInt(txtStartH.Text),
                CInt(txtStartM.Text),
                0)

            ' Seconds are set to 59 so the end covers its whole minute: an end of 14:30 becomes
            ' 14:30:59, which still counts as future at 14:30:20, while the start begins at second
            ' 0.
            Dim [end] As New DateTime(
                dtEnd.Value.Year,
                dtEnd.Value.Month,
                dtEnd.Value.Day,
                CInt(txtEndH.Text),
                CInt(txtEndM.Text),
                59)

            ' End time must be in the future
            If [end] <= DateTime.Now Then
                MessageBox.Show("End time must be in the future.",
                            "Task",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                Return
            End If

            ' Start must not come after end
            If start > [end] Then
                MessageBox.Show("Start time cannot be after end time.",
                            "Task",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                Return
            End If

            ' If local DB, userId = 0, otherwise use real logged user
            Dim currentUserId As Integer
            If IsLocalDatabase Then
                currentUserId = 0
            Else
                ' On a remote database a non-positive id counts as no logged-in user, and nothing
                ' is saved.
                If LoggedInUserID <= 0 Then
                    MessageBox.Show("Logged in user ID is missing.",
                                "Task",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                    Return
                End If
                currentUserId = LoggedInUserID
            End If

            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim qCreateTask As String =
            "INSERT INTO tasks
             (
                user_id,
                task_name,
                start_date,
                end_date,
                notify_before,
                notes,
                status,
                email_sent
             )
             VALUES
             (
                @user_id,
                @task_name,
                @start_date,
                @end_date,
                @notify_before,
                @notes,
                @status,
                @sent
             );"

                ' Values are passed as parameters. Status starts as Running and the sent flag as
                ' 0, and notify-before is stored as the combo box's display text. The name is
                ' trimmed while notes are stored as typed.
                Using cmd1 As New MySqlCommand(qCreateTask, conn)
                    cmd1.Parameters.AddWithValue("@user_id", currentUserId)
                    cmd1.Parameters.AddWithValue("@task_name", txtTaskName.Text.Trim())
                    cmd1.Parameters.AddWithValue("@start_date", start)
                    cmd1.Parameters.AddWithValue("@end_date", [end])
                    cmd1.Parameters.AddWithValue("@notify_before", cmbNotif.Text)
                    cmd1.Parameters.AddWithValue("@notes", txtNotes.Text)
                    cmd1.Parameters.AddWithValue("@status", "Running")
                    cmd1.Parameters.AddWithValue("@sent", 0)
                    cmd1.ExecuteNonQuery()
                End Using
            End Using

            ' Refresh the task list on the dashboard
            If DashboardRef IsNot Nothing AndAlso Not DashboardRef.IsDisposed Then
                DashboardRef.LoadMyTasks()
            Else
                ' Without a usable reference, only the first open DashboardNew form is refreshed;
                ' if none is open, no list is refreshed and the save still counts as done.
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is DashboardNew Then
                        If Not f.IsDisposed Then CType(f, DashboardNew).LoadMyTasks()
                        Exit For
                    End If
                Next
            End If

            MessageBox.Show("Task created.", "Task", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reached only after the insert and refresh succeed, and uses the same user id as the
            ' stored row.
            AddNotification(currentUserId, "info1", "Task created: " & txtTaskName.Text.Trim())
            clearbox()

        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message, "Task", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The id from the Try is out of scope here, so it is recomputed by the same
            ' local-or-logged-in rule, without the missing-id check.
            Dim currentUserId As Integer = If(IsLocalDatabase, 0, LoggedInUserID)
            AddNotification(currentUserId, "error", "Task Manager: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The hour and minute boxes are not reset and keep their last values.
    ''' </summary>
    Private Sub clearbox()
        txtTaskName.Text = ""
        dtStart.Value = DateTime.Now
        dtEnd.Value = DateTime.Now
        cmbNotif.SelectedItem = "None"
        txtNotes.Text = ""
    End Sub

    Private Sub MyTask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One snapshot feeds all four boxes so they agree. The end date defaults ten days ahead,
        ' so a task saved with untouched times passes the future-end check.
        Dim tn = DateTime.Now

        txtStartH.Text = tn.Hour.ToString("00")
        txtStartM.Text = tn.Minute.ToString("00")
        txtEndH.Text = tn.Hour.ToString("00")
        txtEndM.Text = tn.Minute.ToString("00")

        dtStart.Value = DateTime.Now
        dtEnd.Value = DateTime.Now.AddDays(10)
    End Sub

    Private Sub TimeBox_KeyPress(sender As Object, e As KeyPressEventArgs) _
         Handles txtStartM.KeyPress, txtEndM.KeyPress, txtStartH.KeyPress, txtEndH.KeyPress
        ' Only digits and backspace, ChrW(8), get through; any other key is swallowed by setting
        ' Handled.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ChrW(8) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TimeBox_Leave(sender As Object, e As EventArgs) _
         Handles txtStartM.Leave, txtEndM.Leave, txtStartH.Leave, txtEndH.Leave
        ' Normalizes a box on exit: empty becomes 00, values above the limit are clamped, and the
        ' result is zero-padded, so 75 in a minute box becomes 59 and 7 becomes 07.
        Dim tb = DirectCast(sender, Guna2TextBox)
        If tb.Text = "" Then tb.Text = "00"
        Dim val = CInt(tb.Text)

        ' hours: 0–23, minutes 0–59
        If tb Is txtStartH Or tb Is txtEndH Then
            If val > 23 Then val = 23
        Else
            If val > 59 Then val = 59
        End If

        tb.Text = val.ToString("00")
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNotif.SelectedIndexChanged

    End Sub

End Class
