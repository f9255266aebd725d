Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' My tasks (MyTask, the task cards, the finish mail) and notifications (in the older Dashboard's
' centre). Needs a display (xvfb-run) and the local database.
Public Class TaskAndNotificationTests
    Implements IDisposable

    ''' <summary>
    ''' The combo item's exact text, which is also the value stored in notify_before.
    ''' </summary>
    Private Const EmailOption As String = "Notif me via Email (free)"
    Private ReadOnly user As New TestUser()
    ''' <summary>
    ''' Cards are added to this list inside a shown form, so they have a live parent as on the
    ''' dashboard.
    ''' </summary>
    Private ReadOnly list As New FlowLayoutPanel()
    Private ReadOnly host As New Form()

    ''' <summary>
    ''' The local server is chosen before any row for the test user is written.
    ''' </summary>
    Public Sub New()
        TestDatabase.UseLocalServer()
        LoggedInUserID = user.Id
        host.Controls.Add(list)
        host.Show()
    End Sub

    <Fact>
    Public Sub MyTaskSavesARunningTaskWithItsNotificationAndRefusesAnEndInThePastOrBeforeTheStart()
        Using form As New MyTask(), dialogs As New DialogAnswers()
            form.Show()
            form.txtTaskName.Text = "Task A"
            form.cmbNotif.SelectedItem = EmailOption
            ' An end at today's 00:00 has already passed, so the save is refused.
            form.dtEnd.Value = Date.Today
            form.txtEndH.Text = "00"
            form.txtEndM.Text = "00"
            form.savetask_task.PerformClick()
            Assert.Equal("End time must be in the future.", dialogs.Messages.Last())

            ' End tomorrow and start the day after puts the start after the end, which is refused.
            form.dtEnd.Value = Date.Today.AddDays(1)
            form.dtStart.Value = Date.Today.AddDays(2)
            form.savetask_task.PerformClick()
            Assert.Equal("Start time cannot be after end time.", dialogs.Messages.Last())

            ' Start today and end tomorrow at 00:00 is accepted.
            form.dtStart.Value = Date.Today
            form.savetask_task.PerformClick()

            Assert.Equal("Task created.", dialogs.Messages.Last())
            ' CONCAT_WS joins the row's fields with '|'. The task is Running and has not mailed
            ' yet (0).
            Assert.Equal("Task A|Running|" & EmailOption & "|0",
                         Execute("SELECT CONCAT_WS('|', task_name, status, notify_before, email_sent) FROM tasks WHERE user_id = @p0", user.Id))
            ' Saving also writes one notification with level info1.
            Assert.Equal("info1|Task created: Task A", Execute("SELECT CONCAT(level, '|', message) FROM notifications WHERE user_id = @p0", user.Id))
        End Using
    End Sub

    <Fact>
    Public Sub ACardShowsTheStoredNotifyOptionAndSavesItsChange()
        Dim card = ShowCard(AddTask(Date.Now.AddHours(1), EmailOption))
        Assert.Equal(EmailOption, card.cmbnotif.Text)

        ' Selecting an item alone stores it; no button is clicked.
        card.cmbnotif.SelectedItem = "None"

        Assert.Equal("None", Execute("SELECT notify_before FROM tasks WHERE id = @p0", card.TaskID))
    End Sub

    <Fact>
    Public Sub ARunningTaskCountsDownThenFinishesAndMailsTheAdminOnce()
        ' The SMTP settings point at the sink for this test. Dispose puts them and admin_mail
        ' back.
        Using sink As New SmtpSink(), mailSettings As New SavedMailSettings(sink.Port)
            Sanitary_Book_Manager.My.Settings.admin_mail = "admin@example.test"
            ' 90.5 minutes left is 1 h 30 min 30 s; the label shows hours and minutes and drops
            ' the seconds.
            Assert.Equal("1 hour 30 min", ShowCard(AddTask(Date.Now.AddMinutes(90.5), EmailOption)).lblTimeLeft.Text)

            ' Two cards of one task, as a reload of the list leaves them.
            Dim id = AddTask(Date.Now.AddSeconds(2), EmailOption)
            Dim cards = {ShowCard(id), ShowCard(id)}
            Assert.Equal("Running", cards(0).lblStatus.Text)
            ' Sleeping 2.5 s takes the clock past the 2 s end.
            Thread.Sleep(2500)
            For Each card In cards
                ' RefreshTime is called on both cards directly instead of waiting for their
                ' timers.
                card.RefreshTime()
            Next

            Assert.True(SpinWait.SpinUntil(Function() sink.Mails.Any(), 10000))
            Assert.Contains("admin@example.test", sink.Mails(0).Recipients)
            Assert.Contains("Subject: Task finished: Task", sink.Mails(0).Text)
            ' The extra second gives a duplicate mail from the second card time to arrive before
            ' Single checks that only one came.
            Thread.Sleep(1000)
            Assert.Single(sink.Mails)
            Assert.Equal({"Finished", "Finished"}, cards.Select(Function(c) c.lblTimeLeft.Text))
            ' email_sent is 1, the stored mark that the task has already mailed.
            Assert.Equal("Finished|1", Execute("SELECT CONCAT(status, '|', email_sent) FROM tasks WHERE id = @p0", id))
        End Using
    End Sub

    <Fact>
    Public Sub ATaskIsDeletedOnlyWhenStoppedOrFinishedAndStopLocksIt()
        ' With "None" as the notify option, stopping or finishing sends no mail.
        Dim card = ShowCard(AddTask(Date.Now.AddHours(1), "None"))
        Using dialogs As New DialogAnswers()
            ' Both Pause and Run store their status, and each must still block deletion.
            For Each choice In {"Pause", "Run"}
                card.cmbstatus.SelectedItem = choice
                Assert.Equal(If(choice = "Pause", "Paused", "Running"), Execute("SELECT status FROM tasks WHERE id = @p0", card.TaskID))
                Click(card.Controls.Find("btnRemove", True).Single())
                Assert.Equal("Task must be STOPPED or FINISHED before deleting.", dialogs.Messages.Last())
            Next

            ' Stop stores Stopped, shows it on the label and disables the status combo.
            card.cmbstatus.SelectedItem = "Stop"
            Assert.Equal({"Stopped", "Stopped", "False"}, {CStr(Execute("SELECT status FROM tasks WHERE id = @p0", card.TaskID)), card.lblTimeLeft.Text, card.cmbstatus.Enabled.ToString()})
            Click(card.Controls.Find("btnRemove", True).Single())

            ' The confirmation is answered Yes, so the row is deleted and the card leaves the
            ' list.
            Assert.Equal("Delete this task permanently?", dialogs.Messages.Last())
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM tasks WHERE id = @p0", card.TaskID))
            Assert.DoesNotContain(card, list.Controls.Cast(Of Control)())
        End Using
    End Sub

    <Fact>
    Public Sub ACardAReloadTookOffTheListLeavesTheTaskStoppedOnTheNewCardAsItIs()
        Dim id = AddTask(Date.Now.AddSeconds(2), EmailOption)
        Dim old = ShowCard(id)
        ' Its minute tick made short.
        CType(GetType(TaskControl).GetField("_tmr", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(old), Windows.Forms.Timer).Interval = 100
        ' The old card is taken off the list but not disposed, so its timer keeps running.
        list.Controls.Clear()
        ShowCard(id).cmbstatus.SelectedItem = "Stop"

        ' The condition is never true, so this pumps for the full 3 s, past the task's end.
        PumpUntil(Function() False, 3000)

        ' The removed card must not finish or mail a task that its replacement stopped.
        Assert.Equal("Stopped|0", Execute("SELECT CONCAT(status, '|', email_sent) FROM tasks WHERE id = @p0", id))
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub TheDashboardListsNotificationsAndDeletesOneAndAll(local As Boolean)
        Module1.IsLocalDatabase = local
        ' In local mode the notifications belong to user_id 0; otherwise they belong to the test
        ' user.
        Dim owner = If(local, 0, user.Id)
        ' The marker picks out this run's rows from any others shown for the same owner.
        Dim marker = Guid.NewGuid().ToString("N")
        AddNotification(owner, "info1", "First " & marker)
        AddNotification(owner, "warning", "Second " & marker)
        Using dashboard As New Dashboard(), dialogs As New DialogAnswers()
            dashboard.ReloadNotifications()
            Assert.Equal(2, Items(dashboard, marker).Count)

            ' The list is read again from the table after each delete.
            Click(Items(dashboard, marker).First().btnDeleteNotification)
            Assert.Equal(1, Items(dashboard, marker).Count)

            ' Guna2Button13 deletes every notification of the owner.
            Click(dashboard.Controls.Find("Guna2Button13", True).Single())
            Assert.Empty(Items(dashboard, marker))
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM notifications WHERE user_id = @p0", owner))
        End Using
    End Sub

    ''' <summary>
    ''' Keeps only the items whose LabelMessage text ends with the marker.
    ''' </summary>
    Private Shared Function Items(dashboard As Dashboard, marker As String) As List(Of NotificationItem)
        Return dashboard.FlowPanelNotif.Controls.OfType(Of NotificationItem)().Where(
            Function(i) i.Controls.Find("LabelMessage", True).Single().Text.EndsWith(marker)).ToList()
    End Function

    Private Function AddTask(endDate As Date, notify As String) As Integer
        ' Inserts a Running task that started an hour ago, and returns its id from
        ' LAST_INSERT_ID().
        Return CInt(Execute("INSERT INTO tasks (user_id, task_name, start_date, end_date, notify_before, status, email_sent)
                             VALUES (@p0, 'Task', NOW() - INTERVAL 1 HOUR, @p1, @p2, 'Running', 0); SELECT LAST_INSERT_ID();", user.Id, endDate, notify))
    End Function

    ''' <summary>A card for the stored task, filled and listed as DashboardNew.LoadMyTasks does.</summary>
    Private Function ShowCard(id As Integer) As TaskControl
        ' Reads the stored row back, so the card starts from the database's values and not from
        ' AddTask's arguments.
        Using conn As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString()),
              cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM tasks WHERE id = @id", conn)
            conn.Open()
            cmd.Parameters.AddWithValue("@id", id)
            Using r = cmd.ExecuteReader()
                r.Read()
                Dim card As New TaskControl With {.TaskID = id, .StartDate = CDate(r("start_date")), .EndDate = CDate(r("end_date")),
                                                  .Status = r("status").ToString(), .NotifyType = r("notify_before").ToString()}
                card.lblTaskName.Text = r("task_name").ToString()
                ' The card is added to the shown list and returned.
                list.Controls.Add(card)
                Return card
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The database mode is reset, the host closed and the user's tasks and notifications
        ' deleted before the user is disposed.
        Module1.IsLocalDatabase = False
        host.Dispose()
        Execute("DELETE FROM tasks WHERE user_id = @p0", user.Id)
        Execute("DELETE FROM notifications WHERE user_id = @p0", user.Id)
        user.Dispose()
    End Sub

End Class
