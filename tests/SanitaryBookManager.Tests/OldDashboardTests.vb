Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The older main window (Dashboard, reached from the old Settings' Back): export, add employee, session and
' print, through its own handlers, on the local database. Each dashboard is shown on a thread of its own, so its
' load, timers and awaited work stop with that thread. Needs a display (xvfb-run) and, for printing, the CUPS-PDF printer.
Public Class OldDashboardTests

    ''' <summary>
    ''' Drives the older Dashboard through its own button, label and timer handlers on the local
    ''' database, and checks what it produces: PDFs, listed rows, message boxes, log lines, mail
    ''' recipients and status text. Every test runs its steps inside WithDashboard, which seeds a
    ''' fresh user with two books and shows the form until both are listed. It then passes the form
    ''' and the user id to the test, and stops both timers before the form is disposed. Rows reads
    ''' the listed rows out of the form's private list panel, and PdfText turns a written PDF back
    ''' into text so assertions can search it.
    ''' </summary>
    Public Sub New()
        TestDatabase.UseLocalServer()
        Sanitary_Book_Manager.My.Settings.ad = False
    End Sub

    <Fact>
    Public Sub ExportAsPdfHoldsEveryBookAndTheExpiredTabsExportOnlyTheExpiredOnes()
        ' Two separate temp paths keep the full export and the expired-only export apart; format N
        ' gives 32 hex digits with no dashes.
        Dim all As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim expired As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
        WithDashboard(
            Sub(dashboard, userId)
                ' Load wrote the licence days left.
                Assert.Equal("45", dashboard.Label23.Text)
                ' The path handed to DialogAnswers is where the export ends up, as the PdfText
                ' checks after the dashboard closes show; Messages collects the message boxes
                ' shown meanwhile, and Last is the export's confirmation.
                Using dialogs As New DialogAnswers(all)
                    dashboard.Guna2Button2.PerformClick()
                    Assert.Equal("PDF is successfully created: " & all, dialogs.Messages.Last())
                End Using
                ' label2da is private, so it is reached by name, and raising its OnClick switches
                ' to the expired tab before that tab's export button is used.
                Raise(Member(Of Control)(dashboard, "label2da"), "OnClick", EventArgs.Empty)
                Using dialogs As New DialogAnswers(expired)
                    dashboard.btnExportExpired.PerformClick()
                    Assert.Equal("PDF exported successfully!", dialogs.Messages.Last())
                End Using
            End Sub)
        ' The PDFs are read only after WithDashboard returns, once the dashboard's thread has
        ' ended; Ana Ilic has 90 days left and Gone Jovic's book ended 5 days ago.
        Assert.Contains("Ana Ilic", PdfText(all))
        Assert.Contains("Gone Jovic", PdfText(all))
        Assert.Contains("Gone Jovic", PdfText(expired))
        ' Ana Ilic's end date lies 90 days ahead, so her name must be absent from the expired
        ' export.
        Assert.DoesNotContain("Ana Ilic", PdfText(expired))
        ' The files are deleted only when every assertion passed; a failure leaves them in the
        ' temp folder.
        File.Delete(all)
        File.Delete(expired)
    End Sub

    <Fact>
    Public Sub AddNewOpensTheEmployeeFormOverTheDashboardWhichThenListsTheBookSaved()
        WithDashboard(
            Sub(dashboard, userId)
                ' owner stays Nothing until the first tick that finds an Add_Employee form; later
                ' ticks return at once, so the book is added and the form closed only once.
                Dim owner As Form = Nothing
                ' A Forms timer ticks on this thread's message loop, so it keeps running while the
                ' click on add_new waits in the employee form; without it that form would never
                ' close and the click would not return.
                Using watch As New Windows.Forms.Timer With {.Interval = 100}
                    AddHandler watch.Tick,
                        Sub()
                            Dim form = Application.OpenForms.OfType(Of Add_Employee)().FirstOrDefault()
                            If form Is Nothing OrElse owner IsNot Nothing Then Return
                            owner = form.Owner
                            ' The book goes straight into the database while the form is open, so
                            ' the check below shows the dashboard reloading its list after the
                            ' form closes, not anything the form saved.
                            AddBook(userId, "Nova Knjiga", 60)
                            form.Close()
                        End Sub
                    watch.Start()
                    dashboard.add_new.PerformClick()
                End Using
                ' Same proves the employee form was opened with the dashboard as its owner.
                Assert.Same(dashboard, owner)
                Assert.Contains("Nova Knjiga", Rows(dashboard).Select(Function(r) r.fullname.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSessionIsLoggedOutOnlyWhenAnotherDeviceHoldsIt()
        WithDashboard(
            Sub(dashboard, userId)
                Using dialogs As New DialogAnswers()
                    ' Start enables the timer so the test can later see the handler disable it;
                    ' the tick is raised by hand instead of waiting for the interval.
                    dashboard.forceLogoutTimer.Start()
                    Raise(dashboard.forceLogoutTimer, "OnTick", EventArgs.Empty)
                    ' device_id still holds this device's ID, set by WithDashboard, so the first
                    ' tick shows nothing and leaves the timer running.
                    Assert.Empty(dialogs.Messages)
                    Assert.True(dashboard.forceLogoutTimer.Enabled)

                    ' 'OTHER-PC' differs from this device's ID, the case of a session held
                    ' elsewhere.
                    Execute("UPDATE users SET device_id = 'OTHER-PC' WHERE id = @p0", userId)
                    Raise(dashboard.forceLogoutTimer, "OnTick", EventArgs.Empty)
                    ' The restart that follows is not supported in the tests' application domain.
                    Assert.Equal({"You have been logged out due to login from another device."}, dialogs.Messages)
                    ' The handler stops the timer once it has logged the user out, so the message
                    ' cannot be shown again.
                    Assert.False(dashboard.forceLogoutTimer.Enabled)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintPrintsTheSelectedRowsCardOnTheDefaultPrinter()
        ' The test looks for the printed card in the PDF folder under the user's home, where it
        ' expects the CUPS-PDF printer to write.
        Dim outbox As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' One second of slack, so a file written within the second the test starts still counts as
        ' new, while older PDFs in the folder are ignored.
        Dim before As DateTime = DateTime.Now.AddSeconds(-1)
        WithDashboard(
            Sub(dashboard, userId)
                ' A left click on Ana Ilic's row selects it as the card to print.
                Raise(Rows(dashboard).Single(Function(r) r.fullname.Text = "Ana Ilic"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                Using watch As New Windows.Forms.Timer With {.Interval = 100}
                    ' Mono's print dialog, answered with OK.
                    AddHandler watch.Tick,
                        Sub()
                            ' ToList copies the matches first, because clicking OK closes the
                            ' dialog and changes OpenForms during the enumeration.
                            For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Text = "Print").ToList()
                                dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                            Next
                        End Sub
                    watch.Start()
                    dashboard.print_btn.PerformClick()
                End Using
            End Sub)
        Dim printed As String = Nothing
        ' The printed file appears only after the dashboard is gone, so the folder, which may not
        ' exist yet, is polled for up to 60000 ms for a new PDF holding 'Name: Ana Ilic'; printed
        ' keeps the match for deletion.
        Assert.True(SpinWait.SpinUntil(Function()
                                           printed = If(Directory.Exists(outbox), Directory.GetFiles(outbox, "*.pdf").FirstOrDefault(
                                               Function(f) File.GetLastWriteTime(f) > before AndAlso PdfText(f).Contains("Name: Ana Ilic")), Nothing)
                                           Return printed IsNot Nothing
                                       End Function, 60000), "no printed card in " & outbox)
        File.Delete(printed)
    End Sub

    <Fact>
    Public Sub TheSelectedRowIsExportedAloneAndItsProfileDeleteRefreshesTheList()
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
        WithDashboard(
            Sub(dashboard, userId)
                Using dialogs As New DialogAnswers(pdf)
                    ' The click on Gone Jovic's row selects it for edit_btn, which exports that
                    ' one book to the answered path, and also opens the row's profile.
                    Raise(Rows(dashboard).Single(Function(r) r.fullname.Text = "Gone Jovic"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                    dashboard.edit_btn.PerformClick()
                    Assert.Equal("PDF is created. " & pdf, dialogs.Messages.Last())
                    Assert.Contains("Gone Jovic", PdfText(pdf))
                    Assert.DoesNotContain("Ana Ilic", PdfText(pdf))
                    ' Exporting one book leaves both rows listed.
                    Assert.Equal(2, Rows(dashboard).Count())

                    ' The click also opened the row's profile, owned by the dashboard.
                    Dim profile = Application.OpenForms.OfType(Of ProfilView)().Single(Function(p) p.Owner Is dashboard)
                    ' Deleting the user from the profile must refresh the dashboard's list,
                    ' leaving only Ana Ilic.
                    profile.DeleteThisUserToolStripMenuItem.PerformClick()
                    Assert.Equal({"Ana Ilic"}, Rows(dashboard).Select(Function(r) r.fullname.Text))
                End Using
            End Sub)
        File.Delete(pdf)
    End Sub

    <Fact>
    Public Sub TheRefreshListsABookWithoutDates()
        WithDashboard(
            Sub(dashboard, userId)
                ' This book has no start_date or end_date, the case the refresh must list without
                ' showing any message box.
                Execute("INSERT INTO health_books (user_id, first_name, last_name) VALUES (@p0, 'Bez', 'Datuma')", userId)
                Using dialogs As New DialogAnswers()
                    dashboard.refresh_btn.PerformClick()
                    Assert.Empty(dialogs.Messages)
                End Using
                Assert.Contains("Bez Datuma", Rows(dashboard).Select(Function(r) r.fullname.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheAlertMailsTheExpiringHolderAndLogsAnAdminReportThatCannotBeSent()
        ' SavedMailSettings is given the sink's port so the dashboard's mail reaches the sink;
        ' both are disposed only after the dashboard's thread has ended.
        Using sink As New SmtpSink(), mailSettings As New SavedMailSettings(sink.Port)
            ' With an empty admin address, the administrator report fails while the holder's mail
            ' still goes out, giving the second log line.
            Sanitary_Book_Manager.My.Settings.admin_mail = ""
            WithDashboard(
                Sub(dashboard, userId)
                    ' Only this book, with 10 days left, is mailed; Ana Ilic at 90 days and Gone
                    ' Jovic at -5 are not, as the single log entry for a send and the single
                    ' recipient show.
                    AddBook(userId, "Soon Petrovic", 10)
                    Using dialogs As New DialogAnswers()
                        ' btnSendNotifications is private, so it is found by name; DialogAnswers
                        ' answers any message box the alert shows.
                        Click(Member(Of Control)(dashboard, "btnSendNotifications"))
                    End Using
                    Dim log = dashboard.log_list.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToList()
                    Assert.Equal(2, log.Count)
                    Assert.Equal("✅ [SEND] Soon Petrovic - book@example.test", log(0))
                    Assert.StartsWith("❌ Failed to send expiration PDF to administrator: ", log(1))
                    Assert.Equal({"book@example.test"}, sink.Recipients)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheStatusLineWarnsWhileTheGlobalServerCannotBeReached()
        WithDashboard(
            Sub(dashboard, userId)
                ' The Finally puts the local server back even when an assertion fails, since
                ' GlobalServer is an application setting that outlasts this test.
                Try
                    ' Loopback, where no database listens.
                    Sanitary_Book_Manager.My.Settings.GlobalServer = "127.0.0.2"
                    Assert.True(Probed(dashboard))
                    Assert.Contains("No stable connection", dashboard.Label14.Text)
                    ' Switching back to the local server must turn the warning into the connected
                    ' text on the next probe.
                    TestDatabase.UseLocalServer()
                    Assert.True(Probed(dashboard))
                    Assert.Equal("     Connected with dravevex database", dashboard.Label14.Text)
                Finally
                    TestDatabase.UseLocalServer()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' A signed-in user of a group of its own, with Ana Ilic (valid) and Gone Jovic (expired), its licence ending in
    ''' 45 days and its session on this device; the dashboard shown and loaded as the program shows it.
    ''' </summary>
    Private Shared Sub WithDashboard(steps As Action(Of Dashboard, Integer))
        ' TestUser is disposed after the Finally, so the user's books are deleted before the user
        ' goes.
        Using user As New TestUser()
            ' group_id = id makes the user the only member of its own group, and device_id is this
            ' machine's ID from DashboardNew, so the session check sees the session held here.
            Execute("UPDATE users SET group_id = id, expires_on = @p1, device_id = @p2 WHERE id = @p0", user.Id, Date.Today.AddDays(45), Sanitary_Book_Manager.My.MyProject.Forms.DashboardNew.GetDeviceID())
            ' 90 days left keeps Ana Ilic valid; -5 puts Gone Jovic's end date five days in the
            ' past.
            AddBook(user.Id, "Ana Ilic", 90)
            AddBook(user.Id, "Gone Jovic", -5)
            Try
                OnOwnThread(
                    Sub()
                        ' The logged-in IDs are set on the dashboard's own thread before the form
                        ' is made, so its load sees this user and group.
                        LoggedInUserID = user.Id
                        LoggedInGroupID = user.Id
                        Using dashboard As New Dashboard()
                            dashboard.Show()
                            ' The rows are filled after Show returns, so messages are pumped until
                            ' both seeded books are listed, for at most 60000 ms.
                            Assert.True(PumpUntil(Function() Rows(dashboard).Count() = 2, 60000))
                            steps(dashboard, user.Id)
                            ' Both timers are stopped before the Using disposes the form.
                            dashboard.forceLogoutTimer.Stop()
                            dashboard.netTimer.Stop()
                        End Using
                    End Sub)
            Finally
                ' Books added during a test, such as Nova Knjiga or Bez Datuma, share the user id
                ' and are removed here too.
                Execute("DELETE FROM health_books WHERE user_id = @p0", user.Id)
            End Try
        End Using
    End Sub

    Private Shared Sub AddBook(userId As Integer, name As String, daysLeft As Integer)
        ' The name is split at spaces into first and last name, so it needs at least one space and
        ' a third word is dropped. The book runs 180 days and ends daysLeft days from today: 90
        ' gives a start 90 days ago and an end 90 days ahead. Every book is stored as 'Valid' with
        ' the same email, whatever its dates.
        Execute("INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, user_email, status)
                 VALUES (@p0, @p1, @p2, @p3, @p4, 'book@example.test', 'Valid')",
                userId, name.Split(" "c)(0), name.Split(" "c)(1), Date.Today.AddDays(daysLeft - 180), Date.Today.AddDays(daysLeft))
    End Sub

    Private Shared Function Rows(dashboard As Dashboard) As IEnumerable(Of sqldatabaselist)
        ' database_load is private, so it is found by name; only its sqldatabaselist children
        ' count as rows.
        Return Member(Of Control)(dashboard, "database_load").Controls.OfType(Of sqldatabaselist)()
    End Function

    ''' <summary>The file's text through Ghostscript (which the PDF printer uses).</summary>
    Private Shared Function PdfText(pdf As String) As String
        ' Ghostscript's txtwrite device writes the text to standard output (-sOutputFile=-), and
        ' -q, -dNOPAUSE and -dBATCH keep it from printing banners or pausing. The output is read
        ' to the end before WaitForExit, because waiting first could block once the pipe fills.
        Using gs As Process = Process.Start(New ProcessStartInfo("gs", $"-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- ""{pdf}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text As String = gs.StandardOutput.ReadToEnd()
            gs.WaitForExit()
            Return text
        End Using
    End Function

End Class
