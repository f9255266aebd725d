Imports System.IO
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The sanitary examination and the result viewer through the forms' own handlers, on the local
' database, with the status mails sent to a sink of the test's own. Needs a display (xvfb-run).
Public Class SanitaryExaminationTests
    Implements IDisposable

    ''' <summary>
    ''' Drives SanitaryExaminationForm, SanitaryExaminationView and frmResultViewer through their
    ''' own handlers, and checks what they save to the sanitary tables and which status mails reach
    ''' the SMTP sink. xUnit makes a new instance for each test, so the constructor points at the
    ''' local server and sends mail to this instance's sink. Dispose restores the mail settings,
    ''' stops the sink and deletes every book recorded in books along with its findings,
    ''' microbiology, examinations, history and results. NewBook records each book it inserts, and
    ''' Assess reopens the form to save the medical assessment that sets a book's status.
    ''' </summary>
    Private ReadOnly books As New List(Of Integer)
    Private ReadOnly sink As New SmtpSink()
    Private ReadOnly mailSettings As SavedMailSettings

    Public Sub New()
        TestDatabase.UseLocalServer()
        ' SavedMailSettings is given the sink's port so the form's status mails go to this test's
        ' sink.
        mailSettings = New SavedMailSettings(sink.Port)
    End Sub

    <Fact>
    Public Sub AMicrobiologyExaminationIsSavedWithItsFourResultsAndListed()
        Dim bookId = NewBook("Valid", 30)
        Using form As New SanitaryExaminationForm With {.HealthBookId = bookId}, dialogs As New DialogAnswers()
            form.Show()
            ' Guna2Button1 opens the microbiology panel, and clicking Label12 must move focus to
            ' the nose protocol box.
            form.Guna2Button1.PerformClick()
            Assert.True(form.MICROBIOLOGICALpanel.Visible)
            Click(form.Label12)
            Assert.True(form.txtNoseProtocol.Focused)
            ' Saving with every field empty must be refused with this message.
            form.Guna2Button4.PerformClick()
            Assert.Equal("Please enter the protocol number and all four results.", dialogs.Messages.Last())

            form.txtProtocolNumber.Text = "P-7"
            form.txtInstitution.Text = "Institute of Public Health"
            form.txtNoseProtocol.Text = "N-7"
            form.txtThroatProtocol.Text = "T-7"
            form.cmbNoseResult.SelectedItem = "Negative"
            form.cmbThroatResult.SelectedItem = "Positive"
            form.cmbStoolResult.SelectedItem = "Negative"
            ' Pending is accepted as a parasites result, so the save succeeds with it.
            form.cmbParasitesResult.SelectedItem = "Pending"
            form.Guna2Button4.PerformClick()
            ' Pump lets the saved rows load into flpMicrobiology before they are read.
            Pump()

            Assert.False(form.MICROBIOLOGICALpanel.Visible)
            ' The rows are listed in the order nose, throat, stool, parasites.
            Assert.Equal({"Negative", "Positive", "Negative", "Pending"},
                         form.flpMicrobiology.Controls.OfType(Of UC_MicrobiologyRow)().Select(Function(r) r.ResultValue))
            ' The rows keep the list's width when it changes.
            form.flpMicrobiology.Width -= 100
            form.flpMicrobiology.Refresh()
            ' After the resize, each row must be 5 pixels narrower than the list's client area.
            Assert.All(form.flpMicrobiology.Controls.OfType(Of UC_MicrobiologyRow)(), Sub(r) Assert.Equal(form.flpMicrobiology.ClientSize.Width - 5, r.Width))
        End Using
        ' CONCAT_WS joins the saved fields with '|' into one string, so a single comparison checks
        ' the examination and its microbiology row for today's date; it runs after the form is
        ' disposed.
        Assert.Equal("P-7|Institute of Public Health|N-7|Negative|T-7|Positive|Negative|Pending",
                     Execute("SELECT CONCAT_WS('|', e.protocol_number, e.institution_name, m.nose_protocol, m.nose_result, m.throat_protocol, m.throat_result,
                              m.stool_culture_result, m.parasites_result) FROM sanitary_examinations e JOIN sanitary_microbiology m ON m.examination_id = e.id
                              WHERE e.health_book_id = @p0 AND e.examination_date = CURDATE()", bookId))
    End Sub

    <Fact>
    Public Sub AClinicalFindingIsSavedForTheSelectedExaminationAndDeleted()
        Dim bookId = NewBook("Valid", 30)
        Dim examId = Examination(bookId, "Negative")
        Using form As New SanitaryExaminationForm With {.HealthBookId = bookId}, dialogs As New DialogAnswers()
            form.Show()
            ' Label2 opens the clinical tab.
            Click(form.Label2)
            ' clinicaladdbtn adds one empty finding row, which is then filled in through its
            ' properties.
            form.clinicaladdbtn.PerformClick()
            Dim row = form.flpClinicalFindings.Controls.OfType(Of UC_ClinicalFindingRow)().Single()
            row.DiseaseName = "Salmonella"
            row.ClinicalFinding = "Established"
            row.NotesValue = "carrier"
            ' Guna2Button7 saves the finding against the examination made above, whose id the
            ' query uses.
            form.Guna2Button7.PerformClick()
            Assert.Equal("Salmonella|Established|carrier",
                         Execute("SELECT CONCAT_WS('|', disease_or_carrier, clinical_finding, notes) FROM sanitary_clinical_findings WHERE examination_id = @p0", examId))

            ' The row's delete button removes both the row and the stored finding, as the count
            ' after disposal confirms; COUNT(*) comes back as a Long, hence 0L.
            form.flpClinicalFindings.Controls.OfType(Of UC_ClinicalFindingRow)().Single().btnDelete.PerformClick()
            Assert.Empty(form.flpClinicalFindings.Controls)
        End Using
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM sanitary_clinical_findings WHERE examination_id = @p0", examId))
    End Sub

    <Fact>
    Public Sub FitWithAllNegativeResultsMakesTheBookValidWithHistoryAndMail()
        ' The book starts Invalid so the assessment can be seen turning it Valid.
        Dim bookId = NewBook("Invalid", 30)
        Examination(bookId, "Negative")
        Assess(bookId, "Fit for work")

        Assert.Equal("Valid|FIT|Dr. Petrovic", Execute("SELECT CONCAT_WS('|', b.status, e.fitness_status, e.doctor_name) FROM health_books b JOIN sanitary_examinations e ON e.health_book_id = b.id WHERE b.id = @p0", bookId))
        ' The assessment writes a history row whose comment begins with Marked as valid.
        Assert.StartsWith("Marked as valid", CStr(Execute("SELECT comment FROM health_book_history WHERE health_book_id = @p0", bookId)))
        ' Single asserts that exactly one mail was sent for this book.
        Dim mail = sink.Mails.Single().Text
        Assert.Contains("To: ana@example.test", mail)
        Assert.Contains("marked as VALID", mail)
    End Sub

    <Fact>
    Public Sub ABookBecomesInvalidUnlessAllResultsAreNegativeAndFitAndEachFailureIsCountedOnce()
        ' One positive: Invalid, counted once though saved twice.
        Dim positiveId = NewBook("Valid", 30)
        ' A positive throat result assessed twice with the same verdict must still give
        ' total_failure 1 and a single history comment.
        Examination(positiveId, "Positive")
        Assess(positiveId, "Fit for work")
        Assess(positiveId, "Fit for work")
        ' The query joins status, total_failure, comment and the GROUP_CONCAT of history comments
        ' with '|'; a second history row would add a comma and a second entry.
        Assert.Equal("Invalid|1|Throat swab: Positive|[INVALID] Throat swab: Positive",
                     Execute("SELECT CONCAT_WS('|', status, total_failure, comment, (SELECT GROUP_CONCAT(comment) FROM health_book_history WHERE health_book_id = @p0)) FROM health_books WHERE id = @p0", positiveId))
        ' First is the positive book's mail; the sink keeps the mails of all three books in this
        ' test.
        Assert.Contains("are not negative", sink.Mails.First().Text)

        ' All negative but pending: Invalid, and the mail says the results are negative.
        Dim pendingId = NewBook("Valid", 30)
        Examination(pendingId, "Negative")
        ' All-negative results assessed as Pending still make the book Invalid and count one
        ' failure.
        Assess(pendingId, "Pending")
        Assert.Equal("Invalid|1", Execute("SELECT CONCAT_WS('|', status, total_failure) FROM health_books WHERE id = @p0", pendingId))
        Assert.Contains("All required microbiological test results are negative, but", sink.Mails.Last().Text)

        ' An expired book keeps its status.
        Dim expiredId = NewBook("Expired", -1)
        Examination(expiredId, "Negative")
        Assess(expiredId, "Fit for work")
        ' After the same assessment that made the first book Valid, the expired book keeps its
        ' Expired status.
        Assert.Equal("Expired", Execute("SELECT status FROM health_books WHERE id = @p0", expiredId))
    End Sub

    <Fact>
    Public Sub ShowOpensTheSelectedExamination()
        Dim bookId = NewBook("Valid", 30)
        Examination(bookId, "Positive")
        Using form As New SanitaryExaminationForm With {.HealthBookId = bookId}
            form.Show()
            ' Guna2Button3 opens SanitaryExaminationView, and its labels are read while the dialog
            ' is open.
            Dim shown = WhileDialogOpen(AddressOf form.Guna2Button3.PerformClick,
                                        Function(view As SanitaryExaminationView)
                                            ' Refresh draws the view so the labels are laid out
                                            ' before they are measured.
                                            view.Refresh()
                                            ' Mono draws no text in a result label whose border leaves less room than the text.
                                            Dim result = view.Controls.Find("lblThroatResult", True).Single()
                                            Dim needed = TextRenderer.MeasureText(result.Text, result.Font)
                                            ' fits is True only if the measured text fits the
                                            ' label's client area in both width and height.
                                            Dim fits = needed.Width <= result.ClientSize.Width AndAlso needed.Height <= result.ClientSize.Height
                                            Return {"lblEmployee", "lblProtocolNumber", "lblThroatResult"}.Select(Function(n) view.Controls.Find(n, True).Single().Text).Append(fits.ToString()).ToArray()
                                        End Function)
            ' P-1 and Positive come from the examination saved above.
            Assert.Equal({"Ana Ilic", "P-1", "Positive", "True"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub TheResultViewerShowsAndExportsABooksResultAndAWaterAnalysisFile()
        Dim bookId = NewBook("Valid", 30)
        ' The file column holds plain text, so the export can be compared as a string.
        Execute("INSERT INTO health_book_results (health_book_id, file, file_name, file_type) VALUES (@p0, '%PDF-1.4 result', 'r.pdf', '.pdf')", bookId)
        ' The water_analysis row is not tied to a book, so it is deleted here rather than by
        ' Dispose.
        Dim waterId = CInt(Execute("INSERT INTO water_analysis SET user_id = 0, document_type = 'water_analysis', doc_name = 'Test water', file_blob = '%PDF-1.4 water',
                                    file_name = 'w.pdf', file_type = 'pdf'; SELECT LAST_INSERT_ID();"))
        Try
            ' Each viewer is made just before it is shown: Mono's WebBrowser fails in one made while another is unshown.
            Assert.Equal("%PDF-1.4 result", Export(New frmResultViewer(bookId)))
            ' The second argument names the document type, so this viewer shows the water_analysis
            ' row.
            Assert.Equal("%PDF-1.4 water", Export(New frmResultViewer(waterId, "water_analysis")))
        Finally
            Execute("DELETE FROM water_analysis WHERE id = @p0", waterId)
        End Try
    End Sub

    ''' <summary>Shows the viewer, checks that its list holds the one file and returns what File > Export writes.</summary>
    Private Shared Function Export(viewer As frmResultViewer) As String
        Dim target As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            ' shown takes over viewer so the Using disposes it, and DialogAnswers gives target as
            ' the save path.
            Using dialogs As New DialogAnswers(target), shown As frmResultViewer = viewer
                shown.Show()
                Assert.Equal(1, shown.cmbResults.Items.Count)
                shown.ExportAsPDFDcomunetToolStripMenuItem.PerformClick()
                Assert.Equal({"File downloaded successfully!"}, dialogs.Messages)
            End Using
            ' The file is read after the viewer is closed, and the Finally deletes it even when an
            ' assertion fails.
            Return File.ReadAllText(target)
        Finally
            File.Delete(target)
        End Try
    End Function

    ''' <summary>Saves the medical assessment of the book's newest examination from the Medical Assessment tab.</summary>
    Private Shared Sub Assess(bookId As Integer, fitness As String)
        Using form As New SanitaryExaminationForm With {.HealthBookId = bookId}, dialogs As New DialogAnswers()
            form.Show()
            ' Label3 opens the Medical Assessment tab.
            Click(form.Label3)
            form.cmbFitnessStatus.SelectedItem = fitness
            form.txtDoctorName.Text = "Dr. Petrovic"
            form.Guna2Button8.PerformClick()
            ' Saving closes the form, so IsDisposed shows the save went through.
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    Private Function NewBook(status As String, daysLeft As Integer) As Integer
        ' The book has user_id 0 and starts today, and its end date is daysLeft days on, so -1 is
        ' yesterday; its id is recorded so Dispose removes it and its rows.
        Dim id = CInt(Execute("INSERT INTO health_books (first_name, last_name, start_date, end_date, user_email, phone_number, status, user_id)
                               VALUES ('Ana', 'Ilic', CURDATE(), CURDATE() + INTERVAL @p0 DAY, 'ana@example.test', '', @p1, 0); SELECT LAST_INSERT_ID();", daysLeft, status))
        books.Add(id)
        Return id
    End Function

    ''' <summary>Clicks a tab label and lets its loading finish.</summary>
    Private Shared Sub Click(label As Label)
        Raise(label, "OnClick", EventArgs.Empty)
        Pump()
    End Sub

    Private Shared Sub Pump()
        ' The condition never holds, so this always pumps messages for the full 300 ms.
        PumpUntil(Function() False, 300)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mailSettings.Dispose()
        sink.Dispose()
        ' Findings and microbiology are removed through their examination before the examinations
        ' themselves, since once the examination rows are gone the joins could no longer find
        ' them.
        For Each id In books
            Execute("DELETE c FROM sanitary_clinical_findings c JOIN sanitary_examinations e ON e.id = c.examination_id WHERE e.health_book_id = @p0", id)
            Execute("DELETE m FROM sanitary_microbiology m JOIN sanitary_examinations e ON e.id = m.examination_id WHERE e.health_book_id = @p0", id)
            Execute("DELETE FROM sanitary_examinations WHERE health_book_id = @p0; DELETE FROM health_book_history WHERE health_book_id = @p0;
                     DELETE FROM health_book_results WHERE health_book_id = @p0; DELETE FROM health_books WHERE id = @p0", id)
        Next
    End Sub

End Class
