Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports Sanitary_Book_Manager
Imports Xunit

' Help desk: FeedBack (the default instance the main window shows) → frmConfirm → feedback_tickets in the help desk's
' database, the history FeedBack shows, the message viewer and the rating.
Public Class HelpDeskTests

    <Fact>
    Public Sub ATicketNeedsATitleAndIsStoredUnderTheUserAndMailedToSupport()
        ' The sink's port goes to SavedMailSettings so the program's mail lands in sink.Mails.
        ' dialogs collects every message box raised inside the block.
        Using sink As New SmtpSink(), mailSettings As New SavedMailSettings(sink.Port), user As New TestUser(), dialogs As New DialogAnswers()
            Try
                Module1.LoggedInUserID = user.Id
                ' FeedBack is the project's default instance, the one frmConfirm reads the ticket
                ' fields from, so the fields are filled there.
                Dim form = Sanitary_Book_Manager.My.MyProject.Forms.FeedBack
                form.txtFullName.Text = "Ana Test"
                form.txtTitle.Text = ""
                form.txtEmail.Text = "ana@example.test"
                form.txtDescription.Text = "The export is empty."
                ' Index 2 is the priority stored and mailed as "High", as asserted below.
                form.cmbPriority.SelectedIndex = 2

                Using confirm As New frmConfirm()
                    confirm.Show()
                    confirm.globalHD.Checked = True
                    ' With the title empty, the send must stop at one message box and store no
                    ' row.
                    confirm.btnsend.PerformClick()
                End Using
                Assert.Equal({"Please enter title."}, dialogs.Messages)
                ' COUNT(*) comes back as a Long, hence 0L.
                Assert.Equal(0L, HelpDesk("SELECT COUNT(*) FROM feedback_tickets WHERE user_id = @p0", user.Id))

                form.txtTitle.Text = "Export empty"
                Using confirm As New frmConfirm()
                    confirm.Show()
                    confirm.globalHD.Checked = True
                    confirm.btnsend.PerformClick()
                    ' Checked while confirm is still open. The stored ticket must carry the id
                    ' frmConfirm made, High priority and status Pending.
                    Assert.Equal(confirm.TicketID, HelpDesk("SELECT ticket_id FROM feedback_tickets WHERE user_id = @p0 AND title = 'Export empty' AND priority = 'High' AND status = 'Pending'", user.Id))
                    ' Single: exactly one mail was sent. The subject joins the priority, the title
                    ' and the ticket id.
                    Dim mail = sink.Mails.Single().Text
                    Assert.Contains("To: support@dravevex.example", mail)
                    Assert.Contains("Subject: [Feedback][High] Export empty - " & confirm.TicketID, mail)
                End Using
                ' A successful send clears the title on FeedBack.
                Assert.Equal("", form.txtTitle.Text)

                ' Local IT without an admin address: the error is shown and the ticket stays on the form.
                form.txtTitle.Text = "Printer jam"
                form.txtDescription.Text = "Paper stuck."
                form.cmbPriority.SelectedIndex = 0
                ' Without an admin address, the Local IT route must fail with a message box and
                ' leave the ticket on the form.
                Sanitary_Book_Manager.My.Settings.admin_mail = ""
                Using confirm As New frmConfirm()
                    confirm.Show()
                    confirm.localIT.Checked = True
                    confirm.btnsend.PerformClick()
                End Using
                Assert.StartsWith("Error while sending ticket to Local IT:", dialogs.Messages.Last())
                Assert.Equal("Printer jam", form.txtTitle.Text)
            Finally
                HelpDesk("DELETE FROM feedback_tickets WHERE user_id = @p0", user.Id)
                ' Disposing the default instance makes the next access to My.Forms.FeedBack create
                ' a fresh form for the next test.
                Sanitary_Book_Manager.My.MyProject.Forms.FeedBack.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheHistoryListsOnlyTheUsersTicketsNewestFirst()
        Using user As New TestUser()
            Try
                ' The last argument moves created_at by that many days, so "Older" is two days
                ' back and "Newer" one.
                AddTicket(user.Id, "Older", "Pending", Nothing, -2)
                AddTicket(user.Id, "Newer", "Answered", "Fixed.", -1)
                ' This ticket belongs to another user id and must not be listed.
                AddTicket(user.Id + 1, "Someone else's", "Pending", Nothing, 0)

                Dim rows = History(user.Id)

                Assert.Equal({"Newer", "Older"}, rows.Select(Function(r) r.lblTitle.Text))
                ' Only the answered ticket, now the top row, shows the rating stars.
                Assert.True(rows(0).ShowRating.Visible AndAlso Not rows(1).ShowRating.Visible)
            Finally
                HelpDesk("DELETE FROM feedback_tickets WHERE user_id IN (@p0, @p1)", user.Id, user.Id + 1)
                ' Closing the shown default instance disposes it, so the next test gets a new
                ' FeedBack.
                Sanitary_Book_Manager.My.MyProject.Forms.FeedBack.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ATicketsMessageAndItsReplyOpenInTheViewer()
        Using user As New TestUser()
            Try
                AddTicket(user.Id, "Printer", "Answered", "Restart the spooler.", 0)
                Dim row = History(user.Id).Single()

                ' LinkLabel4 opens the user's message under the ticket title; SupportPreview opens
                ' the reply, titled with "Reply: " in front.
                Assert.Equal("Printer: The message of Printer", ViewerAfter(row.LinkLabel4))
                Assert.Equal("Reply: Printer: Restart the spooler.", ViewerAfter(row.SupportPreview))
            Finally
                HelpDesk("DELETE FROM feedback_tickets WHERE user_id = @p0", user.Id)
                Sanitary_Book_Manager.My.MyProject.Forms.FeedBack.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnAnsweredTicketIsRatedOnce()
        Using user As New TestUser(), dialogs As New DialogAnswers()
            Try
                Dim ticketId = AddTicket(user.Id, "Rate me", "Answered", "Done.", 0)
                Dim stars = History(user.Id).Single().ShowRating

                ClickStars(stars, 4)
                ' The second click must change nothing: the first rating (4) is stored once with
                ' its time, the stars are disabled and no message box appears.
                ClickStars(stars, 1)

                Assert.Equal(4, HelpDesk("SELECT support_rating FROM feedback_tickets WHERE ticket_id = @p0 AND support_rating_at IS NOT NULL", ticketId))
                Assert.False(stars.Enabled)
                Assert.Empty(dialogs.Messages)
            Finally
                HelpDesk("DELETE FROM feedback_tickets WHERE user_id = @p0", user.Id)
                Sanitary_Book_Manager.My.MyProject.Forms.FeedBack.Close()
            End Try
        End Using
    End Sub

    ''' <summary>Opens FeedBack as the main window does for this user and returns its history rows.</summary>
    Private Shared Function History(userId As Integer) As List(Of UC_FB)
        ' The session's user is set before Show because the form's Load reads it to build the
        ' history. Any dialog raised during Load is answered.
        Module1.LoggedInUserID = userId
        Dim form = Sanitary_Book_Manager.My.MyProject.Forms.FeedBack
        Using New DialogAnswers()
            form.Show()
        End Using
        ' The rows are ordered by their Top, so index 0 is the topmost row and the newest ticket.
        Return form.FloatPanel1.Controls.OfType(Of UC_FB)().OrderBy(Function(r) r.Top).ToList()
    End Function

    Private Shared Sub ClickStars(stars As Control, count As Integer)
        ' Aims 2 pixels inside the right edge of the count-th fifth of the control. With a width
        ' of 100 and a count of 4, x is 78, inside the fourth of five equal stars.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, stars.Width * count \ 5 - 2, stars.Height \ 2, 0)
        Raise(stars, "OnMouseDown", e)
        Raise(stars, "OnMouseUp", e)
    End Sub

    ''' <summary>Clicks the link and returns "title: text" of the viewer it opens.</summary>
    Private Shared Function ViewerAfter(link As LinkLabel) As String
        Return WhileDialogOpen(Sub() Click(link), Function(viewer As frmTicketMessagesViewer) viewer.MessageTitle & ": " & viewer.txtMessage.Text)
    End Function

    Private Shared Function AddTicket(userId As Integer, title As String, status As String, reply As String, days As Integer) As String
        ' "FB-T" plus 20 hex characters gives a unique 24-character id.
        Dim ticketId = "FB-T" & Guid.NewGuid().ToString("N").Substring(0, 20)
        ' answered_at is set only when a reply is given; a Nothing reply reaches the statement as
        ' NULL.
        HelpDesk("INSERT INTO feedback_tickets (ticket_id, user_id, title, user_message, support_reply, status, created_at, answered_at) " &
                 "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, NOW() + INTERVAL @p6 DAY, IF(@p4 IS NULL, NULL, NOW()))",
                 ticketId, userId, title, "The message of " & title, reply, status, days)
        Return ticketId
    End Function

    ''' <summary>Runs one statement on the help desk's database, as frmConfirm reaches it.</summary>
    Private Shared Function HelpDesk(sql As String, ParamArray values As Object()) As Object
        ' The local server is chosen before the connection string is built, so these statements
        ' reach the same database frmConfirm uses.
        TestDatabase.UseLocalServer()
        Using conn As New MySqlConnection(frmConfirm.GetGlobalHelpDeskConnectionString())
            conn.Open()
            Using cmd As New MySqlCommand(sql, conn)
                For i = 0 To values.Length - 1
                    ' Nothing values become DBNull, which lets a statement test a parameter with
                    ' IS NULL.
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Class
