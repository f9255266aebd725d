Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' TrialOver and licence activation. Needs a display (xvfb-run) and the local database,
' where no licence row exists.
Public Class LicensingTests

    <Fact>
    Public Sub AMadeUpLicenceKeyIsRefusedAndNothingIsCached()
        TestDatabase.UseLocalServer()

        ' A key made from a fresh GUID cannot match any licence, so the online check must fail.
        Dim status = LicenseService.ValidateLicenseOnline("Test Organization", "TEST-" & Guid.NewGuid().ToString("N"))

        Assert.False(status.IsValid)
        ' A failed online check must leave nothing in the cache.
        Assert.Null(LicenseService.ValidateLicenseFromCache())
    End Sub

    <Fact>
    Public Sub ClosingTrialOverWithItsXEndsTheProgram()
        ' Windows with these names that are already visible are collected, so WaitForWindow waits
        ' for the ones this run opens.
        Dim others As String() = Xdotool("search --onlyvisible --name ^(LoginForm|TrialOver)$")
        Using user As New TestUser(), program As New ProgramRun()
            ' The account expired yesterday, so signing in must lead to TrialOver.
            Execute("UPDATE users SET expires_on = @p1 WHERE id = @p0", user.Id, Date.Today.AddDays(-1))
            SignInThroughTheWindow(WaitForWindow("LoginForm", others), user)
            ' The control box, top right of the window.
            Dim trial As String = WaitForWindow("TrialOver", others)
            ' The shell output has a line "WIDTH=n"; Substring(6) drops the six characters of
            ' "WIDTH=" and leaves the number.
            Dim width As Integer = CInt(Xdotool($"getwindowgeometry --shell {trial}").Single(Function(l) l.StartsWith("WIDTH=")).Substring(6))
            ' Clicks 28 pixels in from the right edge and 28 down, relative to the window.
            Xdotool($"mousemove --window {trial} {width - 28} 28 click 1")
            Assert.True(program.Program.WaitForExit(30000), "the program did not end")
        End Using
    End Sub

    <Fact>
    Public Sub DownloadIsOpenFifteenDaysAfterExpiryAndDisabledAfter()
        ' The download stays enabled up to and including 15 days after expiry, and is disabled
        ' from day 16.
        Assert.True(DownloadEnabled(Date.Today.AddDays(-15)))
        Assert.False(DownloadEnabled(Date.Today.AddDays(-16)))
    End Sub

    <Fact>
    Public Sub DownloadWritesTheExpiredUsersBooksAsCsv()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".csv")
        Using user As New TestUser(), other As New TestUser()
            Dim bookId = Execute("INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, status, comment, total_failure)
                                  VALUES (@p0, 'Ana', 'Ilic', '2026-01-02', '2026-07-02', 'Valid', 'said ""ok""; fine', 1); SELECT LAST_INSERT_ID();", user.Id)
            ' The other user's book must not be exported; the file holds only the header and one
            ' line.
            Execute("INSERT INTO health_books (user_id, first_name, last_name) VALUES (@p0, 'Other', 'Owner')", other.Id)
            Try
                ' The save dialog raised by the download button is answered with the temporary csv
                ' path.
                Using form As New TrialOver(user.Id, Date.Today.AddDays(-1)), dialogs As New DialogAnswers(csv)
                    form.Show()
                    DownloadButton(form).PerformClick()
                End Using

                ' Fields are separated by semicolons and every value, empty ones included, is
                ' quoted. Quotes inside a value are doubled, so the comment with "ok" and a
                ' semicolon stays one field.
                Assert.Equal({"id;first_name;last_name;start_date;end_date;user_email;phone_number;status;comment;date_history;total_failure",
                              """" & bookId.ToString() & """;""Ana"";""Ilic"";""2026-01-02"";""2026-07-02"";"""";"""";""Valid"";""said """"ok""""; fine"";"""";""1"""},
                             File.ReadAllLines(csv, Encoding.UTF8))
            Finally
                Execute("DELETE FROM health_books WHERE user_id IN (@p0, @p1)", user.Id, other.Id)
                File.Delete(csv)
            End Try
        End Using
    End Sub

    Private Shared Function DownloadEnabled(expiresOn As Date) As Boolean
        ' Past the window, Load says so in a message box.
        Using form As New TrialOver(1, expiresOn), dialogs As New DialogAnswers()
            form.Show()
            Return DownloadButton(form).Enabled
        End Using
    End Function

    Private Shared Function DownloadButton(form As TrialOver) As Button
        ' The button is found by name because the test reaches it only through the form's
        ' controls.
        Return CType(form.Controls.Find("downloadalldata", True).Single(), Button)
    End Function

End Class
