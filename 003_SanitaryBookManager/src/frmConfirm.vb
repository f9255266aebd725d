' Submits a support ticket built from the fields of the FeedBack form, along one of two routes
' chosen in btnsend_Click. When globalHD is checked, it inserts a row into the central MySQL
' feedback_tickets table, mails the support desk, and rebuilds FeedBack's history panel from that
' same table. When localIT is checked, it mails the configured admin address, then sends a
' confirmation to the user, and writes nothing to the database. The ticket is stored before any
' mail is sent, so a failed mail leaves the ticket saved and only shows a warning. After a
' successful send on either route, TicketID holds the new id, the form fields are cleared, and
' this form closes.
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Public Class frmConfirm
    ''' <summary>
    ''' Read by SaveScreenshot and reset by ClearFeedbackForm; the send path uses the ScreenshotPath
    ''' property instead.
    ''' </summary>
    Private selectedScreenshotPath As String = ""
    ''' <summary>
    ''' Set only after a successful send on either route, so after a failed or cancelled send it
    ''' keeps its previous value.
    ''' </summary>
    Public Property TicketID As String
    ''' <summary>
    ''' Set by the caller; a non-blank value is stored as screenshot_path and attached to the mail
    ''' as the same path, without copying the file.
    ''' </summary>
    Public Property ScreenshotPath As String

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        ' Closes without sending, leaving TicketID unchanged.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds "FB-" plus the local time to the minute as ten digits (yyMMddHHmm), then "-" and a
    ''' number from 100 to 998, since the upper bound of Random.Next is exclusive.
    ''' </summary>
    Private Function GenerateTicketID() As String
        Dim rnd As New Random()
        Return "FB-" & DateTime.Now.ToString("yyMMddHHmm") & "-" & rnd.Next(100, 999).ToString()
    End Function

    Private Sub btnsend_Click(sender As Object, e As EventArgs) Handles btnsend.Click
        ' Checks run in order: title, description, priority. The first blank or whitespace-only
        ' field shows its message and returns before an id is made or anything is sent.
        If String.IsNullOrWhiteSpace(FeedBack.txtTitle.Text) Then
            MessageBox.Show("Please enter title.")
            Return
        End If

        If String.IsNullOrWhiteSpace(FeedBack.txtDescription.Text) Then
            MessageBox.Show("Please enter description.")
            Return
        End If

        If String.IsNullOrWhiteSpace(FeedBack.cmbPriority.Text) Then
            MessageBox.Show("Please select priority.")
            Return
        End If

        ' One id serves the database row, both mail subjects, the success message and TicketID.
        Dim newTicketId As String = GenerateTicketID()
        Dim screenshotFile As String = ""

        ' A blank ScreenshotPath leaves screenshotFile empty, which later becomes a NULL column
        ' and means no attachment.
        If Not String.IsNullOrWhiteSpace(Me.ScreenshotPath) Then
            screenshotFile = Me.ScreenshotPath
        End If

        ' globalHD is tested first and ends in Return, so if both options are checked, only the
        ' global route runs.
        If globalHD.Checked Then
            Dim organizationName As String = ""

            ' The organization is looked up only in local-database (AD) mode; otherwise it stays
            ' empty, so the column is NULL and the mail has no organization.
            If IsLocalDatabase Then
                Try
                    ' Any exception while reading the cached license falls back to an empty
                    ' organization, so license problems never block the ticket.
                    Dim adSubscription As LicenseService.LicenseStatus = LicenseService.ValidateLicenseFromCache()

                    If adSubscription IsNot Nothing AndAlso adSubscription.IsValid Then
                        If Not String.IsNullOrWhiteSpace(adSubscription.Organization) Then
                            organizationName = adSubscription.Organization.Trim()
                        End If
                    End If
                Catch
                    organizationName = ""
                End Try
            End If

            Try
                ' Connects with the help desk's own connection string, not the application's usual
                ' one.
                Using globalConn As New MySqlConnection(GetGlobalHelpDeskConnectionString())
                    globalConn.Open()

                    ' updated_at is set by the server's NOW(). created_at, which the history sorts
                    ' by, is not set by this insert.
                    Dim sql As String =
                "INSERT INTO feedback_tickets" & vbCrLf &
                "    (" & vbCrLf &
                "        ticket_id," & vbCrLf &
                "        user_id," & vbCrLf &
                "        source_type," & vbCrLf &
                "        organization_name," & vbCrLf &
                "        full_name," & vbCrLf &
                "        email," & vbCrLf &
                "        licence_type," & vbCrLf &
                "        priority," & vbCrLf &
                "        title," & vbCrLf &
                "        user_message," & vbCrLf &
                "        support_reply," & vbCrLf &
                "        screenshot_path," & vbCrLf &
                "        status," & vbCrLf &
                "        updated_at" & vbCrLf &
                "    )" & vbCrLf &
                "    VALUES" & vbCrLf &
                "    (" & vbCrLf &
                "        @ticket_id," & vbCrLf &
                "        @user_id," & vbCrLf &
                "        @source_type," & vbCrLf &
                "        @organization_name," & vbCrLf &
                "        @full_name," & vbCrLf &
                "        @email," & vbCrLf &
                "        @licence_type," & vbCrLf &
                "        @priority," & vbCrLf &
                "        @title," & vbCrLf &
                "        @user_message," & vbCrLf &
                "        @support_reply," & vbCrLf &
                "        @screenshot_path," & vbCrLf &
                "        @status," & vbCrLf &
                "        NOW()" & vbCrLf &
                "    )"

                    Using insertCmd As New MySqlCommand(sql, globalConn)
                        insertCmd.Parameters.AddWithValue("@ticket_id", newTicketId)
                        ' The history and the rating look the ticket up under the same id.
                        insertCmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))
                        insertCmd.Parameters.AddWithValue("@full_name", FeedBack.txtFullName.Text.Trim())
                        insertCmd.Parameters.AddWithValue("@email", FeedBack.txtEmail.Text.Trim())
                        ' Fixed text for both source types.
                        insertCmd.Parameters.AddWithValue("@licence_type", "AD / Organization")
                        insertCmd.Parameters.AddWithValue("@priority", FeedBack.cmbPriority.Text.Trim())
                        insertCmd.Parameters.AddWithValue("@title", FeedBack.txtTitle.Text.Trim())
                        insertCmd.Parameters.AddWithValue("@user_message", FeedBack.txtDescription.Text.Trim())
                        ' Starts as NULL; the history shows it as an empty reply until support
                        ' answers.
                        insertCmd.Parameters.AddWithValue("@support_reply", DBNull.Value)
                        insertCmd.Parameters.AddWithValue("@source_type", If(IsLocalDatabase, "AD", "GLOBAL"))
                        ' CType to Object gives both branches of If a common type, because DBNull
                        ' and String have none.
                        insertCmd.Parameters.AddWithValue("@organization_name",
                    If(String.IsNullOrWhiteSpace(organizationName),
                       DBNull.Value,
                       CType(organizationName, Object)))

                        If String.IsNullOrWhiteSpace(screenshotFile) Then
                            insertCmd.Parameters.AddWithValue("@screenshot_path", DBNull.Value)
                        Else
                            insertCmd.Parameters.AddWithValue("@screenshot_path", screenshotFile)
                        End If

                        ' Every new ticket starts as "Pending".
                        insertCmd.Parameters.AddWithValue("@status", "Pending")

                        ' If the insert throws, the Catch below shows the error. No mail is sent,
                        ' and the form stays open with its fields filled.
                        insertCmd.ExecuteNonQuery()
                    End Using
                End Using

                ' SendFeedbackMail handles its own errors, so a mail failure shows a warning and
                ' the success message, clearing and reload still follow.
                SendFeedbackMail(newTicketId, screenshotFile, organizationName)

                MessageBox.Show(
            "Feedback sent successfully to Dravevex Support." & vbNewLine &
            "Ticket ID: " & newTicketId,
            "Success",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information)

                TicketID = newTicketId
                ' Clears first and then reloads, so the history shows the new ticket at the top
                ' (newest created_at first).
                ClearFeedbackForm()
                LoadFeedbackHistory()
                Me.Close()

            Catch ex As Exception
                MessageBox.Show(
            "Error while sending ticket to Dravevex HelpDesk:" & vbNewLine &
            ex.Message,
            "HelpDesk",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
            End Try

            ' Stops here so the Local IT branch cannot also run.
            Return
        End If

        If Me.localIT.Checked Then
            Try
                ' The IT mail passes its errors on to this Catch, so a failure there shows the
                ' error and keeps the form filled. The confirmation mail catches its own errors.
                SendHelpdeskMailToLocalIT(newTicketId, screenshotFile)
                ' Runs only if the IT mail succeeded. This route never calls LoadFeedbackHistory
                ' or writes a row, so Local IT tickets do not appear in the history.
                SendConfirmationMailToUser(newTicketId)

                MessageBox.Show(
                "Your HelpDesk request has been successfully submitted to Local IT." & vbNewLine &
                "Ticket ID: " & newTicketId,
                "HelpDesk",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

                TicketID = newTicketId
                ClearFeedbackForm()
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(
                "Error while sending ticket to Local IT:" & vbNewLine &
                ex.Message,
                "HelpDesk",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            End Try

            Return
        End If

        ' With neither option checked, nothing is sent and the form stays open.
        MessageBox.Show(
        "Please select Global HelpDesk or Local IT.",
        "HelpDesk",
        MessageBoxButtons.OK,
        MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Copies the selected file into "feedback_uploads" under the startup folder, named by the
    ''' ticket id plus the original extension. For example, "shot.png" for ticket id X becomes
    ''' feedback_uploads\X.png. Returns "" for a blank path or after showing any failure.
    ''' </summary>
    Private Function SaveScreenshot(ticketId As String) As String
        Try
            If String.IsNullOrWhiteSpace(selectedScreenshotPath) Then
                Return ""
            End If

            Dim uploadFolder As String = Path.Combine(Application.StartupPath, "feedback_uploads")

            If Not Directory.Exists(uploadFolder) Then
                ' Creates the folder on first use; CreateDirectory also builds any missing parent
                ' folders.
                Directory.CreateDirectory(uploadFolder)
            End If

            Dim fileExtension As String = Path.GetExtension(selectedScreenshotPath)
            Dim newFileName As String = ticketId & fileExtension
            Dim newFilePath As String = Path.Combine(uploadFolder, newFileName)

            ' Overwrite is on, so a second copy for the same ticket id replaces the first.
            File.Copy(selectedScreenshotPath, newFilePath, True)

            Return newFilePath
        Catch ex As Exception
            MessageBox.Show("Screenshot save failed: " & ex.Message)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds FeedBack's history panel from scratch for the logged-in user (0 on a local
    ''' database, as the tickets are stored), newest first.
    ''' </summary>
    Friend Shared Sub LoadFeedbackHistory()
        Try
            ' Old cards are removed first, so each call shows only the rows of this query.
            FeedBack.FloatPanel1.Controls.Clear()
            FeedBack.FloatPanel1.AutoScroll = True

            ' Cards stack from y = 10, each placed 8 pixels below the previous one. With cards 120
            ' high, the tops are 10, 138 and 266.
            Dim topPosition As Integer = 10
            Dim ticketCount As Integer = 0

            Using conn As New MySqlConnection(GetGlobalHelpDeskConnectionString())
                conn.Open()

                Dim sql As String =
                "SELECT ticket_id, title, user_message, support_reply, status, created_at, answered_at, support_rating, support_rating_at " &
                "FROM feedback_tickets " &
                "WHERE user_id = @user_id " &
                "ORDER BY created_at DESC"

                Using cmd As New MySqlCommand(sql, conn)
                    ' Same user-id rule as the insert, so the history finds the tickets stored
                    ' under 0 in local-database mode.
                    cmd.Parameters.AddWithValue("@user_id", If(IsLocalDatabase, 0, LoggedInUserID))

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            ticketCount += 1

                            Dim uc As New UC_FB()

                            uc.TicketID = reader("ticket_id").ToString()
                            uc.TicketTitle = reader("title").ToString()
                            uc.UserMessage = reader("user_message").ToString()
                            uc.SupportReply = If(IsDBNull(reader("support_reply")), "", reader("support_reply").ToString())
                            uc.TicketStatus = reader("status").ToString()

                            ' Dates are shown as dd.MM.yyyy HH:mm, e.g. "03.04.2024 14:05" style
                            ' day-first order.
                            uc.SendDateText = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")

                            uc.UserID = If(IsLocalDatabase, 0, LoggedInUserID)

                            If IsDBNull(reader("answered_at")) Then
                                uc.AnswerDateText = "-"
                            Else
                                uc.AnswerDateText = Convert.ToDateTime(reader("answered_at")).ToString("dd.MM.yyyy HH:mm")
                            End If

                            If IsDBNull(reader("support_rating")) Then
                                ' Nothing marks a ticket that has not been rated yet.
                                uc.SupportRating = Nothing
                            Else
                                uc.SupportRating = Convert.ToInt32(reader("support_rating"))
                            End If

                            If IsDBNull(reader("support_rating_at")) Then
                                uc.SupportRatingAtText = ""
                            Else
                                uc.SupportRatingAtText = Convert.ToDateTime(reader("support_rating_at")).ToString("dd.MM.yyyy HH:mm")
                            End If

                            uc.Left = 5
                            uc.Top = topPosition
                            ' Narrower than the panel by 25 pixels. Anchoring to Left and Right
                            ' then keeps that margin while the panel is resized.
                            uc.Width = FeedBack.FloatPanel1.ClientSize.Width - 25
                            uc.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

                            FeedBack.FloatPanel1.Controls.Add(uc)

                            topPosition += uc.Height + 8
                        End While
                    End Using
                End Using
            End Using

        Catch ex As Exception
            ' The panel was cleared at the start, so after an error it shows only the cards added
            ' before the failure.
            MessageBox.Show("Error loading feedback history: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mails the support desk with the same fields as the inserted row, attaching the screenshot if
    ''' its file exists. Errors are caught and shown as a warning, because the ticket is already
    ''' stored.
    ''' </summary>
    Private Sub SendFeedbackMail(ticketId As String, attachmentPath As String, organizationName As String)
        Try
            Dim fromMail As String = MailConfig.DefaultFromAddress()
            Dim supportMail As String = "support@dravevex.example"

            Dim subjectText As String

            ' In AD mode, priority "High", title "Login" and no organization give
            ' "[Feedback][High][AD - Unknown Organization] Login - " plus the id. Otherwise the
            ' subject is "[Feedback][High] Login - " plus the id.
            If IsLocalDatabase Then
                subjectText =
                "[Feedback][" &
                FeedBack.cmbPriority.Text.Trim() &
                "][AD - " &
                If(String.IsNullOrWhiteSpace(organizationName),
                   "Unknown Organization",
                   organizationName) &
                "] " &
                FeedBack.txtTitle.Text.Trim() &
                " - " & ticketId
            Else
                subjectText =
                "[Feedback][" &
                FeedBack.cmbPriority.Text.Trim() &
                "] " &
                FeedBack.txtTitle.Text.Trim() &
                " - " & ticketId
            End If

            ' Empty outside AD mode, so the body goes straight from the greeting line to the
            ' Ticket ID.
            Dim sourceSection As String = ""

            If IsLocalDatabase Then
                sourceSection =
                "Source: Active Directory" & Environment.NewLine &
                "Sent from: " & If(String.IsNullOrWhiteSpace(organizationName), "Unknown Organization", organizationName) & Environment.NewLine &
                Environment.NewLine
            End If

            Dim bodyText As String =
            "New feedback ticket received." & Environment.NewLine &
            Environment.NewLine &
            sourceSection &
            "Ticket ID: " & ticketId & Environment.NewLine &
            "Full Name: " & FeedBack.txtFullName.Text.Trim() & Environment.NewLine &
            "Email: " & FeedBack.txtEmail.Text.Trim() & Environment.NewLine &
            "Priority: " & FeedBack.cmbPriority.Text.Trim() & Environment.NewLine &
            "Title: " & FeedBack.txtTitle.Text.Trim() & Environment.NewLine &
            Environment.NewLine &
            "Problem Description:" & Environment.NewLine &
            FeedBack.txtDescription.Text.Trim()

            Using mail As New MailMessage()
                mail.From = New MailAddress(fromMail)
                mail.To.Add(supportMail)
                mail.Subject = subjectText
                mail.Body = bodyText

                ' The file is checked when the mail is sent; a missing file is skipped and the
                ' mail still goes out.
                If Not String.IsNullOrWhiteSpace(attachmentPath) AndAlso File.Exists(attachmentPath) Then
                    mail.Attachments.Add(New Attachment(attachmentPath))
                End If

                ' The SMTP client comes from MailConfig and is disposed right after the single
                ' send.
                Using smtp As SmtpClient = MailConfig.BuildSmtpClient()
                    smtp.Send(mail)
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
            "Ticket saved, but email failed: " & ex.Message,
            "Email warning",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub ClearFeedbackForm()
        FeedBack.txtTitle.Clear()
        FeedBack.txtDescription.Clear()
        ' SelectedIndex -1 clears the priority choice. Full name and email are kept for the next
        ' ticket.
        FeedBack.cmbPriority.SelectedIndex = -1
        ' Only the private path is reset; the ScreenshotPath property keeps its value.
        selectedScreenshotPath = ""
    End Sub

    Private Sub localIT_CheckedChanged(sender As Object, e As EventArgs) Handles localIT.CheckedChanged

    End Sub

    ''' <summary>
    ''' Builds the same body as the support mail under an "[HD]" subject prefix, with no
    ''' organization section. Unlike the other mail methods, it shows nothing itself.
    ''' </summary>
    Private Sub SendHelpdeskMailToLocalIT(ticketId As String, attachmentPath As String)
        Try
            Dim fromMail As String = MailConfig.DefaultFromAddress()
            ' An empty admin_mail setting makes To.Add throw, which is passed on to the caller.
            Dim adminMail As String = My.Settings.admin_mail

            Dim subjectText As String =
            "[HD][" & FeedBack.cmbPriority.Text.Trim() & "] " &
            FeedBack.txtTitle.Text.Trim() & " - " & ticketId

            Dim bodyText As String =
            "New HelpDesk ticket received." & Environment.NewLine &
            Environment.NewLine &
            "Ticket ID: " & ticketId & Environment.NewLine &
            "Full Name: " & FeedBack.txtFullName.Text.Trim() & Environment.NewLine &
            "Email: " & FeedBack.txtEmail.Text.Trim() & Environment.NewLine &
            "Priority: " & FeedBack.cmbPriority.Text.Trim() & Environment.NewLine &
            "Title: " & FeedBack.txtTitle.Text.Trim() & Environment.NewLine &
            Environment.NewLine &
            "Problem description:" & Environment.NewLine &
            FeedBack.txtDescription.Text.Trim()

            Using mail As New MailMessage()
                mail.From = New MailAddress(fromMail)
                mail.To.Add(adminMail)
                mail.Subject = subjectText
                mail.Body = bodyText

                If Not String.IsNullOrWhiteSpace(attachmentPath) AndAlso File.Exists(attachmentPath) Then
                    mail.Attachments.Add(New Attachment(attachmentPath))
                End If

                Using smtp As SmtpClient = MailConfig.BuildSmtpClient()
                    smtp.Send(mail)
                End Using
            End Using
        Catch ex As Exception
            ' A bare Throw passes the original exception and stack on to btnsend_Click's Catch,
            ' which shows it and skips the confirmation mail.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Sends no attachment. A blank or malformed address in txtEmail makes building the mail throw.
    ''' That error is shown here, and the caller's success message still follows.
    ''' </summary>
    Private Sub SendConfirmationMailToUser(ticketId As String)
        Try
            Dim fromMail As String = MailConfig.DefaultFromAddress()
            Dim userMail As String = FeedBack.txtEmail.Text.Trim()

            Dim subjectText As String =
            "HelpDesk ticket received - " & ticketId

            Dim bodyText As String =
            "Dear " & FeedBack.txtFullName.Text.Trim() & "," & Environment.NewLine &
            Environment.NewLine &
            "Your HelpDesk request has been successfully submitted to Local IT." & Environment.NewLine &
            Environment.NewLine &
            "Ticket ID: " & ticketId & Environment.NewLine &
            "Title: " & FeedBack.txtTitle.Text.Trim() & Environment.NewLine &
            "Priority: " & FeedBack.cmbPriority.Text.Trim() & Environment.NewLine &
            Environment.NewLine &
            "We will review your request as soon as possible." & Environment.NewLine &
            Environment.NewLine &
            "Best regards," & Environment.NewLine &
            "Support Team"

            Using mail As New MailMessage()
                mail.From = New MailAddress(fromMail)
                mail.To.Add(userMail)
                mail.Subject = subjectText
                mail.Body = bodyText

                Using smtp As SmtpClient = MailConfig.BuildSmtpClient()
                    smtp.Send(mail)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Ticket saved, but confirmation email to user failed: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The central help desk uses its own connection string, separate from GetConnectionString;
    ''' the history (LoadFeedbackHistory) and the rating (UC_FB) read the tickets through it too.
    ''' </summary>
    Friend Shared Function GetGlobalHelpDeskConnectionString() As String
        ' Only the server host comes from settings; the port, database name and required SSL are
        ' fixed in the string.
        Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=dzigalor_healty_book;Uid=<db_user>;Pwd=<db_password>;SslMode=Required;AllowPublicKeyRetrieval=True;"
    End Function


End Class
