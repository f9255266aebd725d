' Loads one health book's sanitary examinations into the form and sends a plain-text status email
' about a sanitary book. loadresult fills both examination combo boxes and the medical assessment
' lists from sanitary_examinations, then awaits LoadMicrobiologyRows. LoadMicrobiologyRows reads
' each examination's joined microbiology row and adds four UC_MicrobiologyRow controls per
' examination to flpMicrobiology. The two tab label handlers swap panel visibility and, on the
' first visit to each view, reload through LoadResultSmoothAsync, which the shared isLoading flag
' guards. SendSanitaryStatusEmail builds its text from the four results and sends it with the SMTP
' client from MailConfig.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
Imports iTextSharp.text.log
Imports System.Data.Common

Partial Public Class SanitaryExaminationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Throws when the SMTP settings lack a host and lets send errors out, so callers must handle
    ''' both. fitnessDb is only checked when allNegative is True, and only the exact "FIT" adds the
    ''' fitness line. The expiry date is printed whether the book is valid or not.
    ''' </summary>
    Private Sub SendSanitaryStatusEmail(recipientEmail As String, employeeName As String, allNegative As Boolean, fitnessDb As String, nose As String, throat As String, stool As String, parasites As String, restrictionUntil As Date?, bookEndDate As Date, medicalNotes As String)
        Dim subject As String
        Dim body As String
        ' The "marked as" date in the body is today, the day the mail is built, not an examination
        ' date, formatted like 05.03.2024.
        Dim examinationDate As String = Date.Today.ToString("dd.MM.yyyy")

        If allNegative Then
            subject = "Sanitary book - examination completed"
            body = $"Your sanitary book was marked as VALID on {examinationDate}." & System.Environment.NewLine &
               System.Environment.NewLine &
               "All required microbiological test results are negative."
            If fitnessDb = "FIT" Then
                body &= System.Environment.NewLine & "You are medically fit for work."
            End If
        Else
            subject = "Sanitary book - medical examination result"
            body = $"Your sanitary book was marked as INVALID on {examinationDate}." & System.Environment.NewLine &
               System.Environment.NewLine &
               If({nose, throat, stool, parasites}.All(Function(r) r.Equals("Negative", StringComparison.OrdinalIgnoreCase)),
                  "All required microbiological test results are negative, but the medical assessment does not clear you for work.",
                  "One or more required microbiological test results are not negative.")
            ' A restriction date gives a concrete return date; without one the text names the
            ' conditions for reassessment instead.
            If restrictionUntil.HasValue Then
                body &= System.Environment.NewLine & System.Environment.NewLine &
                    "You are not cleared for work until: " & restrictionUntil.Value.ToString("dd.MM.yyyy")
            Else
                body &= System.Environment.NewLine & System.Environment.NewLine &
                    "You are not cleared for work until all required microbiological results are negative and your medical status is reassessed."
            End If
        End If

        ' The four results are printed exactly as passed, so an empty result leaves its label with
        ' nothing after it; GetResultForText is not applied here.
        Dim fullBody As String =
    "Dear " & employeeName & "," & System.Environment.NewLine & System.Environment.NewLine &
    body & System.Environment.NewLine &
    System.Environment.NewLine &
    "MICROBIOLOGICAL TEST RESULTS" & System.Environment.NewLine &
    "----------------------------------------" & System.Environment.NewLine &
    "Nose swab: " & nose & System.Environment.NewLine &
    "Throat swab: " & throat & System.Environment.NewLine &
    "Stool culture: " & stool & System.Environment.NewLine &
    "Stool parasites: " & parasites & System.Environment.NewLine &
    "----------------------------------------" & System.Environment.NewLine &
    System.Environment.NewLine &
    "Sanitary book valid until: " & bookEndDate.ToString("dd.MM.yyyy") & System.Environment.NewLine &
    System.Environment.NewLine &
    "This is an automatically generated notification." & System.Environment.NewLine &
    "Please contact your responsible medical or sanitary service if you have any questions."

        Using mail As New System.Net.Mail.MailMessage()
            ' MailAddress and To.Add throw on a malformed sender or recipient address, before any
            ' SMTP connection is made.
            mail.From = New System.Net.Mail.MailAddress(MailConfig.DefaultFromAddress(), "Sanitary Book")
            mail.To.Add(recipientEmail)
            mail.Subject = subject
            mail.Body = fullBody
            mail.IsBodyHtml = False

            ' The SMTP settings of the settings screen, as the other mail senders use them.
            Using smtp As System.Net.Mail.SmtpClient = MailConfig.BuildSmtpClient()
                ' Send is synchronous and blocks the calling thread until the server answers; the
                ' nested Using blocks then dispose the client and the message.
                smtp.Send(mail)
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Pairs an examination id with its label; the ToString override makes combo boxes show the
    ''' label while SelectedItem still carries the id.
    ''' </summary>
    Private Class ExaminationItem
        Public Property Id As Integer
        Public Property DisplayText As String

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>
    ''' One joined examination row holding a protocol and a result for each of the four tests, later
    ''' split into four display rows.
    ''' </summary>
    Private Class MicrobiologyRowData
        Public ExaminationId As Integer
        Public ExaminationDate As Date
        Public NoseProtocol As String
        Public NoseResult As String
        Public ThroatProtocol As String
        Public ThroatResult As String
        Public StoolCultureProtocol As String
        Public StoolCultureResult As String
        Public ParasitesProtocol As String
        Public ParasitesResult As String
    End Class

    ''' <summary>
    ''' Reads every microbiology row of HealthBookId into memory first, then rebuilds
    ''' flpMicrobiology; errors are shown in a message box, not thrown to the caller.
    ''' </summary>
    Private Async Function LoadMicrobiologyRows() As Task

        ' A zero or negative id means no book is loaded, so the panel keeps whatever rows it
        ' already has.
        If HealthBookId <= 0 Then Exit Function

        Dim connStr As String = GetConnectionString()
        Dim microRows As New List(Of MicrobiologyRowData)

        Try
            Using conn As New MySqlConnection(connStr)
                Await conn.OpenAsync()

                ' The inner join drops examinations that have no sanitary_microbiology row, and an
                ' examination with several such rows appears once per row. Newest first, with id
                ' descending breaking ties on the same date, the same order loadresult uses.
                Dim q As String =
                "SELECT
                    se.id,
                    se.examination_date,
                    se.protocol_number,
                    se.institution_name,
                    se.notes,

                    sm.nose_protocol,
                    sm.nose_result,

                    sm.throat_protocol,
                    sm.throat_result,

                    sm.stool_culture_protocol,
                    sm.stool_culture_result,

                    sm.parasites_protocol,
                    sm.parasites_result

                 FROM sanitary_examinations se

                 INNER JOIN sanitary_microbiology sm
                    ON sm.examination_id = se.id

                 WHERE se.health_book_id = @hb

                 ORDER BY se.examination_date DESC,
                          se.id DESC;"


                Using cmd As New MySqlCommand(q, conn)

                    cmd.Parameters.AddWithValue("@hb", HealthBookId)

                    ' ExecuteReaderAsync returns a DbDataReader, hence the cast to the MySQL
                    ' reader.
                    Using rd As MySqlDataReader = CType(Await cmd.ExecuteReaderAsync(), MySqlDataReader)

                        Do While Await rd.ReadAsync()

                            Dim item As New MicrobiologyRowData()

                            item.ExaminationId = Convert.ToInt32(rd("id"))
                            item.ExaminationDate = Convert.ToDateTime(rd("examination_date"))

                            ' ToString on a NULL column gives an empty string, so a missing
                            ' protocol or result becomes "" rather than failing; only id and date
                            ' must be non-null to convert.
                            item.NoseProtocol = rd("nose_protocol").ToString()
                            item.NoseResult = rd("nose_result").ToString()

                            item.ThroatProtocol = rd("throat_protocol").ToString()
                            item.ThroatResult = rd("throat_result").ToString()

                            item.StoolCultureProtocol = rd("stool_culture_protocol").ToString()
                            item.StoolCultureResult = rd("stool_culture_result").ToString()

                            item.ParasitesProtocol = rd("parasites_protocol").ToString()
                            item.ParasitesResult = rd("parasites_result").ToString()

                            ' Because rows are buffered before the panel is touched, a failure
                            ' while reading leaves the previously shown rows in place.
                            microRows.Add(item)

                        Loop

                    End Using
                End Using
            End Using


            ' Layout is suspended while many controls are added; the Finally resumes it even if
            ' adding throws, otherwise the panel would stay suspended.
            flpMicrobiology.SuspendLayout()
            Try

                flpMicrobiology.Controls.Clear()

                For Each item In microRows

                    ' Four rows per examination in a fixed order, so two examinations give eight
                    ' rows with the newest examination's four first.
                    AddMicrobiologyRowFromDatabase(
                    "Nose swab",
                    item.NoseProtocol,
                    item.NoseResult,
                    item.ExaminationId,
                    item.ExaminationDate)

                    AddMicrobiologyRowFromDatabase(
                    "Throat swab",
                    item.ThroatProtocol,
                    item.ThroatResult,
                    item.ExaminationId,
                    item.ExaminationDate
                )

                    AddMicrobiologyRowFromDatabase(
                    "Stool culture",
                    item.StoolCultureProtocol,
                    item.StoolCultureResult,
                    item.ExaminationId,
                    item.ExaminationDate
                )

                    AddMicrobiologyRowFromDatabase(
                    "Stool parasites",
                    item.ParasitesProtocol,
                    item.ParasitesResult,
                    item.ExaminationId,
                    item.ExaminationDate
                )

                Next

            Finally
                flpMicrobiology.ResumeLayout(True)
            End Try

        Catch ex As Exception
            MessageBox.Show(
            "Error loading microbiological examinations:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' One microbiology row; the examination id goes into Tag for cmbMicrobiologyFilter and the
    ''' examination date into the name, since the row has no date column.
    ''' </summary>
    Private Sub AddMicrobiologyRowFromDatabase(examinationName As String, protocol As String, result As String, examId As Integer, examDate As Date)
        ' For a test on 5 March 2024 the name reads "Stool culture - 05.03.2024." including the
        ' trailing dot; Tag holds the examination id as a boxed Integer.
        Dim row As New UC_MicrobiologyRow() With {
            .ExaminationName = examinationName & " - " & examDate.ToString("dd.MM.yyyy."),
            .ProtocolNumber = protocol,
            .ResultValue = result,
            .Tag = examId
        }

        ' same width as the clinical rows
        row.Width = flpMicrobiology.ClientSize.Width - 5
        ' Only a 3-pixel bottom margin, so rows stack closely.
        row.Margin = New Padding(0, 0, 0, 3)

        flpMicrobiology.Controls.Add(row)
    End Sub

    ''' <summary>
    ''' Reloads everything shown for HealthBookId: the examination lists (item 0 of the microbiology
    ''' filter shows all rows), the medical assessment lists and the microbiology rows. Errors are
    ''' shown, not thrown; the microbiology rows fill in after the first await.
    ''' </summary>
    Private Async Sub loadresult()
        Try
            ' Both lists are cleared so repeated calls do not duplicate entries; because "All
            ' examinations" is re-added first, the examination at index i of cmbExamination sits
            ' at index i + 1 of the filter.
            cmbExamination.Items.Clear()
            cmbMicrobiologyFilter.Items.Clear()
            cmbMicrobiologyFilter.Items.Add("All examinations")

            Using conn As New MySqlConnection(GetConnectionString())
                ' Open and ExecuteReader here are synchronous and run on the calling UI thread,
                ' unlike the async reads in LoadMicrobiologyRows.
                conn.Open()

                Using cmd As New MySqlCommand(
                    "SELECT id, examination_date, protocol_number
                     FROM sanitary_examinations
                     WHERE health_book_id = @hb
                     ORDER BY examination_date DESC, id DESC;", conn)
                    cmd.Parameters.AddWithValue("@hb", HealthBookId)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim item As New ExaminationItem() With {
                                .Id = Convert.ToInt32(reader("id")),
                                .DisplayText =
                                    Convert.ToDateTime(reader("examination_date")).ToString("dd.MM.yyyy.") &
                                    " - Protocol " &
                                    reader("protocol_number").ToString()
                            }

                            cmbExamination.Items.Add(item)
                            ' The same ExaminationItem instance is placed in both combo boxes.
                            cmbMicrobiologyFilter.Items.Add(item)
                        End While
                    End Using
                End Using
            End Using

            cmbMicrobiologyFilter.SelectedIndex = 0
            ' Selecting the newest examination loads its clinical findings.
            If cmbExamination.Items.Count > 0 Then
                cmbExamination.SelectedIndex = 0
            End If

            ' These run only when the examination query succeeded, since an exception above jumps
            ' straight to the Catch.
            LoadMedicalExaminations()
            LoadFitnessStatus()
        Catch ex As Exception
            MessageBox.Show(
            "Error loading examinations:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try

        ' This sits outside the Try, so microbiology rows still load after an examination error;
        ' LoadMicrobiologyRows catches its own errors. As an Async Sub, loadresult hands control
        ' back to its caller at this await.
        Await LoadMicrobiologyRows()
    End Sub

    ''' <summary>
    ''' Normalises a result for display: null, empty or blank gives "No result", and "  Negative "
    ''' gives "Negative".
    ''' </summary>
    Private Function GetResultForText(result As String) As String
        If String.IsNullOrWhiteSpace(result) Then
            Return "No result"
        End If

        Return result.Trim()
    End Function

    ''' <summary>
    ''' Switches to the clinical findings view: shows its panel, t2 and the add button, hides the
    ''' other panels and Guna2Button1, and places the other two buttons.
    ''' </summary>
    Private Async Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

        SuspendLayout()

        Clinical_Findingspanel.Visible = True
        tab1.Visible = False
        t2.Visible = True

        Panel2.Visible = False
        t3.Visible = False

        MICROBIOLOGICALpanel.Visible = False

        Me.clinicaladdbtn.Visible = True

        Guna2Button1.Visible = False
        ' The same button positions are set in both tab handlers, so switching views never shifts
        ' these two buttons.
        Me.Guna2Button2.Location = New Point(401, 12)
        Me.Guna2Button3.Location = New Point(585, 12)

        ResumeLayout(True)

        ' 👉 Допуснува UI да го оживее преодот
        Await Task.Delay(1)

        ' 👉 Вчитувај дополнително (без да блокира)
        If Not clinicalLoaded Then
            ' The flag is set after LoadResultSmoothAsync returns, including when it returned at
            ' once because another load was running, so a later visit does not retry.
            Await LoadResultSmoothAsync()
            clinicalLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Switches back to the first view: shows tab1 and Guna2Button1 and hides the clinical,
    ''' microbiology and other panels and the add button.
    ''' </summary>
    Private Async Sub Label43_Click(sender As Object, e As EventArgs) Handles Label43.Click

        SuspendLayout()

        tab1.Visible = True
        t2.Visible = False
        Panel2.Visible = False
        Clinical_Findingspanel.Visible = False
        t3.Visible = False
        MICROBIOLOGICALpanel.Visible = False

        Me.clinicaladdbtn.Visible = False

        Guna2Button1.Visible = True

        Me.Guna2Button2.Location = New Point(401, 12)
        Me.Guna2Button3.Location = New Point(585, 12)


        ResumeLayout(True)

        ' 👉 Допуснува UI да го оживее преодот
        Await Task.Delay(1)

        ' 👉 Вчитувај дополнително (без да блокира)
        If Not tab1Loaded Then
            ' tab1Loaded is separate from clinicalLoaded, so the first visit to each view triggers
            ' its own reload.
            Await LoadResultSmoothAsync()
            tab1Loaded = True
        End If
    End Sub

    ''' <summary>
    ''' Wraps loadresult with a wait cursor and a re-entry guard.
    ''' </summary>
    Private Async Function LoadResultSmoothAsync() As Task
        ' While a load is in progress, further calls return at once without waiting for it.
        If isLoading Then Return
        isLoading = True

        Try
            Cursor = Cursors.WaitCursor
            ' The short delay yields to the message loop so the wait cursor is shown before the
            ' synchronous database work starts.
            Await Task.Delay(10)
            ' loadresult is an Async Sub and cannot be awaited: the call returns at its first
            ' incomplete await, so the Finally can restore the cursor and clear isLoading while
            ' the microbiology rows are still loading.
            loadresult()
        Finally
            Cursor = Cursors.Default
            isLoading = False
        End Try
    End Function

End Class
