Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' Jobs L7 (TrialOver) and L8 (licence activation). Needs a display (xvfb-run) and the local database,
' where no licence row exists.
Public Class LicensingTests

    <Fact>
    Public Sub AMadeUpLicenceKeyIsRefusedAndNothingIsCached()
        TestDatabase.UseLocalServer()

        Dim status = LicenseService.ValidateLicenseOnline("Test Organization", "TEST-" & Guid.NewGuid().ToString("N"))

        Assert.False(status.IsValid)
        Assert.Null(LicenseService.ValidateLicenseFromCache())
    End Sub

    <Fact>
    Public Sub DownloadIsOpenFifteenDaysAfterExpiryAndDisabledAfter()
        Assert.True(DownloadEnabled(Date.Today.AddDays(-15)))
        Assert.False(DownloadEnabled(Date.Today.AddDays(-16)))
    End Sub

    <Fact>
    Public Sub DownloadWritesTheExpiredUsersBooksAsCsv()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".csv")
        Using user As New TestUser(), other As New TestUser()
            Dim bookId = Execute("INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, status, comment, total_failure)
                                  VALUES (@p0, 'Ana', 'Ilic', '2026-01-02', '2026-07-02', 'Valid', 'said ""ok""; fine', 1); SELECT LAST_INSERT_ID();", user.Id)
            Execute("INSERT INTO health_books (user_id, first_name, last_name) VALUES (@p0, 'Other', 'Owner')", other.Id)
            Try
                Using form As New TrialOver(user.Id, Date.Today.AddDays(-1)), dialogs = AnswerDialogs(csv)
                    form.Show()
                    DownloadButton(form).PerformClick()
                End Using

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
        Using form As New TrialOver(1, expiresOn), dialogs = AnswerDialogs(Nothing)
            form.Show()
            Return DownloadButton(form).Enabled
        End Using
    End Function

    Private Shared Function DownloadButton(form As TrialOver) As Button
        Return CType(form.Controls.Find("downloadalldata", True).Single(), Button)
    End Function

    ''' <summary>
    ''' While the returned timer lives, a save dialog (Mono's own form) saves to fileName and a message box is closed.
    ''' </summary>
    Private Shared Function AnswerDialogs(fileName As String) As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                    Dim controls = All(dialog)
                    Dim save = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
                    If save Is Nothing Then
                        dialog.Close()
                    Else
                        controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        save.PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    Private Shared Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) All(c).Prepend(c))
    End Function

End Class
