Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The main window (DashboardNew) through its own handlers, on the local database, and the login
' window's sign-in in the program itself before its logout. Each dashboard lives on a thread of its own, so its load, timers
' and awaited work stop with that thread. Needs a display (xvfb-run) with xdotool.
Public Class DashboardTests

    Public Sub New()
        ' Each test points the program at the local database server and resets the ad setting; the
        ' local-mode test sets ad to True and back itself.
        TestDatabase.UseLocalServer()
        Sanitary_Book_Manager.My.Settings.ad = False
    End Sub

    <Fact>
    Public Sub SignInShowsTheDefaultDashboardWhoseLoadListsTheGroupsBooksAndTheLicenceDays()
        Using user As New TestUser()
            ' group_id = id puts the user in a group of its own, and expires_on 45 days ahead is
            ' what Label12 (days) and Label29 (date) must show.
            Execute("UPDATE users SET group_id = id, expires_on = @p1 WHERE id = @p0", user.Id, Date.Today.AddDays(45))
            AddBook(user.Id, "Ana", 90)
            Try
                ' The login and dashboard are created on a separate thread, so the load, the
                ' timers and the awaited work of this dashboard end with that thread rather than
                ' carrying into the next test.
                OnOwnThread(
                    Sub()
                        Using login As New Form1(), dialogs As New DialogAnswers()
                            login.Show()
                            login.login_metod.SelectedIndex = 0
                            login.cmbmail.Text = user.Email
                            login.txtPasswordnew.Text = TestUser.Password
                            ' Member reads a control that is not public on the form by its name;
                            ' the click runs the sign-in as the button does.
                            Member(Of Button)(login, "login_btn_globaldatabasae").PerformClick()

                            ' The dashboard the sign-in shows is the default instance from
                            ' My.Forms, so the test reads that one rather than making its own.
                            Dim dashboard As DashboardNew = Sanitary_Book_Manager.My.MyProject.Forms.DashboardNew
                            Loaded(dashboard)
                            Assert.True(dashboard.Visible AndAlso Not login.Visible)
                            Assert.Equal({"Ana Ilic"}, Rows(dashboard).Select(Function(r) r.fullname.Text))
                            ' One valid book of one gives "1 (100%)"; lblusername shows the name
                            ' TestUser gives the account.
                            Assert.Equal({"1", "1 (100%)", "1-1 of 1 items", "Test User"}, {dashboard.lblTotalBooks.Text, dashboard.lblValidBooks.Text, dashboard.lblItemsInfo.Text, dashboard.lblusername.Text})
                            Assert.Equal({"45", Date.Today.AddDays(45).ToString("dd.MM.yyyy")}, {dashboard.Label12.Text, dashboard.Label29.Text})
                            Assert.DoesNotContain(dialogs.Messages, Function(message) message.StartsWith("Error"))
                            Leave(dashboard)
                        End Using
                    End Sub)
            Finally
                ' The books are removed even when an assertion on the other thread has failed.
                DeleteBooks(user.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheGroupsBooksAreCountedAndPagedAndAReloadKeepsThePage()
        WithDashboard(AddressOf AddTwentyFiveBooks,
            Sub(dashboard, dialogs, user)
                ' Of 25 books, the 22 DayNN books are valid, Gone01 and Gone40 have expired and
                ' Carrier has status Invalid: 22/25 = 88%, 2/25 = 8%, 1/25 = 4%.
                Assert.Equal({"25", "22 (88%)", "2 (8%)", "1 (4%)"}, {dashboard.lblTotalBooks.Text, dashboard.lblValidBooks.Text, dashboard.lblExpiredBooks.Text, dashboard.lblkliconose.Text})
                Assert.Equal({22, 25}, {dashboard.prgValidBooks.Value, dashboard.prgValidBooks.Maximum})
                ' The alert counts the book without results; the cards are the ten soonest of the twelve ending in 0-30 days.
                Assert.StartsWith("1 employee(s) are missing", Member(Of Label)(dashboard, "lblMissingResultsAlert").Text)
                Dim cards = dashboard.nextexpirepanel.Controls.OfType(Of NextExpireUC)().ToList()
                ' The first card's Tag holds the database id of Day00, the book ending soonest, so
                ' the difference from that id must be 0.
                Assert.Equal({10, 0}, {cards.Count, CInt(cards(0).Tag) - Rows(dashboard).First(Function(r) r.fullname.Text = "Day00 Ilic").DatabaseId})

                ' The default page size is 10, so page 1 shows rows 1 to 10 and the other rows
                ' stay in the panel hidden.
                Assert.Equal({"1-10 of 25 items", "10"}, {dashboard.lblItemsInfo.Text, Visible(dashboard).Count.ToString()})
                ' Raise calls the button's protected OnClick, as a real click would. Two clicks
                ' move from page 1 to page 3, the last page, so Next is disabled.
                Raise(dashboard.btnNextPage, "OnClick", EventArgs.Empty)
                Raise(dashboard.btnNextPage, "OnClick", EventArgs.Empty)
                Assert.Equal({"21-25 of 25 items", "5", "False"}, {dashboard.lblItemsInfo.Text, Visible(dashboard).Count.ToString(), dashboard.btnNextPage.Enabled.ToString()})

                ' The reload rebuilds the rows but stays on page 3 instead of jumping back to page
                ' 1.
                dashboard.RefreshEmployeesAfterSave()
                Assert.Equal({"21-25 of 25 items", "5"}, {dashboard.lblItemsInfo.Text, Visible(dashboard).Count.ToString()})
                ' Choosing "All" shows all 25 rows on one page.
                dashboard.cmbPageSize.SelectedItem = "All"
                Assert.Equal(25, Visible(dashboard).Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachFilterAndTheSearchShowTheirRowsByPageAndSortOrdersThemByName()
        WithDashboard(AddressOf AddTwentyFiveBooks,
            Sub(dashboard, dialogs, user)
                ' Ending today and in 30 days are in the 30-day view; in 31 days and yesterday are not.
                Raise(dashboard.label3da, "OnClick", EventArgs.Empty)
                ' 12 books end in 0 to 30 days: Day00 to Day20 in steps of 2 (11 books) and Day30.
                ' Only in this view is the send-alert button visible.
                Assert.Equal({"1-10 of 12 items", "10", "True"}, {dashboard.lblItemsInfo.Text, Visible(dashboard).Count.ToString(), dashboard.btnsendalert.Visible.ToString()})
                ' The page size set to "All" here is still in force for the rest of the test,
                ' which is why all 25 rows are visible at the end.
                dashboard.cmbPageSize.SelectedItem = "All"
                ' i runs 0 to 11: i*2 gives Day00 to Day20 and i = 11 gives Day30. Both sides are
                ' sorted, so only the set of rows is checked here.
                Assert.Equal(Enumerable.Range(0, 12).Select(Function(i) $"Day{If(i = 11, 30, i * 2):00} Ilic"), Visible(dashboard).Select(Function(r) r.fullname.Text).OrderBy(Function(n) n))

                ' This view shows only the expired books.
                Raise(dashboard.label2da, "OnClick", EventArgs.Empty)
                Assert.Equal({"Gone01 Ilic", "Gone40 Ilic"}, Visible(dashboard).Select(Function(r) r.fullname.Text).OrderBy(Function(n) n))
                ' Label21 shows only the book whose status is Invalid.
                Raise(Member(Of Label)(dashboard, "Label21"), "OnClick", EventArgs.Empty)
                Assert.Equal({"Carrier Ilic"}, Visible(dashboard).Select(Function(r) r.fullname.Text))

                ' The refresh brings back the full list before the search is applied.
                dashboard.refreshbutton.PerformClick()
                dashboard.search_txt.Text = "gone"
                ' The search is not case-sensitive, and the expected order puts Gone40, which has
                ' the earlier end date, before Gone01.
                Assert.Equal({"Gone40 Ilic", "Gone01 Ilic"}, Visible(dashboard).Select(Function(r) r.fullname.Text))
                dashboard.search_txt.Text = ""
                ' Guna2Button5 sorts the rows by name, so the visible names must already be in
                ' alphabetical order.
                dashboard.Guna2Button5.PerformClick()
                Dim names = Visible(dashboard).Select(Function(r) r.fullname.Text).ToList()
                Assert.Equal(names.OrderBy(Function(n) n), names)
                Assert.Equal(25, names.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub InLocalModeTheListAndTheStatsAreTheUserZeroBooks()
        Dim localName As String = "Local" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' user_id 0 marks the book as one of the local user's; the two statements run as one
        ' command and return the new id.
        Dim localBook As Integer = CInt(Execute("INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, status) VALUES (0, @p0, 'Ilic', CURDATE(), CURDATE() + INTERVAL 60 DAY, 'Valid'); SELECT LAST_INSERT_ID();", localName))
        Try
            ' With ad set to True the dashboard shows the user-0 books instead of the signed-in
            ' user's group.
            Sanitary_Book_Manager.My.Settings.ad = True
            WithDashboard(Sub(userId) AddBook(userId, "Group", 60),
                Sub(dashboard, dialogs, user)
                    Dim names = Rows(dashboard).Select(Function(r) r.fullname.Text).ToList()
                    Assert.Contains(localName & " Ilic", names)
                    Assert.DoesNotContain("Group Ilic", names)
                    ' The total counts exactly the rows listed, so the group's own book counts
                    ' nowhere.
                    Assert.Equal(names.Count.ToString(), dashboard.lblTotalBooks.Text)
                End Sub)
        Finally
            Sanitary_Book_Manager.My.Settings.ad = False
            ' Local mode is switched off here too, so later tests use the global data again.
            Module1.IsLocalDatabase = False
            Execute("DELETE FROM health_books WHERE id = @p0", localBook)
        End Try
    End Sub

    <Fact>
    Public Sub ARowShowsItsCardOpensItsProfileEditsAndDeletes()
        WithDashboard(
            Sub(userId)
                Dim bookId = AddBook(userId, "Ana", 10)
                ' An 8×8 PNG is stored in the picture column, so the row has a profile image to
                ' show.
                Using picture As New Drawing.Bitmap(8, 8), stream As New MemoryStream()
                    picture.Save(stream, Drawing.Imaging.ImageFormat.Png)
                    Execute("UPDATE health_books SET picture = @p1 WHERE id = @p0", bookId, stream.ToArray())
                End Using
                ' One history row means the profile's history panel holds exactly one entry.
                Execute("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@p0, NOW(), 'Created')", bookId)
            End Sub,
            Sub(dashboard, dialogs, user)
                Dim row = Rows(dashboard).Single()
                Assert.NotNull(row.ProfileImage)

                ' Entering the picture opens a HoverCard with the name and the days left; leaving
                ' it closes the card.
                Raise(Member(Of Control)(row, "profilePictureBox"), "OnMouseEnter", EventArgs.Empty)
                Dim card = Application.OpenForms.OfType(Of HoverCard)().Single()
                Assert.Equal({"Ana Ilic", "10 day(s) left"}, {card.lblFullName.Text, card.lblDaysLeft.Text})
                Raise(Member(Of Control)(row, "profilePictureBox"), "OnMouseLeave", EventArgs.Empty)
                Assert.Empty(Application.OpenForms.OfType(Of HoverCard)())

                ' A right click is the row's menu; a left click selects the row and opens its profile, history once.
                Raise(row.fullname, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                ' The right click opens a menu but no owned form.
                Assert.Empty(dashboard.OwnedForms)
                Raise(row.fullname, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                ' The left click opens the profile owned by the dashboard, for this row's book.
                Dim profile = dashboard.OwnedForms.OfType(Of ProfilView)().Single()
                Assert.Equal({row.DatabaseId, 1}, {profile.HealthBookId, profile.flpHistory.Controls.Count})
                Assert.True(row.IsSelected)
                profile.Dispose()

                row.btnedituser.PerformClick()
                ' The edit form is caught by DialogAnswers, and it carries the id of the book
                ' being edited.
                Assert.Equal(row.DatabaseId, dialogs.Forms.OfType(Of EditEmployeeForm)().Single().edit_book_id)

                ' Deleting, with its dialogs answered, removes both the row and the book from the
                ' database.
                row.delete_user_btn.PerformClick()
                Assert.Empty(Rows(dashboard))
                Assert.Equal(0L, Execute("SELECT COUNT(*) FROM health_books WHERE user_id = @p0", user))
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePdfAndTheCsvHoldTheRowsShownOnThePage()
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim csv As String = Path.ChangeExtension(pdf, ".csv")
        Try
            WithDashboard(AddressOf AddTwentyFiveBooks,
                Sub(dashboard, dialogs, user)
                    ' shown holds the 10 names of the current page, the only rows the exports must
                    ' contain.
                    Dim shown = Visible(dashboard).Select(Function(r) r.fullname.Text).ToList()
                    dialogs.FileName = pdf
                    dashboard.Guna2Button3.PerformClick()
                    ' The text of page 1 of the PDF is read raw. Text drawn in a PDF appears as a
                    ' literal in parentheses, so each name is searched for as "(name)".
                    Dim content As String = Encoding.ASCII.GetString(New iTextSharp.text.pdf.PdfReader(pdf).GetPageContent(1))
                    Assert.All(shown, Sub(name) Assert.Contains("(" & name & ")", content))
                    ' Day31 is not on the first page, so it must not be in the export.
                    Assert.DoesNotContain("(Day31 Ilic)", content)
                    Assert.Contains("(10 records)", content)

                    dialogs.FileName = csv
                    dashboard.Guna2Button4.PerformClick()
                    Dim lines = File.ReadAllLines(csv)
                    ' The CSV has a header line plus one line per row shown: 1 + 10 = 11.
                    Assert.Equal(11, lines.Length)
                    ' The first field of the first data line is the first name shown, in double
                    ' quotes.
                    Assert.Equal("""" & shown(0) & """", lines(1).Split(","c)(0))
                End Sub)
        Finally
            File.Delete(pdf)
            File.Delete(csv)
        End Try
    End Sub

    <Fact>
    Public Sub ExpiryMailsReachTheHoldersAndTheAdminWithThePdfAndTheLogIsSavedSharedAndCleared()
        Dim saved As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".txt")
        ' SmtpSink receives mail on a local port, and SavedMailSettings points the program's mail
        ' settings at that port and puts them back when disposed.
        Using sink As New SmtpSink(), mailSettings As New SavedMailSettings(sink.Port)
            Try
                Sanitary_Book_Manager.My.Settings.admin_mail = "admin@example.test"
                WithDashboard(
                    Sub(userId)
                        ' Three books with their own addresses end in 5, 20 and 60 days; only the
                        ' first two are in the 30-day view.
                        For Each days In {5, 20, 60}
                            Execute("UPDATE health_books SET user_email = @p1 WHERE id = @p0", AddBook(userId, "Day" & days, days), $"day{days}@example.test")
                        Next
                    End Sub,
                    Sub(dashboard, dialogs, user)
                        Raise(dashboard.label3da, "OnClick", EventArgs.Empty)
                        dashboard.btnsendalert.PerformClick()
                        ' The button stays disabled while sending. The sending runs
                        ' asynchronously, so the test pumps messages until the three log lines
                        ' appear, for up to 60 seconds.
                        Assert.False(dashboard.btnsendalert.Enabled)
                        Assert.True(PumpUntil(Function() dashboard.log_list.Items.Count = 3, 60000))
                        Dim log = dashboard.log_list.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToList()
                        Assert.Equal({"✅ [SEND] Day5 Ilic - day5@example.test", "✅ [SEND] Day20 Ilic - day20@example.test", "✅ Expiration PDF sent to administrator."}, log)
                        ' The 60-day holder gets no mail; the administrator gets one mail in
                        ' addition to the two holders.
                        Assert.Equal({"admin@example.test", "day20@example.test", "day5@example.test"}, sink.Recipients.OrderBy(Function(k) k))
                        ' The attachment's file name is found in the raw text of the
                        ' administrator's mail.
                        Assert.Contains("filename=Expiring_Users_Report.pdf", sink.Mails.Single(Function(m) m.Recipients.Contains("admin@example.test")).Text, StringComparison.OrdinalIgnoreCase)

                        Dim drafts As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", "Drafts")
                        ' The drafts that already exist are listed first, so the draft written by
                        ' the share is the only new file.
                        Dim before = If(Directory.Exists(drafts), Directory.GetFiles(drafts), {})
                        Member(Of Button)(dashboard, "sharelog").PerformClick()
                        Dim draft = File.ReadAllLines(Directory.GetFiles(drafts).Except(before).Single())
                        Assert.Equal("Subject: Application log", draft(0))
                        ' The draft's second line names the attached file, and that file holds the
                        ' same lines as the log list.
                        Assert.Equal(log, File.ReadAllLines(draft(1).Substring("Attachment: ".Length)))

                        dialogs.FileName = saved
                        Member(Of Button)(dashboard, "download_log").PerformClick()
                        Assert.Equal(log, File.ReadAllLines(saved))
                        Member(Of Button)(dashboard, "clearlog").PerformClick()
                        Assert.Empty(dashboard.log_list.Items)
                    End Sub)
            Finally
                File.Delete(saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheBannerShowsWhenTheGlobalServerCannotBeReachedAndHidesWhenItCan()
        WithDashboard(Sub(userId) Return,
            Sub(dashboard, dialogs, user)
                Try
                    ' Loopback, where no database listens.
                    Sanitary_Book_Manager.My.Settings.GlobalServer = "127.0.0.2"
                    ' With the global server unreachable the probe shows the banner with its
                    ' message.
                    Assert.True(Probed(dashboard))
                    Assert.True(dashboard.ShowNetBanner.Visible)
                    Assert.Contains("No stable connection", Member(Of Label)(dashboard, "Label19").Text)
                Finally
                    ' The local server is restored inside Finally, so a failed assertion does not
                    ' leave the address unreachable for later tests.
                    TestDatabase.UseLocalServer()
                End Try
                Assert.True(Probed(dashboard))
                Assert.False(dashboard.ShowNetBanner.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SignInTakesTheSessionHidingTheLoginAndLogoutEndsItAndTheProgramStartsAgainAtTheLogin()
        ' The program itself, driven as a user drives it: the dashboard's load goes on in the program's message loop,
        ' and the restart is a new process. Windows this process still shows are not the program's.
        Dim others As String() = Xdotool("search --onlyvisible --name ^(LoginForm|Test.User|Logout|Yes|OK)$")
        ' On a machine without SBMService the dashboard's first load installs it and says so.
        Dim installsTheService As Boolean = Not SBMServiceInstaller.ServiceExists()
        Using user As New TestUser(), program As New ProgramRun()
            ' device_id is set to another machine's value, so the check after the sign-in shows
            ' that the sign-in overwrote it with this machine's id.
            Execute("UPDATE users SET group_id = id, device_id = 'OTHER-PC' WHERE id = @p0", user.Id)
            ' Windows that were already visible before the program started are excluded, so each
            ' wait finds the program's own window.
            Dim login As String = WaitForWindow("LoginForm", others)
            SignInThroughTheWindow(login, user)
            WaitForWindow("Test.User", others)
            If installsTheService Then
                WaitForWindow("SBM.Service", others)
                ' The service installer's message is closed with OK before the test goes on.
                Xdotool($"mousemove --window {WaitForWindow("OK", others)} 10 10 click 1")
            End If
            Assert.DoesNotContain(login, Xdotool("search --onlyvisible --name ^LoginForm$"))
            Using dashboard As New DashboardNew()
                ' A new DashboardNew is built only to compute this machine's device id, the same
                ' value the sign-in stored.
                Assert.Equal(dashboard.GetDeviceID(), Execute("SELECT device_id FROM users WHERE id = @p0", user.Id))
            End Using
            Xdotool($"mousemove --window {WaitForWindow("Logout", others)} 10 10 click 1")
            Xdotool($"mousemove --window {WaitForWindow("Yes", others)} 10 10 click 1")

            ' Logout ends this process. The login that then appears belongs to a new process, and
            ' logging out cleared the device id.
            Assert.True(program.Program.WaitForExit(60000), "the program did not end")
            WaitForWindow("LoginForm", others)
            Assert.IsType(Of DBNull)(Execute("SELECT device_id FROM users WHERE id = @p0", user.Id))
        End Using
    End Sub

    ''' <summary>Twenty-five books of the user: twelve ending in 0 to 30 days (Day00 ... Day22, Day30), Day31 to Day40 later
    ''' (Day40 without results), Gone01 and Gone40 expired, and Carrier invalid.</summary>
    Private Shared Sub AddTwentyFiveBooks(userId As Integer)
        ' The even days 0 to 20 give 11 books and the days 30 to 40 give 11 more; Day40 is the one
        ' without results.
        For Each days In Enumerable.Range(0, 11).Select(Function(i) i * 2).Concat(Enumerable.Range(30, 11))
            AddBook(userId, $"Day{days:00}", days, results:=days <> 40)
        Next
        AddBook(userId, "Gone01", -1)
        AddBook(userId, "Gone40", -40)
        AddBook(userId, "Carrier", 100, "Invalid")
    End Sub

    ''' <summary>A book (first name, Ilic) ending in the given days, with all four microbiology protocols unless asked.</summary>
    Private Shared Function AddBook(userId As Integer, firstName As String, days As Integer, Optional status As String = "Valid", Optional results As Boolean = True) As Integer
        ' The book starts 180 days before it ends. All books get the same address, and the new id
        ' is returned by the second statement.
        Dim bookId = CInt(Execute("INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, user_email, status) VALUES (@p0, @p1, 'Ilic', @p2, @p3, 'ana@example.test', @p4); SELECT LAST_INSERT_ID();",
                                  userId, firstName, Date.Today.AddDays(days - 180), Date.Today.AddDays(days), status))
        If results Then
            ' An examination with all four protocols filled counts as results; a book without this
            ' row is one the dashboard reports as missing results.
            Dim examId = CInt(Execute("INSERT INTO sanitary_examinations (health_book_id, examination_date) VALUES (@p0, CURDATE()); SELECT LAST_INSERT_ID();", bookId))
            Execute("INSERT INTO sanitary_microbiology (examination_id, nose_protocol, throat_protocol, stool_culture_protocol, parasites_protocol) VALUES (@p0, 'N', 'T', 'S', 'P')", examId)
        End If
        Return bookId
    End Function

    Private Shared Sub DeleteBooks(userId As Integer)
        ' The deletes go from children to parents: each join finds the user's books through rows
        ' that are deleted only in a later statement.
        Execute("DELETE m FROM sanitary_microbiology m JOIN sanitary_examinations e ON e.id = m.examination_id JOIN health_books b ON b.id = e.health_book_id WHERE b.user_id = @p0", userId)
        Execute("DELETE e FROM sanitary_examinations e JOIN health_books b ON b.id = e.health_book_id WHERE b.user_id = @p0", userId)
        Execute("DELETE h FROM health_book_history h JOIN health_books b ON b.id = h.health_book_id WHERE b.user_id = @p0", userId)
        Execute("DELETE FROM health_books WHERE user_id = @p0", userId)
    End Sub

    ''' <summary>A user in a group of its own with the books addBooks gives it, signed in; its dashboard is shown as the
    ''' login shows it and loaded, then the steps run with the dialogs answered.</summary>
    Private Shared Sub WithDashboard(addBooks As Action(Of Integer), steps As Action(Of DashboardNew, DialogAnswers, Integer))
        Using user As New TestUser()
            ' The licence expiry is 90 days ahead, so the dashboard's load sees a valid licence.
            Execute("UPDATE users SET group_id = id, expires_on = @p1 WHERE id = @p0", user.Id, Date.Today.AddDays(90))
            Try
                addBooks(user.Id)
                OnOwnThread(
                    Sub()
                        ' The session globals are set directly, so the dashboard loads for this
                        ' user without going through the login window.
                        LoggedInUserID = user.Id
                        LoggedInGroupID = user.Id
                        LoggedInFullName = "Test User"
                        Using dialogs As New DialogAnswers()
                            Dim dashboard As New DashboardNew()
                            dashboard.Show()
                            Loaded(dashboard)
                            steps(dashboard, dialogs, user.Id)
                            Leave(dashboard)
                        End Using
                    End Sub)
            Finally
                DeleteBooks(user.Id)
            End Try
        End Using
    End Sub

    ''' <summary>Waits for the dashboard's load to finish: it fills the page sizes last.</summary>
    Private Shared Sub Loaded(dashboard As DashboardNew)
        ' The load fills the page-size list last, so its four items show that the whole load has
        ' finished; the wait allows up to 60 seconds.
        Assert.True(PumpUntil(Function() dashboard.cmbPageSize.Items.Count = 4, 60000))
    End Sub

    ''' <summary>Stops the dashboard's session timers and hides it; closing it would end the process.</summary>
    Private Shared Sub Leave(dashboard As DashboardNew)
        ' Both timers are stopped, so neither fires on the hidden form after the test.
        dashboard.forceLogoutTimer.Stop()
        dashboard.netTimer.Stop()
        dashboard.Hide()
    End Sub

    Private Shared Function Rows(dashboard As DashboardNew) As IEnumerable(Of sqldatabaselist)
        ' Every row control in the panel, including the rows hidden because they are on other
        ' pages.
        Return dashboard.database_load.Controls.OfType(Of sqldatabaselist)()
    End Function

    Private Shared Function Visible(dashboard As DashboardNew) As List(Of sqldatabaselist)
        ' Only the rows of the current page, which are the visible ones.
        Return Rows(dashboard).Where(Function(r) r.Visible).ToList()
    End Function

End Class
