Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' Add employee, edit / renew a book and the profile through the forms' own handlers, on the local
' database. Needs a display (xvfb-run).
Public Class EmployeeTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It points the
    ''' tests at the local server and resets the two settings. The days value of 180 is what the
    ''' refused day count must leave untouched and what end dates are counted from.
    ''' </summary>
    Public Sub New()
        TestDatabase.UseLocalServer()
        Sanitary_Book_Manager.My.Settings.ad = False
        Sanitary_Book_Manager.My.Settings.days = 180
    End Sub

    <Fact>
    Public Sub AddingTwoEmployeesInARowStoresEachBookWithItsCreatedHistory()
        Using user As New TestUser(), profile As New ProfilView(), form As New Add_Employee(), dialogs As New DialogAnswers()
            Try
                ' Setting this to the test user's id is what makes saved books carry it, so the
                ' queries and the cleanup can filter on user_id = user.Id.
                LoggedInUserID = user.Id
                profile.Show()
                ' The add form is shown with the profile as its owner.
                form.Show(profile)

                ' A day count that is not a number is not taken.
                Dim days = Find(form, "changeday")
                days.Text = "abc"
                ' The typed day count is only taken when the mouse leaves the box, so the test
                ' raises that event directly.
                Raise(days, "OnMouseLeave", EventArgs.Empty)
                Assert.Equal(180, Sanitary_Book_Manager.My.Settings.days)

                ' An empty first name makes the save stop with the required-fields message, before
                ' the JMBG is checked.
                FillEmployee(form, "", "1234567890123")
                form.edit_saveed.PerformClick()
                Assert.Equal("Please insert all required fields...", dialogs.Messages.Last())

                ' The second save leaves the dates as the first one left them.
                For Each name In {"Ana", "Marko"}
                    FillEmployee(form, name, "1234567890123")
                    form.edit_saveed.PerformClick()
                Next
                ' Nothing of the last person is left for the next one.
                Assert.All({"jmbg_txt", "address_txt", "city_txt", "phonenumber_txt"}, Sub(box) Assert.Equal("", Member(Of Control)(form, box).Text))

                ' FillEmployee types "061 234 567", and the book is expected to store it as "00387
                ' 61 234 567". GROUP_CONCAT ordered by book id puts Ana before Marko. The join
                ' gives one item per history row, so each book must have exactly one "Created"
                ' entry.
                Assert.Equal("Ana|00387 61 234 567|Valid|Created,Marko|00387 61 234 567|Valid|Created",
                             Execute("SELECT GROUP_CONCAT(b.first_name, '|', b.phone_number, '|', b.status, '|', h.comment ORDER BY b.id)
                                      FROM health_books b JOIN health_book_history h ON h.health_book_id = b.id WHERE b.user_id = @p0", user.Id))

                ' The owner profile gets a row for each, and its delete button deletes that history entry.
                Dim rows = profile.flpHistory.Controls.OfType(Of Usercreated)().ToList()
                Assert.Equal(2, rows.Count)
                ' After this delete, only Ana's book still joins a history row. So the first row
                ' in the profile is Marko's, the newer one.
                rows(0).btnDelete.PerformClick()
                Assert.Equal("Ana", Execute("SELECT GROUP_CONCAT(b.first_name) FROM health_books b JOIN health_book_history h ON h.health_book_id = b.id WHERE b.user_id = @p0", user.Id))
            Finally
                ' Cleanup runs in Finally so that rows from a failed assertion do not leak into
                ' later tests.
                DeleteBooks("user_id = @p0", user.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub JmbgMustBeThirteenDigitsOrUpToThirtyWithCustomLength()
        Using user As New TestUser(), form As New Add_Employee(), dialogs As New DialogAnswers()
            Try
                LoggedInUserID = user.Id
                form.Show()
                ' Each triple holds the JMBG typed, the custom-length flag as text for CBool, and
                ' the message expected. Twelve digits fail the exact-13 rule, a letter fails the
                ' digits-only rule, and 31 ones are one over the custom limit of 30.
                For Each refused In {({"123456789012", "False", "JMBG must contain exactly 13 digits."}),
                                     ({"12345678901a3", "False", "JMBG can contain only numbers."}),
                                     ({New String("1"c, 31), "True", "Custom JMBG / ID can contain maximum 30 digits."})}
                    form.chkJmbgCustomLength.Checked = CBool(refused(1))
                    FillEmployee(form, "Ana", refused(0))
                    form.edit_saveed.PerformClick()
                    Assert.Equal(refused(2), dialogs.Messages.Last())
                Next
                ' MySQL returns COUNT(*) as a 64-bit integer, so the expected value must be a Long
                ' for Assert.Equal to match. None of the three refused saves may store a book.
                Assert.Equal(0L, Execute("SELECT COUNT(*) FROM health_books WHERE user_id = @p0", user.Id))

                form.chkJmbgCustomLength.Checked = True
                FillEmployee(form, "Ana", "12345")
                form.edit_saveed.PerformClick()
                ' With the custom length on, a five-digit JMBG is accepted and the flag is stored
                ' as 1.
                Assert.Equal("12345|1", Execute("SELECT CONCAT(jmbg, '|', jmbg_custom_length) FROM health_books WHERE user_id = @p0", user.Id))
            Finally
                DeleteBooks("user_id = @p0", user.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EditingARenewableBookStoresTheEditsAndTheRenewal()
        ' The book's end date is yesterday, so saving the edit counts as a renewal.
        Dim bookId = NewBook("Expired", Date.Today.AddDays(-1))
        Try
            ' A negative examination is needed here because the next test shows that renewal is
            ' refused without an all-negative result.
            Examination(bookId, "Negative")
            ' edit_book_id is set in the initializer, before Show, so the form loads this book
            ' when it opens.
            Using form As New EditEmployeeForm With {.edit_book_id = bookId}, dialogs As New DialogAnswers()
                form.Show()
                form.edit_name.Text = "Ana-Marija"
                form.edit_lastname.Text = "Petrovic"
                ' The end date follows the start date: + My.Settings.days (180).
                form.edit_startdate.Value = New Date(2026, 1, 10)
                form.edit_comment.Text = "moved to the kitchen"
                form.picturebox_img.Image = New Bitmap(4, 4)
                form.edit_saveed.PerformClick()
            End Using

            ' 2026-01-10 plus 180 days lands on 2026-07-09, since 2026 has 28 days in February.
            ' The last field is 1 because the bitmap set on the picture box was stored.
            Assert.Equal("Ana-Marija|Petrovic|2026-01-10|2026-07-09|moved to the kitchen|Valid|1",
                         Execute("SELECT CONCAT_WS('|', first_name, last_name, start_date, end_date, comment, status, picture IS NOT NULL) FROM health_books WHERE id = @p0", bookId))
            Assert.StartsWith("Sanitary book renewed", CStr(Execute("SELECT comment FROM health_book_history WHERE health_book_id = @p0", bookId)))
        Finally
            DeleteBooks("id = @p0", bookId)
        End Try
    End Sub

    <Fact>
    Public Sub RenewalIsRefusedWithoutAnAllNegativeMicrobiologyResult()
        Dim bookId = NewBook("Expired", Date.Today.AddDays(-1))
        Try
            ' The first pass has no examination at all. The second adds one with a positive throat
            ' swab. Both saves must be refused with their own message.
            For Each throat In {Nothing, "Positive"}
                If throat IsNot Nothing Then Examination(bookId, throat)
                Using form As New EditEmployeeForm With {.edit_book_id = bookId}, dialogs As New DialogAnswers()
                    form.Show()
                    form.edit_name.Text = "Changed"
                    form.edit_saveed.PerformClick()
                    Assert.Contains(If(throat Is Nothing, "No microbiological examination was found.", "Throat swab: Positive"), dialogs.Messages.Last())
                End Using
                ' After each refused save the name typed is discarded and the status stays
                ' Expired.
                Assert.Equal("Ana|Expired", Execute("SELECT CONCAT(first_name, '|', status) FROM health_books WHERE id = @p0", bookId))
            Next
        Finally
            DeleteBooks("id = @p0", bookId)
        End Try
    End Sub

    <Fact>
    Public Sub TheProfileShowsTheBookAndDeletesAHistoryRow()
        Dim bookId = NewBook("Valid", Date.Today.AddDays(30))
        Try
            ' A single statement inserts two history rows, both using @p0 as the book id.
            Execute("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@p0, NOW(), 'Created'), (@p0, NOW(), 'Marked as valid.')", bookId)
            Using profile As New ProfilView(bookId), dialogs As New DialogAnswers()
                profile.Show()
                Assert.Equal("Ana Ilic", Find(profile, "lblFullName").Text)
                Dim rows = profile.flpHistory.Controls.OfType(Of Histroy)().ToList()
                Assert.Equal(2, rows.Count)

                ' The row is picked by its comment rather than by position, so the order in which
                ' rows are shown does not matter.
                rows.First(Function(r) r.komentari.Text = "Created").btnDelete.PerformClick()

                Assert.Equal("Marked as valid.", Execute("SELECT GROUP_CONCAT(comment) FROM health_book_history WHERE health_book_id = @p0", bookId))
                ' The deleted row must also leave the panel at once, without reopening the
                ' profile.
                Assert.Equal({"Marked as valid."}, profile.flpHistory.Controls.OfType(Of Histroy)().Select(Function(r) r.komentari.Text))
            End Using
        Finally
            DeleteBooks("id = @p0", bookId)
        End Try
    End Sub

    <Fact>
    Public Sub ThePdfExportHoldsTheRecordAndTheSensitiveDataWhenAsked()
        Dim bookId = NewBook("Valid", Date.Today.AddDays(30))
        ' A unique temp path keeps parallel or repeated runs from colliding. DialogAnswers is
        ' given it to answer the save dialog.
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            Examination(bookId, "Negative")
            Using profile As New ProfilView(bookId), dialogs As New DialogAnswers(pdf)
                profile.Show()
                profile.ExportToPDFToolStripMenuItem.PerformClick()
                Assert.Equal("PDF successfully saved: " & pdf, dialogs.Messages.Last())
            End Using

            ' The checks search page 1's raw content stream, decoded as ASCII, for the full name
            ' and the JMBG.
            Dim text = New iTextSharp.text.pdf.PdfReader(pdf).GetPageContent(1)
            Dim content As String = Encoding.ASCII.GetString(text)
            Assert.Contains("Ana Ilic", content)
            Assert.Contains("1234567890123", content)
        Finally
            ' File.Delete does not throw when the file was never written, so this also works after
            ' a failed export.
            File.Delete(pdf)
            DeleteBooks("id = @p0", bookId)
        End Try
    End Sub

    <Fact>
    Public Sub AnUploadedResultIsStoredWithTheBook()
        Dim bookId = NewBook("Valid", Date.Today.AddDays(30))
        Dim result As String = Path.Combine(Path.GetTempPath(), "result-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            ' The file only needs a PDF header line. Its exact text is compared later with the
            ' stored blob, read back as CHAR.
            File.WriteAllText(result, "%PDF-1.4 result")
            Using profile As New ProfilView(bookId), dialogs As New DialogAnswers(result)
                profile.Show()
                profile.UploadNewToolStripMenuItem.PerformClick()
                Assert.Equal("Result uploaded successfully.", dialogs.Messages.Last())
            End Using

            Assert.Equal(Path.GetFileName(result) & "|.pdf|%PDF-1.4 result",
                         Execute("SELECT CONCAT_WS('|', file_name, file_type, CAST(file AS CHAR)) FROM health_book_results WHERE health_book_id = @p0", bookId))
        Finally
            File.Delete(result)
            DeleteBooks("id = @p0", bookId)
        End Try
    End Sub

    <Fact>
    Public Sub MarkingInvalidAndValidChangesTheStatusWithHistoryButNotForAnExpiredBook()
        Dim bookId = NewBook("Valid", Date.Today.AddDays(30))
        ' This second book is Invalid and ended yesterday; it is used to show that marking it
        ' valid is refused.
        Dim expiredId = NewBook("Invalid", Date.Today.AddDays(-1))
        Try
            Using profile As New ProfilView(bookId), dialogs As New DialogAnswers()
                profile.Show()
                profile.MakeAsInvalidToolStripMenuItem.PerformClick()
                Assert.Equal("Invalid", Find(profile, "lblStatus").Text)
                Assert.Equal("Invalid", Execute("SELECT status FROM health_books WHERE id = @p0", bookId))
                profile.MakeAsPositiveToolStripMenuItem.PerformClick()
                Assert.Equal("Valid", Find(profile, "lblStatus").Text)
            End Using
            ' History comments are concatenated in id order. The invalid entry carries an
            ' "[INVALID]" prefix, and the valid one has none.
            Assert.Equal("Valid|[INVALID] Marked as invalid.,Marked as valid.",
                         Execute("SELECT CONCAT(b.status, '|', GROUP_CONCAT(h.comment ORDER BY h.id)) FROM health_books b JOIN health_book_history h ON h.health_book_id = b.id WHERE b.id = @p0", bookId))

            Using profile As New ProfilView(expiredId), dialogs As New DialogAnswers()
                profile.Show()
                profile.MakeAsPositiveToolStripMenuItem.PerformClick()
                Assert.StartsWith("The health book is expired", dialogs.Messages.Last())
            End Using
            ' Besides the status staying Invalid, no history row may be written for the refused
            ' attempt.
            Assert.Equal("Invalid|0", Execute("SELECT CONCAT(status, '|', (SELECT COUNT(*) FROM health_book_history WHERE health_book_id = @p0)) FROM health_books WHERE id = @p0", expiredId))
        Finally
            DeleteBooks("id IN (@p0, @p1)", bookId, expiredId)
        End Try
    End Sub

    <Fact>
    Public Sub DeletingTheEmployeeDeletesTheBookAndEverythingBelowIt()
        Dim bookId = NewBook("Valid", Date.Today.AddDays(30))
        Dim examId = Examination(bookId, "Negative")
        ' A clinical finding under the examination makes the check cover that table too, one level
        ' below the examination.
        Execute("INSERT INTO sanitary_clinical_findings (examination_id, disease_or_carrier, clinical_finding) VALUES (@p0, 'Salmonella', 'Not established')", examId)
        Execute("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@p0, NOW(), 'Created')", bookId)
        Execute("INSERT INTO health_book_results (health_book_id, file, file_name, file_type) VALUES (@p0, 'x', 'r.pdf', '.pdf')", bookId)
        Using profile As New ProfilView(bookId), dialogs As New DialogAnswers()
            profile.Show()
            profile.DeleteThisUserToolStripMenuItem.PerformClick()
            ' After deleting, the profile closes itself, which disposes the form.
            Assert.True(profile.IsDisposed)
        End Using

        ' Six counts are joined with commas: the book, its history, results and examinations, and
        ' the microbiology and clinical findings of the examination. All must be zero.
        Assert.Equal("0,0,0,0,0,0", Execute("SELECT CONCAT_WS(',', (SELECT COUNT(*) FROM health_books WHERE id = @p0),
            (SELECT COUNT(*) FROM health_book_history WHERE health_book_id = @p0), (SELECT COUNT(*) FROM health_book_results WHERE health_book_id = @p0),
            (SELECT COUNT(*) FROM sanitary_examinations WHERE health_book_id = @p0), (SELECT COUNT(*) FROM sanitary_microbiology WHERE examination_id = @p1),
            (SELECT COUNT(*) FROM sanitary_clinical_findings WHERE examination_id = @p1))", bookId, examId))
    End Sub

    ''' <summary>
    ''' These are the required fields of the add form. The picture is filled too, so a save fails
    ''' only on the value the test varies.
    ''' </summary>
    Private Shared Sub FillEmployee(form As Add_Employee, firstName As String, jmbg As String)
        Find(form, "firstname_txt").Text = firstName
        Find(form, "lastname_txt").Text = "Jovic"
        Find(form, "client_email_txt").Text = "ana@example.test"
        Find(form, "phonenumber_txt").Text = "061 234 567"
        Find(form, "jmbg_txt").Text = jmbg
        form.picturebox_img.Image = New Bitmap(4, 4)
    End Sub

    ''' <summary>A book (Ana Ilic, JMBG 1234567890123) ending on endDate.</summary>
    Private Shared Function NewBook(status As String, endDate As Date) As Integer
        ' Two statements run in one call, and LAST_INSERT_ID returns the new book's id. The start
        ' date is 180 days before endDate; for an end date of yesterday, that puts the start 181
        ' days ago.
        Return CInt(Execute("INSERT INTO health_books (first_name, last_name, jmbg, start_date, end_date, user_email, phone_number, status)
                             VALUES ('Ana', 'Ilic', '1234567890123', @p0, @p1, 'ana@example.test', '', @p2); SELECT LAST_INSERT_ID();",
                            endDate.AddDays(-180), endDate, status))
    End Function

    ''' <summary>
    ''' The same where text and values drive every delete through a subquery on health_books. Child
    ''' rows go first, microbiology through its examination join, and the books go last. Deleting
    ''' the books earlier would leave the subqueries no ids, and child rows would stay behind.
    ''' </summary>
    Private Shared Sub DeleteBooks(where As String, ParamArray values As Object())
        Dim books As String = "SELECT id FROM health_books WHERE " & where
        Execute("DELETE m FROM sanitary_microbiology m JOIN sanitary_examinations e ON e.id = m.examination_id WHERE e.health_book_id IN (" & books & ")", values)
        Execute("DELETE FROM sanitary_examinations WHERE health_book_id IN (" & books & ")", values)
        Execute("DELETE FROM health_book_history WHERE health_book_id IN (" & books & ")", values)
        Execute("DELETE FROM health_book_results WHERE health_book_id IN (" & books & ")", values)
        Execute("DELETE FROM health_books WHERE " & where, values)
    End Sub

    Private Shared Function Find(form As Form, name As String) As Control
        ' The search covers nested containers, and Single fails the test when the name matches no
        ' control or more than one.
        Return form.Controls.Find(name, True).Single()
    End Function

End Class
