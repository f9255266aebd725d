' Handles the dashboard's output features: expiry notices, reports, CSV and PDF exports, printing,
' logout and the local list refresh. SendExpirationEmails takes users expiring within 30 days,
' mails each one, has CreateExpirationPDF write a report, and mails that report to the admin
' address, all over one SMTP client. ExportToCsv dumps the health_books table to a file.
' print_btn_Click and printDoc_PrintPage print the card held in currentlySelected, and
' edit_btn_Click with ExportSelectedUserToPdf export that card to PDF. RefreshLocalFromSession
' marks past-due local rows as expired and rebuilds the sqldatabaselist cards in database_load,
' which other handlers then filter, print or export.
Imports MySql.Data.MySqlClient
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Management
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.html.simpleparser
Imports System.Text.RegularExpressions

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ' --- Selection helper ---

    Private Sub SendExpirationEmails()
        ' The result may be Nothing or empty. Either case shows the info box and returns before
        ' MailConfig.BuildSmtpClient is called, so no mail and no PDF report are produced.
        Dim expiringSoon = GetUsersExpiringIn30Days()
        If expiringSoon Is Nothing OrElse expiringSoon.Count = 0 Then
            Dim lang = My.Settings.Language

            MessageBox.Show(
                If(lang = "sr",
               "No users expiring within the next 30 days",
               "No users expiring within the next 30 days."),
                "Info",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )
            Return
        End If

        Dim generatedPdfPath As String = Nothing

        ' One SmtpClient serves every user mail and the admin mail. It is disposed when this Using
        ' ends, after the admin send.
        Using mailClient = MailConfig.BuildSmtpClient()

            ' --- Mail for users ---
            For Each user In expiringSoon
                ' The Try wraps one user at a time, so a malformed address or an SMTP error is
                ' logged for that user and the loop goes on to the next user.
                Try
                    ' This is only a quick filter: non-blank and containing "@". An address such
                    ' as "a@" passes here, so mail.To.Add throws a FormatException, which the
                    ' Catch below logs.
                    If String.IsNullOrWhiteSpace(user.Email) OrElse Not user.Email.Contains("@") Then
                        ' log_list is checked before every write in this method, so sending still
                        ' runs when the list does not exist.
                        If log_list IsNot Nothing Then
                            log_list.Items.Add($"⚠️ [SKIP sending] User: {user.FirstName} {user.LastName} - Email not valid.")
                        End If
                        Continue For
                    End If

                    ' Each message is disposed right after its send, so no MailMessage outlives
                    ' its loop pass.
                    Using mail As New MailMessage()
                        mail.From = New MailAddress(MailConfig.DefaultFromAddress())
                        mail.To.Add(user.Email)

                        ' In "sr" mode the CustomSanitaryMessage setting replaces the text after
                        ' the greeting. If that setting is empty or only whitespace after Trim,
                        ' the built-in text with the expiry date is used instead.
                        If My.Settings.Language = "sr" Then
                            Dim customMsgSr = My.Settings.CustomSanitaryMessage.Trim()
                            If customMsgSr = String.Empty Then
                                customMsgSr = $"Your sanitary booklet will expire on {user.EndDate:yyyy-MM-dd}." & vbCrLf _
                                          & "Please make sure to renew it on time. Contact your supervisor for more details."
                            End If

                            mail.Subject = "Sanitary Booklet Expiry Notification"

                            ' A blank line separates the greeting from the message here, while the
                            ' other language branch puts the date text on the line directly after
                            ' the greeting.
                            mail.Body =
                            $"Dear {user.FirstName} {user.LastName}," & vbCrLf & vbCrLf & customMsgSr
                        Else
                            mail.Subject = "Sanitary Booklet Expiry Notification"

                            mail.Body =
                                $"Dear {user.FirstName} {user.LastName}," & vbCrLf &
                                $"Your sanitary booklet will expire on {user.EndDate:yyyy-MM-dd}." & vbCrLf &
                               "Please make sure to renew it on time. Contact your supervisor for more details."
                        End If
                        ' Send is synchronous, so the form stays busy until every user message and
                        ' the admin mail have been handed over.
                        mailClient.Send(mail)
                    End Using
                    ' The SEND entry is written only when Send returned without throwing.
                    If log_list IsNot Nothing Then
                        log_list.Items.Add($"✅ [SEND] {user.FirstName} {user.LastName} - {user.Email}")
                    End If
                Catch ex As Exception
                    If log_list IsNot Nothing Then
                        log_list.Items.Add($"❌ Error sending email: {user.FirstName} {user.LastName} - {user.Email} ({ex.Message})")
                    End If
                End Try
            Next

            ' --- Create PDF report ---
            generatedPdfPath = CreateExpirationPDF(expiringSoon)

            ' --- Mail to admin with attachment ---
            Try
                ' The admin report is built after the user loop and lists every expiring user,
                ' including those whose mail was skipped or failed. If the PDF could not be
                ' created, generatedPdfPath is Nothing, the Attachment constructor throws, and
                ' the failure is logged like a user's.
                Using adminMail As New MailMessage()
                    adminMail.From = New MailAddress(MailConfig.DefaultFromAddress())
                    adminMail.To.Add(My.Settings.admin_mail)
                    adminMail.Subject = "List of users whose sanitary booklet expires within the next 30 days"
                    adminMail.Body = $"Total users: {expiringSoon.Count}" & vbCrLf &
                                     "Details are in the attached PDF file."

                    ' The Attachment keeps the report file open until adminMail is disposed at End
                    ' Using. The next run overwrites that same file.
                    adminMail.Attachments.Add(New Attachment(generatedPdfPath))
                    mailClient.Send(adminMail)

                End Using
            Catch ex As Exception
                If log_list IsNot Nothing Then
                    log_list.Items.Add("❌ Failed to send expiration PDF to administrator: " & ex.Message)
                End If
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Builds a two-column log row: status in the first column, message as a sub-item. ForeColor
    ''' colours the row, which sub-items follow while they use the item's style.
    ''' </summary>
    Private Sub AddLogItem(status As String, message As String, color As System.Drawing.Color)
        Dim item As New ListViewItem(status)
        item.SubItems.Add(message)
        item.ForeColor = color
        log_list.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Writes the report to a fixed file name in the application's startup folder. FileMode.Create
    ''' overwrites the previous report on each run. Returns the full path, or Nothing after showing
    ''' a warning if any step throws.
    ''' </summary>
    Private Function CreateExpirationPDF(users As List(Of ExpiringUser)) As String
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "Expiring_Users_Report.pdf")

            Dim doc As New iTextSharp.text.Document()
            ' The FileStream is handed to the PdfWriter, and closing the document below closes the
            ' writer and its stream.
            iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New FileStream(filePath, FileMode.Create))

            doc.Open()

            If My.Settings.Language = "sr" Then
                doc.Add(New iTextSharp.text.Paragraph("List of users with upcoming sanitary booklet expirations:"))
            Else
                doc.Add(New iTextSharp.text.Paragraph("List of users with upcoming sanitary booklet expirations:"))
            End If


            ' A paragraph holding one space gives an empty line between the heading and the list.
            doc.Add(New iTextSharp.text.Paragraph(" "))

            ' One line per user, in the same order used for the mails. Example line: "First Last -
            ' expires: " followed by the date as yyyy-MM-dd.
            For Each u In users
                doc.Add(New iTextSharp.text.Paragraph($"{u.FirstName} {u.LastName} - expires: {u.EndDate:yyyy-MM-dd}"))
            Next

            doc.Close()

            Return filePath
        Catch
            ' The Catch has no variable, so every failure type gets this same box and then falls
            ' through to Return Nothing.
            MsgBox("Another process is running, please restart application.", MsgBoxStyle.Exclamation, "Mail report warning")
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' The log controls are revealed only after SendExpirationEmails returns, so the user sees the
    ''' complete log of sends and failures at once.
    ''' </summary>
    Private Sub btnSendNotifications_Click(sender As Object, e As EventArgs) Handles btnSendNotifications.Click
        SendExpirationEmails()
        log_list.Visible = True
        log_close_btn.Visible = True
        download_log.Visible = True
        sharelog.Visible = True
        clearlog.Visible = True
    End Sub

    ''' <summary>
    ''' Hides exactly the five controls that btnSendNotifications_Click shows.
    ''' </summary>
    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles log_close_btn.Click
        log_list.Visible = False
        log_close_btn.Visible = False
        download_log.Visible = False
        sharelog.Visible = False
        clearlog.Visible = False

    End Sub

    Private Sub guna2Panel5_Paint(sender As Object, e As PaintEventArgs) Handles guna2Panel5.Paint

    End Sub

    Private Function IsValidEmail(email As String) As Boolean
        Dim emailPattern As String = "^[\w\.-]+@[\w\.-]+\.\w+$"
        Return Regex.IsMatch(email, emailPattern)
    End Function


    ''' <summary>
    ''' The status comparison is exact and case-sensitive, so "expire" does not match "Expire".
    ''' Controls in database_load that are not sqldatabaselist cards keep their visibility.
    ''' UpdateTotalCount runs before the visibility loop.
    ''' </summary>
    Private Sub ShowEmployeesByStatus(desiredStatus As String)
        UpdateTotalCount() ' Ažuriraj ukupan broj

        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                Dim leader As sqldatabaselist = DirectCast(ctrl, sqldatabaselist)
                If leader.status = desiredStatus Then
                    leader.Visible = True
                Else
                    leader.Visible = False
                End If
            End If
        Next
    End Sub
    Private Sub UpdateTotalCount()
        Dim visibleCount = database_load.Controls.OfType(Of sqldatabaselist)().Count(Function(c) c.Visible)

    End Sub


    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub


    ''' <summary>
    ''' Logout: after a Yes confirmation, clears this user's device_id, resets the Module1 session
    ''' fields, closes the other forms and restarts the application. A No answer leaves everything
    ''' untouched.
    ''' </summary>
    Private Sub guna2Button7_Click(sender As Object, e As EventArgs) Handles guna2Button7.Click
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim list As New List(Of ExpiringUser)()
        Dim connStr As String = GetConnectionString()
        If MessageBox.Show("Do you want to log out?", "Log out", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Try

                Using conn As New MySqlConnection(connStr)

                    conn.Open()


                    ' The parameterised WHERE changes only the row of Module1.LoggedInUserID.
                    Dim updateQuery As String = "UPDATE users SET device_id=NULL WHERE id=@userId"
                    Using cmd As New MySqlCommand(updateQuery, conn)

                        cmd.Parameters.AddWithValue("@userId", Module1.LoggedInUserID)

                        cmd.ExecuteNonQuery()
                    End Using
                End Using

            Catch ex As Exception

                MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)


            End Try
            ' These resets sit after the Try, so they run even when the UPDATE failed and its
            ' error box was shown.
            Module1.LoggedInUserID = 0
            Module1.LoggedInFullName = ""
            Module1.LoggedInProfilePicture = Nothing


            Dim loginForm = New Form1()
            loginForm.Show()

            ProfilView.Close()
            Settings.Close()
            Activation.Close()
            Add_Employee.Close()
            EditEmployeeForm.Close()

            ' Application.Restart shuts down this instance, including the Form1 just shown, and
            ' starts a new process.
            Application.Restart()

        End If

    End Sub


    ''' <summary>
    ''' Hides the dashboard by making it transparent and minimising it, not by closing it, so its
    ''' state is kept while Activation is open.
    ''' </summary>
    Private Sub Guna2Button1_Click_2(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Activation.Show()
        Opacity = 0
        WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' Same behaviour as Guna2Button1_Click_2, reached from the link label.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3ed.LinkClicked
        Activation.Show()
        Opacity = 0
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub linkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel2da.LinkClicked
        AdminPanel.Show(Me)
    End Sub

    ''' <summary>
    ''' Despite the method name, this starts the CSV export. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub mail_btn_Click(sender As Object, e As EventArgs) Handles csf_btn.Click
        Using dialog As New SaveFileDialog
            dialog.Filter = "CSV file|*.csv"
            dialog.Title = "Save as CSV"
            dialog.FileName = "health_books_export.csv"
            If dialog.ShowDialog() = DialogResult.OK Then
                ExportToCsv(dialog.FileName)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Exports every health_books row with no user_id filter, unlike the local refresh. The header
    ''' comes from the reader's column names. Each value is wrapped in quotes with inner quotes
    ''' doubled, so a value say "hi" becomes "say ""hi""". NULL values become "". Dates use the
    ''' current culture's ToString.
    ''' </summary>
    Private Sub ExportToCsv(csvPath As String)
        ' 1) Čitaj postavke konekcije iz registry
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        ' 2) Formiraj connection string
        Dim list As New List(Of ExpiringUser)()
        Dim connStr As String = GetConnectionString()
        Dim query As String =
            "SELECT id, first_name, last_name, start_date, end_date, user_email, status FROM health_books"

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Using cmd As New MySqlCommand(query, conn)
                    Using rdr As MySqlDataReader = cmd.ExecuteReader()
                        ' The writer is opened only after ExecuteReader succeeds, so a failing
                        ' query creates no file. False overwrites an existing file. Encoding.UTF8
                        ' makes the writer emit a byte-order mark first.
                        Using sw As New StreamWriter(csvPath, False, Encoding.UTF8)
                            ' zaglavlje (nazivi kolona)
                            For i As Integer = 0 To rdr.FieldCount - 1
                                sw.Write(rdr.GetName(i))
                                If i < rdr.FieldCount - 1 Then
                                    sw.Write(","c)
                                End If
                            Next
                            sw.WriteLine()

                            ' redovi
                            While rdr.Read()
                                For i As Integer = 0 To rdr.FieldCount - 1
                                    Dim value As String = rdr(i).ToString().Replace("""", """""")
                                    sw.Write("""" & value & """")
                                    If i < rdr.FieldCount - 1 Then
                                        sw.Write(","c)
                                    End If
                                Next
                                sw.WriteLine()
                            End While
                        End Using
                    End Using
                End Using
            End Using


            If My.Settings.Language = "sr" Then
                MessageBox.Show($"Data is saved:: {csvPath}",
                        "Export CSV",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

            Else
                MessageBox.Show($"Data is saved: {csvPath}",
                        "Export CSV",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {ex.Message}",
                        "Error",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub guna2Button6_Click(sender As Object, e As EventArgs) Handles guna2Button6.Click
        Settings.Show()
    End Sub

    ''' <summary>
    ''' The check must run before printing because printDoc_PrintPage reads currentlySelected
    ''' directly. The PrintDialog is bound to printDoc, so the printer chosen there is the one used,
    ''' and Print raises PrintPage.
    ''' </summary>
    Private Sub print_btn_Click(sender As Object, e As EventArgs) Handles print_btn.Click
        If My.Settings.Language = "sr" Then
            If currentlySelected Is Nothing Then
                MessageBox.Show("Please select user for print", "Print", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        Else
            If currentlySelected Is Nothing Then
                MessageBox.Show("Please select user for print.", "Print", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        End If
        ' 2) Otvori dijalog za štampu
        Using dlg As New PrintDialog
            dlg.Document = printDoc
            If dlg.ShowDialog() = DialogResult.OK Then
                printDoc.Print()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Draws one page from the Text of the selected card's controls, so the printout shows exactly
    ''' what the card displays. Fonts are created on each page call and disposed at its end.
    ''' </summary>
    Private Sub printDoc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles printDoc.PrintPage
        Dim g As Graphics = e.Graphics
        Dim titleFont As New Drawing.Font("Arial", 14, FontStyle.Bold)
        Dim regularFont As New Drawing.Font("Arial", 10)
        Dim x As Integer = e.MarginBounds.Left
        Dim y As Integer = e.MarginBounds.Top

        ' 1) Naslov
        If My.Settings.Language = "sr" Then
            g.DrawString("Sanitray book", titleFont, Brushes.Black, x, y)
        Else
            g.DrawString("Sanitray book", titleFont, Brushes.Black, x, y)
        End If
        ' GetHeight returns a Single, and the sum is rounded back to Integer when stored in y. For
        ' example, 22.3 + 20 = 42.3 moves y down 42 units.
        y += titleFont.GetHeight(g) + 20

        ' 2) Linije sa podacima

        If My.Settings.Language = "sr" Then

            g.DrawString("Name: " & currentlySelected.fullname.Text, regularFont, Brushes.Black, x, y)
        Else
            g.DrawString("Name: " & currentlySelected.fullname.Text, regularFont, Brushes.Black, x, y)
        End If

        y += regularFont.GetHeight(g) + 5


        If My.Settings.Language = "sr" Then
            g.DrawString("Start date       : " & currentlySelected.startdata.Text, regularFont, Brushes.Black, x, y)

        Else
            g.DrawString("Start date    : " & currentlySelected.startdata.Text, regularFont, Brushes.Black, x, y)
        End If

        y += regularFont.GetHeight(g) + 5

        If My.Settings.Language = "sr" Then
            g.DrawString("End date          : " & currentlySelected.enddata.Text, regularFont, Brushes.Black, x, y)
        Else
            g.DrawString("End date          : " & currentlySelected.enddata.Text, regularFont, Brushes.Black, x, y)
        End If

        y += regularFont.GetHeight(g) + 5
        g.DrawString("Email         : " & currentlySelected.email.Text, regularFont, Brushes.Black, x, y)
        y += regularFont.GetHeight(g) + 20

        ' 3) Separator linija i placeholder za potpis
        Dim sigY As Integer = e.MarginBounds.Bottom - 50
        g.DrawLine(Pens.Black, x, sigY, x + 200, sigY)
        If My.Settings.Language = "sr" Then
            g.DrawString("Signature", regularFont, Brushes.Black, x, sigY + 5)
        Else
            g.DrawString("Signature", regularFont, Brushes.Black, x, sigY + 5)

        End If

        ' 4) Ends the job (because we use only one page)
        e.HasMorePages = False
        titleFont.Dispose()
        regularFont.Dispose()
    End Sub


    ''' <summary>
    ''' Despite the name, this exports the selected card to PDF. The suggested file name replaces
    ''' spaces with underscores, so "First Last" becomes "First_Last.pdf".
    ''' </summary>
    Private Sub edit_btn_Click(sender As Object, e As EventArgs) Handles edit_btn.Click

        If currentlySelected Is Nothing Then
            MessageBox.Show("Please select user for export.", "Export", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Using dlg As New SaveFileDialog
            dlg.Filter = "PDF file|*.pdf"
            dlg.Title = "Save as PDF document"
            dlg.FileName = currentlySelected.fullname.Text.Replace(" ", "_") & ".pdf"
            If dlg.ShowDialog() = DialogResult.OK Then
                ExportSelectedUserToPdf(dlg.FileName, currentlySelected)
                MessageBox.Show("PDF is created. " & dlg.FileName, "PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Temporarily reduces database_load to the selected card alone so that ExportFlowPanelToPdf
    ''' renders only that card. It then puts every card back and reapplies paging.
    ''' </summary>
    Private Sub ExportSelectedUserToPdf(filePath As String, userCtrl As sqldatabaselist)
        ' 1) Provera: da li je selektovan neki red u FlowLayoutPanelu?
        If currentlySelected Is Nothing Then
            If My.Settings.Language = "sr" Then
                MessageBox.Show("Please select user..", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("Please select user.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            Return
        Else


            Using dlg As New SaveFileDialog
                If My.Settings.Language = "sr" Then
                    dlg.Filter = "PDF file|*.pdf"
                    dlg.Title = "Save as PDF document"
                Else
                    dlg.Filter = "PDF file|*.pdf"
                    dlg.Title = "Save as PDF document"
                End If


                dlg.FileName = currentlySelected.fullname.Text.Replace(" ", "_") & ".pdf"

                ' 3) Prikupljamo sve kontrole tipa sqldatabaselist iz flowPanela
                Dim allCtrls = database_load.Controls.OfType(Of sqldatabaselist)().ToList()

                ' 4) Izolujemo samo currentlySelected: privremeno sklanjamo sve druge
                database_load.Controls.Clear()
                ' The selected card is also in allCtrls, so on restore it returns to its original
                ' position rather than staying on top.
                database_load.Controls.Add(currentlySelected)

                ' 5) Exportujemo tačno ono što vidimo (FlowLayoutPanel + Guna2Panels)
                ' The file edit_btn_Click already asked for.
                ExportFlowPanelToPdf(filePath)

                ' 6) Vraćamo sve kontrole (lista ostaje ista)
                database_load.Controls.Clear()
                ' Cards are re-added in snapshot order, which keeps the original list order.
                For Each ctrl In allCtrls
                    database_load.Controls.Add(ctrl)
                Next

                ' Paging is reapplied after the restore because the panel was rebuilt from the
                ' snapshot.
                ApplyPageSize()


            End Using
            If My.Settings.Language = "sr" Then
                MessageBox.Show("PDF document is created.", "PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("PDF document is created.", "PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If


    End Sub

    Private Sub lbl100_Click(sender As Object, e As EventArgs) Handles lbl100.Click

    End Sub

    ''' <summary>
    ''' Module1.IsLocalDatabase chooses between the session-database rebuild and the global reload.
    ''' </summary>
    Private Sub guna2Button3_Click(sender As Object, e As EventArgs) Handles refresh_btn.Click
        If Module1.IsLocalDatabase Then
            RefreshLocalFromSession()
        Else
            RefreshGlobal()
        End If

    End Sub
    ''' <summary>
    ''' Global counterpart of RefreshLocalFromSession: LoadEmployees reloads the group's list,
    ''' stats, count and page size.
    ''' </summary>
    Private Sub RefreshGlobal()
        LoadEmployees()
    End Sub

    ''' <summary>
    ''' Rebuilds the card list from local rows (user_id = 0). ClearAndDispose empties the panel
    ''' first. The status UPDATE runs before the SELECT so the statuses read are current. One card
    ''' is built per row, soonest end date first, with its events wired. Stats, count and paging
    ''' follow.
    ''' </summary>
    Public Sub RefreshLocalFromSession()
        ClearAndDispose(database_load)

        Dim connStr As String = GetConnectionString()
        If String.IsNullOrWhiteSpace(connStr) Then
            MessageBox.Show("Connection string (Session) don't set.", "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()


                ' Rows with a NULL status are named explicitly because in SQL "NULL <> 'Expire'"
                ' is not true, so without that test those rows would never be marked. Rows already
                ' marked 'Expire' are skipped.
                Using cmdUpd As New MySqlCommand("UPDATE health_books
                   SET status = 'Expire'
                 WHERE user_id = 0
                   AND end_date < CURDATE()
                   AND (status IS NULL OR status <> 'Expire');", conn)
                    cmdUpd.ExecuteNonQuery()
                End Using


                ' In MySQL, NULL end_date values sort first under ASC, so their cards appear above
                ' all dated ones.
                Using cmd As New MySqlCommand("SELECT id, first_name, last_name, start_date, end_date, user_email, status, comment, picture 
                   FROM health_books
                  WHERE user_id = 0
                  ORDER BY end_date ASC;", conn)
                    Using rdr = cmd.ExecuteReader()
                        While rdr.Read()
                            Dim item As New sqldatabaselist()


                            ' NULL text columns become "". NULL dates become Date.MinValue, which
                            ' later shows as empty text and is excluded from the past-due check.
                            Dim fn As String = If(rdr.IsDBNull(rdr.GetOrdinal("first_name")), "", rdr("first_name").ToString())
                            Dim ln As String = If(rdr.IsDBNull(rdr.GetOrdinal("last_name")), "", rdr("last_name").ToString())
                            Dim mail As String = If(rdr.IsDBNull(rdr.GetOrdinal("user_email")), "", rdr("user_email").ToString())
                            Dim st As String = If(rdr.IsDBNull(rdr.GetOrdinal("status")), "", rdr("status").ToString())
                            Dim cm As String = If(rdr.IsDBNull(rdr.GetOrdinal("comment")), "", rdr("comment").ToString())
                            Dim sd As Date = If(rdr.IsDBNull(rdr.GetOrdinal("start_date")), Date.MinValue, CDate(rdr("start_date")))
                            Dim ed As Date = If(rdr.IsDBNull(rdr.GetOrdinal("end_date")), Date.MinValue, CDate(rdr("end_date")))

                            Dim initials As String = ""
                            If fn.Length > 0 Then initials &= fn(0)
                            If ln.Length > 0 Then initials &= ln(0)


                            ' A picture is read as a raw byte array. Without one,
                            ' LoadProfilePicture gets Nothing.
                            If Not rdr.IsDBNull(rdr.GetOrdinal("picture")) Then
                                Dim pic = DirectCast(rdr("picture"), Byte())
                                item.LoadProfilePicture(pic)
                            Else
                                item.LoadProfilePicture(Nothing)
                            End If


                            ' CInt throws if id is NULL, and the Catch then reports the error with
                            ' the cards added so far.
                            item.DatabaseId = CInt(rdr("id"))
                            item.fullname.Text = (fn & " " & ln).Trim()
                            item.startdata.Text = If(sd = Date.MinValue, "", sd.ToString("yyyy-MM-dd"))
                            item.enddata.Text = If(ed = Date.MinValue, "", ed.ToString("yyyy-MM-dd"))
                            item.email.Text = mail
                            item.status = st
                            item.CommentText = cm
                            item.EndDate = ed


                            ' The status panel is orange when the status is "Invalid" in any
                            ' letter case or the end date is before today, and green otherwise.
                            ' Example: status "Active" with yesterday as end date gives orange,
                            ' and a NULL end date with a non-Invalid status gives green.
                            If st.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse
                           (ed <> Date.MinValue AndAlso ed.Date < Date.Today) Then
                                item.statuspanel.FillColor = Color.Orange
                            Else
                                item.statuspanel.FillColor = Color.Green
                            End If


                            ' The warning shows for an "Invalid" status or any non-empty comment,
                            ' including one that is only spaces.
                            If st.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse cm <> "" Then
                                item.picWarning.Visible = True
                                item.lblWarning.Visible = True
                                item.lblWarning.Text = If(My.Settings.Language = "sr", "Please check!", "Please check!")
                            Else
                                item.picWarning.Visible = False
                                item.lblWarning.Visible = False
                                item.lblWarning.Text = ""
                            End If


                            ' Both click handlers are subscribed and run in this order on each
                            ' click. Deleted reloads the whole list through ReloadEmployeeList.
                            AddHandler item.Clicked, AddressOf UserControl_Clicked
                            AddHandler item.Clicked, AddressOf UserControl1_Clicked
                            AddHandler item.Deleted, AddressOf ReloadEmployeeList
                            AddHandler item.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler item.ViewProfileRequested, AddressOf OnViewProfileRequested

                            database_load.Controls.Add(item)
                        End While
                    End Using
                End Using
            End Using


            ' Stats, count and paging run only after every card is added. If the query throws,
            ' these calls are skipped and the panel keeps the cards added before the error.
            UpdateDashboardStatsLocal()
            UpdateTotalCount()
            ApplyPageSize()

        Catch ex As Exception
            MessageBox.Show("Local refresh error: " & ex.Message, "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
