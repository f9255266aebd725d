Imports System.IO
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' HACCP plan and HACCP records (list, search, add new, archive with its versions, disable, delete) on the
' local database, as the test's own user and group. Needs a display (xvfb-run): file dialogs are answered,
' questions answered Yes and other dialogs closed, as a user would.
Public Class HaccpDocumentTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a fresh instance per test and calls Dispose after it, so each test gets its
    ''' own user, PDF path and host form.
    ''' </summary>
    Private ReadOnly user As New TestUser()
    Private ReadOnly pdf As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")
    ''' <summary>
    ''' The lists are docked into this host form, sized so that their rows lay out as on screen.
    ''' </summary>
    Private ReadOnly host As New Form With {.Width = 1200, .Height = 700}

    Public Sub New()
        user.SignInWithAGroupOfItsOwn()
        ' Every file dialog in these tests is answered with this small file, which starts with a
        ' PDF header.
        File.WriteAllText(pdf, "%PDF-1.4 test")
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingNames()
        AddRow("haccp", "Cooling plan", 1, user.Id)
        AddRow("haccp", "Cooking plan", 1, user.Id)
        Dim plans = ShowList("haccp", "HACCP Plan")

        plans.txtSearch.Text = "COOL"

        ' Searching hides rows instead of removing them, so only visible rows are compared. "COOL"
        ' matches "Cooling plan" regardless of case, but not "Cooking plan".
        Assert.Equal({"Cooling plan"}, Rows(plans).Where(Function(r) r.Visible).Select(Function(r) r.lblDocName.Text))
    End Sub

    <Fact>
    Public Sub ARowOpensItsArchiveWhereANewVersionArchivesTheOldOneWhichStillOpens()
        AddRow("haccp", "Plan V", 1, user.Id)
        Dim plans = ShowList("haccp", "HACCP Plan")
        ' Click returns the forms the action showed; the row's more button must open exactly one
        ' Archive.
        Dim opened = Click(AddressOf Rows(plans).Single().btnMore.PerformClick)
        ' doc_version 1 is shown as v1.0.1, after the name and two spaces.
        Assert.Equal("Plan V  (v1.0.1)", Title(opened.OfType(Of Archive)().Single()))

        Using archive As New Archive(plans, "Plan V", "haccp")
            archive.Show()
            ' Guna2Button4, with the PDF path answering the file dialog, uploads a new version.
            ' That moves the title to v1.0.2 and turns v1.0.1 into an old card.
            Click(AddressOf archive.Guna2Button4.PerformClick, pdf)

            Assert.Equal("Plan V  (v1.0.2)", Title(archive))
            Dim card = archive.FlowLayoutArchive.Controls.OfType(Of UC_OldHaccpDoc)().Single()
            Assert.Equal("Plan V (v1.0.1)", card.lblTitle.Text)
            Assert.Single(Click(AddressOf card.btnOpen.PerformClick).OfType(Of frmResultViewer)())
        End Using
    End Sub

    <Fact>
    Public Sub ADisabledDocumentLeavesTheListAndIsShownUnderShowDisabled()
        AddRow("haccp_records", "Record D", 1, user.Id)
        Dim records = ShowList("haccp_records", "HACCP Records")
        ' Inside the archive, drive presses Guna2Button3, and Click then closes it. The disabled
        ' record must leave the normal list.
        Click(AddressOf Rows(records).Single().btnMore.PerformClick, drive:=Sub(archive) CType(archive, Archive).Guna2Button3.PerformClick())
        Assert.Empty(Rows(records))

        records.Guna2Button3.PerformClick()

        Dim row = Rows(records).Single()
        ' The shown file name, f.pdf, is the one AddRow stores.
        Assert.Equal({"Record D", "Disabled", "f.pdf"}, {row.lblDocName.Text, row.lblStatus.Text, row.lblFile.Text})
    End Sub

    <Fact>
    Public Sub DeletingADisabledDocumentRemovesEveryVersionOfTheGroup()
        Using other As New TestUser()
            Try
                ' This moves the second user into the group whose id equals the test user's id, so
                ' both rows of Plan X count as one group's document.
                Execute("UPDATE users SET group_id = @p0 WHERE id = @p1", user.Id, other.Id)
                AddRow("haccp", "Plan X", 1, user.Id, "is_archived = 1, is_disabled = 1")
                AddRow("haccp", "Plan X", 2, other.Id, "is_archived = 1, is_disabled = 1")
                Dim plans = ShowList("haccp", "HACCP Plan")
                plans.Guna2Button3.PerformClick()
                ' The two versions of Plan X appear as a single row.
                Assert.Single(Rows(plans))

                Click(AddressOf Rows(plans).Single().btnMore.PerformClick, drive:=Sub(archive) CType(archive, Archive).Guna2Button5.PerformClick())

                Assert.Equal(0L, Execute("SELECT COUNT(*) FROM water_analysis WHERE user_id IN (@p0, @p1)", user.Id, other.Id))
                Assert.Empty(Rows(plans))
            Finally
                ' Dispose only removes the first user's rows, so this clears the second user's
                ' rows before that user is disposed.
                Execute("DELETE FROM water_analysis WHERE user_id = @p0", other.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlansAndRecordsAddedWithAddNewAppearNewestFirstAndOneSavedAgainTakesTheNextVersionThePlanArchivingItsOld()
        Dim plans = ShowList("haccp", "HACCP Plan")
        AddNew(plans, "Plan A")
        AddNew(plans, "Plan S")
        AddNew(plans, "Plan S")
        Dim records = ShowList("haccp_records", "HACCP Records")
        AddNew(records, "Record S")
        AddNew(records, "Record S")

        ' Newest appears first, and Plan S, saved twice, is listed once.
        Assert.Equal({"Plan S", "Plan A"}, Names(plans))
        Assert.Equal({"Op Plan S", "Op Plan A"}, Rows(plans).Select(Function(r) r.lblOperater.Text))
        Assert.Equal({"Record S"}, Names(records))
        Assert.Equal(Path.GetFileName(pdf), Rows(records).Single().lblFile.Text)
        ' The rows in id order are: Plan A at 1:0, the first Plan S archived at 1:1, and its
        ' resave at 2:0. The record's resave also takes version 2, but its version 1 stays
        ' unarchived at 0.
        Assert.Equal("haccp 1:0,haccp 1:1,haccp 2:0,haccp_records 1:0,haccp_records 2:0",
                     Execute("SELECT GROUP_CONCAT(document_type, ' ', doc_version, ':', is_archived ORDER BY id) FROM water_analysis WHERE user_id = @p0", user.Id))
    End Sub

    <Fact>
    Public Sub InALocalDatabaseSavedPlansBelongToUser0AndAreVersionedThere()
        ' Rows saved here have user_id 0, which Dispose does not delete. A unique name lets the
        ' Finally block find them.
        Dim name As String = "Local plan " & Guid.NewGuid().ToString("N")
        Try
            Module1.IsLocalDatabase = True
            Dim plans = ShowList("haccp", "HACCP Plan")
            AddNew(plans, name)
            AddNew(plans, name)
            Assert.Single(Names(plans).Where(Function(n) n = name))

            ' Both versions belong to user 0, and the first one is archived.
            Assert.Equal("0 1:1,0 2:0", Execute("SELECT GROUP_CONCAT(user_id, ' ', doc_version, ':', is_archived ORDER BY id) FROM water_analysis WHERE doc_name = @p0", name))
        Finally
            Execute("DELETE FROM water_analysis WHERE doc_name = @p0", name)
        End Try
    End Sub

    ''' <summary>
    ''' The local-database flag is reset first, so the next test starts with it off even if this one
    ''' set it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Module1.IsLocalDatabase = False
        host.Dispose()
        Execute("DELETE FROM water_analysis WHERE user_id = @p0", user.Id)
        user.Dispose()
        File.Delete(pdf)
    End Sub

    ''' <summary>The list as the Documents tree shows it.</summary>
    Private Function ShowList(documentType As String, title As String) As HACCPfrm
        ' CurrentDocumentType is set in the initializer, before SetDocumentType gives the title.
        Dim list As New HACCPfrm With {.CurrentDocumentType = documentType, .Dock = DockStyle.Fill}
        list.SetDocumentType(title)
        ' Clearing leaves only the newest list in the host.
        host.Controls.Clear()
        host.Controls.Add(list)
        host.Show()
        Return list
    End Function

    ''' <summary>Add new on the list, then name, priority and the PDF on the panel it shows, and Save.</summary>
    Private Sub AddNew(list As HACCPfrm, name As String)
        list.Guna2Button2.PerformClick()
        ' Single requires the panel from any earlier call to be closed by now.
        Dim form = Application.OpenForms.OfType(Of WaterAnalisisNew)().Single()
        ' Which panel is visible decides the fields. The plan panel has an operator box, while the
        ' records panel has none.
        If form.haccp_plan_panel.Visible Then
            form.hdocname.Text = name
            form.hprioritet.SelectedItem = "High"
            form.hoperater.Text = "Op " & name
            ' The first button picks the file, answered with the PDF path, and the second saves.
            Click(AddressOf form.Guna2Button1.PerformClick, pdf)
            Click(AddressOf form.Guna2Button4.PerformClick)
        Else
            form.Guna2TextBox4.Text = name
            form.Guna2ComboBox1.SelectedItem = "High"
            Click(AddressOf form.Guna2Button5.PerformClick, pdf)
            Click(AddressOf form.Guna2Button7.PerformClick)
        End If
    End Sub

    Private Shared Function Title(archive As Archive) As String
        Return archive.Controls.Find("lblActiveDocTitle", True).Single().Text
    End Function

    Private Shared Function Rows(list As HACCPfrm) As List(Of UCHACCP_control)
        Return list.flpRows.Controls.OfType(Of UCHACCP_control)().ToList()
    End Function

    Private Shared Function Names(list As HACCPfrm) As IEnumerable(Of String)
        Return Rows(list).Select(Function(r) r.lblDocName.Text)
    End Function

    Private Shared Sub AddRow(documentType As String, name As String, version As Integer, userId As Integer, Optional extra As String = "is_archived = 0")
        ' extra is appended to the SET clause. Its default marks the row not archived, while
        ' callers can pass archived and disabled flags instead.
        Execute("INSERT INTO water_analysis SET user_id = @p0, document_type = @p1, doc_name = @p2, doc_version = @p3, sample_date = CURDATE(), status = 'Active', priority = 'high', file_name = 'f.pdf', file_type = 'pdf', file_blob = '%PDF-1.4', " & extra,
                userId, documentType, name, version)
    End Sub

    ''' <summary>
    ''' Runs the action with its dialogs answered (a file dialog opens fileName, a question is answered Yes), after drive
    ''' has worked in a form of the program's it shows; returns the other forms it showed.
    ''' </summary>
    Private Shared Function Click(action As Action, Optional fileName As String = Nothing, Optional drive As Action(Of Form) = Nothing) As List(Of Form)
        ' Without drive, Nothing is passed on. Otherwise each form the program shows is first
        ' worked by drive and then closed, and the forms shown are returned.
        Return DialogAnswers.During(action, fileName, If(drive Is Nothing, Nothing, Sub(dialog As Form)
                                                                                        drive(dialog)
                                                                                        dialog.Close()
                                                                                    End Sub)).Forms
    End Function

End Class
