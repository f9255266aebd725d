Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' Results search (Result → ResultItemControl → frmResultViewer) and failure details
' (FDetails → UserFailureReport → frmFailureDetails). Needs a display (xvfb-run) and the local database.
Public Class ResultsAndFailureDetailsTests

    ''' <summary>
    ''' Checks the results search and the two failure screens against the local database, through
    ''' the forms' own properties and click handlers. Each test creates a TestUser, seeds
    ''' health_books rows and their results or history under it, and where the form needs them sets
    ''' Module1's logged-in IDs to that user. In a Finally it deletes what it inserted. Search
    ''' drives the Result form by setting the search box text and reads back the book ids of the
    ''' items it lists.
    ''' </summary>
    <Fact>
    Public Sub SearchFindsTheBookByPartOfItsNameInEachModeAndOpensItsResult()
        ' Ten hex digits of a fresh GUID make the last names unique, so only this test's books can
        ' match; the six-character slice from index 2 checks that part of a name is enough.
        Dim token As String = Guid.NewGuid().ToString("N").Substring(0, 10)
        Using user As New TestUser()
            ' Execute returns the id from SELECT LAST_INSERT_ID() in the same batch; the group
            ' book belongs to the user, whose group is itself.
            Dim groupBook = Execute("UPDATE users SET group_id = id WHERE id = @p0;
                                     INSERT INTO health_books (user_id, first_name, last_name) VALUES (@p0, 'Nikola', @p1); SELECT LAST_INSERT_ID();", user.Id, "Group" & token)
            ' user_id 0 gives the book found only in local mode; it has the same first name and
            ' token as the group book, so the two searches differ only by IsLocalDatabase.
            Dim localBook = Execute("INSERT INTO health_books (user_id, first_name, last_name) VALUES (0, 'Nikola', @p0); SELECT LAST_INSERT_ID();", "Local" & token)
            ' The group book gets one stored result, which the viewer must show later.
            Execute("INSERT INTO health_book_results (health_book_id, file, file_name, file_type) VALUES (@p0, @p1, 'result.pdf', '.pdf')", groupBook, New Byte() {37, 80, 68, 70})
            Try
                Module1.LoggedInUserID = user.Id
                Module1.LoggedInGroupID = user.Id
                Using form As New Result()
                    form.Show()
                    ' Focus leaves the box as a typing user would before its text is set.
                    form.searchtxt.Focus()

                    ' Outside local mode only the group book is found, though the local book's
                    ' name holds the same slice.
                    Assert.Equal({CInt(groupBook)}, Search(form, token.Substring(2, 6)))
                    ' The first item is kept to show that the next search disposes the old items
                    ' instead of only hiding them.
                    Dim found = form.FlowPanelResults.Controls(0)
                    ' Appending x gives text no name contains, so the list is empty.
                    Assert.Empty(Search(form, token & "x"))
                    Assert.True(found.IsDisposed)
                    Module1.IsLocalDatabase = True
                    Assert.Equal({CInt(localBook)}, Search(form, token.Substring(2, 6)))
                    Module1.IsLocalDatabase = False

                    ' The full token, which begins with Group's suffix only in the group book,
                    ' lists that book alone.
                    Search(form, token)
                    Dim item = CType(form.FlowPanelResults.Controls(0), ResultItemControl)
                    ' Clicking the item's name opens frmResultViewer; its selected entry is read
                    ' while the dialog is open.
                    Dim shown = WhileDialogOpen(Sub() Click(item.LblName), Function(viewer As frmResultViewer) viewer.cmbResults.Text)
                    Assert.EndsWith("result.pdf", shown)
                End Using
            Finally
                ' IsLocalDatabase is shared, so it is reset here too in case an assertion failed
                ' while it was True.
                Module1.IsLocalDatabase = False
                Execute("DELETE FROM health_book_results WHERE health_book_id = @p0", groupBook)
                Execute("DELETE FROM health_books WHERE id IN (@p0, @p1)", groupBook, localBook)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DetailsListsTheBooksWithFailuresAndTheirCount()
        Using user As New TestUser()
            ' total_failure and date_history are seeded directly; the date list ends in
            ' 2025-02-10, which the row shows as the last failure.
            Dim failedBook = Execute("UPDATE users SET group_id = id WHERE id = @p0;
                                      INSERT INTO health_books (user_id, first_name, last_name, total_failure, date_history)
                                      VALUES (@p0, 'Nikola', 'Failed', 2, '2025-01-03,2025-02-10'); SELECT LAST_INSERT_ID();", user.Id)
            ' A book with no failures, which the Bad filter must drop.
            Execute("INSERT INTO health_books (user_id, first_name, last_name) VALUES (@p0, 'Ana', 'Clean')", user.Id)
            Try
                Module1.LoggedInUserID = user.Id
                Module1.LoggedInGroupID = user.Id
                Using form As New FDetails(user.Id)
                    form.Show()
                    ' The filter is changed only once both books are listed and the combo box is
                    ' enabled, so the filter acts on a finished load.
                    Assert.True(PumpUntil(Function() form.fhistory_floatpanel.Controls.Count = 2 AndAlso form.cmbFilter.Enabled), "the group's two books are not listed")
                    form.cmbFilter.SelectedItem = "Bad"
                    Assert.True(PumpUntil(Function() form.fhistory_floatpanel.Controls.Count = 1), "the filter keeps the book without failures")

                    Dim row = CType(form.fhistory_floatpanel.Controls(0), UserFailureReport)
                    ' FullName joins first and last name, and the last date of date_history
                    ' becomes the last failure.
                    Assert.Equal({"Nikola Failed", "Last fail: 2025-02-10", "Total: 2"}, {row.FullName, row.LabelStartDate.Text, row.LabelFailureCount.Text})
                End Using
            Finally
                Execute("DELETE FROM health_books WHERE user_id = @p0", user.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ShowMoreListsEachFailureDateAndReason()
        Using user As New TestUser()
            Dim book = Execute("INSERT INTO health_books (user_id, first_name, last_name, total_failure) VALUES (@p0, 'Nikola', 'Failed', 2); SELECT LAST_INSERT_ID();", user.Id)
            ' Two history rows with times; the details list shows only their dates, newest first.
            Execute("INSERT INTO health_book_history (health_book_id, fail_date, comment)
                     VALUES (@p0, '2025-01-03 10:00', '[INVALID] Nose: Positive'), (@p0, '2025-02-10 11:00', '[INVALID] Stool culture: Positive')", book)
            Try
                ' UserFailureReport is made directly with the book id and user id, without
                ' FDetails.
                Using row As New UserFailureReport(CInt(book), user.Id)
                    Dim listed = WhileDialogOpen(Sub() row.ShowMoreButton.PerformClick(),
                                                 Function(details As frmFailureDetails) details.flpFailures.Controls.Cast(Of Histroy)().Select(Function(h) h.lblDate.Text & " " & h.komentari.Text).ToArray())
                    Assert.Equal({"2025-02-10 [INVALID] Stool culture: Positive", "2025-01-03 [INVALID] Nose: Positive"}, listed)
                End Using
            Finally
                Execute("DELETE FROM health_book_history WHERE health_book_id = @p0", book)
                Execute("DELETE FROM health_books WHERE id = @p0", book)
            End Try
        End Using
    End Sub

    ''' <summary>Types the text into the search box as a user does, and returns the book ids listed.</summary>
    Private Shared Function Search(form As Result, text As String) As Integer()
        ' Setting Text fires the box's change handling, which the next line relies on to have
        ' rebuilt FlowPanelResults, since no messages are pumped in between.
        form.searchtxt.Text = text
        Return form.FlowPanelResults.Controls.Cast(Of ResultItemControl)().Select(Function(item) item.HbId).ToArray()
    End Function

End Class
