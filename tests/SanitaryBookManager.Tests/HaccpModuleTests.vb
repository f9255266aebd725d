Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The HACCP screens (CCP logs and their corrective actions, internal audits, traceability, cleaning, maintenance,
' allergens) through the screens' own handlers, on the program's database as the test's own user without a
' group. Needs a display (xvfb-run): message boxes are closed, file dialogs answered and the corrective action
' and audit dialogs filled as a user would.
Public Class HaccpModuleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so every test gets its own
    ''' TestUser, and Dispose removes only that user's rows.
    ''' </summary>
    Private ReadOnly user As New TestUser()
    ''' <summary>
    ''' Every screen a test uses is placed alone in this form by Show. Because the form is shown in
    ''' the constructor, the screens are created inside a live window.
    ''' </summary>
    Private ReadOnly host As New Form With {.Width = 1400, .Height = 950}
    ''' <summary>
    ''' Eight hex characters of a fresh GUID. They are added to CCP names stored under user 0 and to
    ''' the temporary file name, so Dispose can find those rows by suffix, since user id cannot tell
    ''' them apart.
    ''' </summary>
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>
    ''' The program's session is set to the test user with group 0 before any screen is created, so
    ''' each screen loads and saves rows as that user alone.
    ''' </summary>
    Public Sub New()
        Module1.LoggedInUserID = user.Id
        Module1.LoggedInGroupID = 0
        host.Show()
    End Sub

    ''' <summary>
    ''' A test may switch to the local database, so the flag is turned back off before the cleanup
    ''' statements run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Module1.IsLocalDatabase = False
        host.Dispose()
        ' Clears every HACCP table a test can write to, by the test user's id.
        For Each table In {"haccp_ccp_logs", "haccp_corrective_actions", "haccp_internal_audits", "haccp_traceability",
                           "haccp_cleaning_plan", "haccp_cleaning_records", "haccp_maintenance_plan", "haccp_maintenance_records"}
            Execute("DELETE FROM " & table & " WHERE user_id = @p0", user.Id)
        Next
        ' The local-database test stores rows under user 0, which the loop above cannot reach.
        ' Only names ending in this test's tag are deleted, so other user-0 rows stay.
        Execute("DELETE FROM haccp_ccp_logs WHERE user_id = 0 AND ccp_name LIKE @p0", "%" & tag)
        ' Allergen items carry no user id, so they are found through their product. They must go
        ' before the products, because once the products are deleted this join finds nothing.
        Execute("DELETE i FROM haccp_allergen_product_items i JOIN haccp_allergen_products p ON p.id = i.allergen_product_id WHERE p.user_id = @p0", user.Id)
        Execute("DELETE FROM haccp_allergen_products WHERE user_id = @p0", user.Id)
        ' The user is disposed last, after every row that points at its id is gone.
        user.Dispose()
    End Sub

    <Fact>
    Public Sub ACcpReadingOutsideItsLimitLeadsToACorrectiveActionThatCorrectiveActionsListsAndEdits()
        Dim logs = Show(New UC_CCPLogs())
        ' Guna2Button1 starts a new entry. Saving it empty yields exactly one message box and
        ' nothing else.
        logs.Guna2Button1.PerformClick()
        Assert.Equal({"CCP name is required."}, Answering(AddressOf logs.btnSave.PerformClick))

        ' Within its limit: saved, no corrective action asked for.
        Reading(logs, "Fridge", "", "5", "3")
        Assert.Equal({"CCP log saved successfully."}, Answering(AddressOf logs.btnSave.PerformClick))

        logs.Guna2Button1.PerformClick()
        ' Minimum 75, measured 68: below the limit, so saving opens frmCorrectiveAction. Its CCP
        ' name is already filled in from the log.
        Reading(logs, "Cooking", "75", "", "68")
        Answering(AddressOf logs.btnSave.PerformClick,
                  Sub(f)
                      Dim action = DirectCast(f, frmCorrectiveAction)
                      Assert.Equal("Cooking", action.defName.Text)
                      action.txtActionTaken.Text = "Cooked on to 80"
                      action.txtResponsible.Text = "Chef"
                      action.Guna2Button3.PerformClick()
                  End Sub)
        ' The failing reading is stored with result "Not OK". Its id is what the corrective action
        ' must point to.
        Dim logId = Execute("SELECT id FROM haccp_ccp_logs WHERE user_id = @p0 AND ccp_name = 'Cooking' AND result = 'Not OK'", user.Id)
        ' The new action links to that log and describes the deviation from both numbers (68
        ' against 75). Its status starts as Open.
        Assert.Equal(logId & "|Cooking|Reading 68 below the minimum 75|Open",
                     Execute("SELECT CONCAT_WS('|', log_id, ccp_name, deviation, status) FROM haccp_corrective_actions WHERE user_id = @p0", user.Id))
        ' The grid counts corrective actions per log: 1 for the failing Cooking reading and 0 for
        ' Fridge, listed in the grid's own order.
        Assert.Equal("Cooking|1,Fridge|0", Grid(logs.Guna2DataGridView1, "ccp_name", "corrective_actions"))

        ' Corrective Actions lists it; a double-click on an empty cell opens it for editing.
        Dim actions = Show(New UC_CorrectiveActions())
        Assert.Equal("Cooking", Grid(actions.Guna2DataGridView1, "ccp_name"))
        ' The verified_by cell of a new action is empty, which shows that a double-click on any
        ' cell opens the row in frmCorrectiveAction. There updatebtn stores the new status.
        Answering(Sub() DoubleClick(actions.Guna2DataGridView1, "verified_by"),
                  Sub(f)
                      Dim action = DirectCast(f, frmCorrectiveAction)
                      action.cmbStatus.SelectedItem = "Closed"
                      action.updatebtn.PerformClick()
                  End Sub)
        Assert.Equal("Closed", Execute("SELECT status FROM haccp_corrective_actions WHERE log_id = @p0", logId))
    End Sub

    <Fact>
    Public Sub AnEditedReadingGetsItsNewResultAndAsksForACorrectiveActionOnlyWhileItHasNone()
        ' Inserted directly as an OK reading: 3 lies within 0 to 5.
        Execute("INSERT INTO haccp_ccp_logs (user_id, log_datetime, ccp_name, limit_min, limit_max, measured_value, result, monitored_by)
                 VALUES (@p0, NOW(), 'Cooling', 0, 5, 3, 'OK', 'Ivo')", user.Id)
        Dim logs = Show(New UC_CCPLogs())
        ' Loading the row switches the form to edit mode. The maximum comes back as 5.00, the
        ' stored decimal with two places.
        DoubleClick(logs.Guna2DataGridView1, "notes")
        Assert.Equal("Update data|Cooling|5.00|Ivo", String.Join("|", logs.btnSave.Text, logs.txtCcpName.Text, logs.txtLimitMax.Text, logs.txtMonitoredBy.Text))

        ' Counts how often the corrective action dialog is opened across both saves.
        Dim asked = 0
        Dim fill = Sub(f As Form)
                       asked += 1
                       Dim action = DirectCast(f, frmCorrectiveAction)
                       action.txtActionTaken.Text = "Moved to the other fridge"
                       action.txtResponsible.Text = "Ivo"
                       action.Guna2Button3.PerformClick()
                   End Sub
        ' 8 is above the maximum of 5, so this save turns the result to "Not OK" and asks for an
        ' action once.
        logs.txtMeasuredValue.Text = "8"
        Answering(AddressOf logs.btnSave.PerformClick, fill)
        ' Reloads the same log and changes only its notes. It already has an action, so this save
        ' must not open the dialog again.
        DoubleClick(logs.Guna2DataGridView1, "notes")
        logs.txtNotes.Text = "Checked again"
        Answering(AddressOf logs.btnSave.PerformClick, fill)

        Assert.Equal(1, asked)
        ' A count of 1 proves both saves updated the row in place. The values show it kept Not OK
        ' and 8.00 and took the new notes.
        Assert.Equal("1|Not OK|8.00|Checked again", Execute("SELECT CONCAT_WS('|', COUNT(*), MAX(result), MAX(measured_value), MAX(notes)) FROM haccp_ccp_logs WHERE user_id = @p0", user.Id))
        Assert.Equal(1, CInt(Execute("SELECT COUNT(*) FROM haccp_corrective_actions WHERE user_id = @p0", user.Id)))
    End Sub

    <Fact>
    Public Sub LogsListTheLocalUserZeroRowsOrTheUsersAndItsGroupsAndFilterByResult()
        Using mate As New TestUser(), stranger As New TestUser()
            Try
                ' Both the test user and the mate get group id user.Id, and the session's group is
                ' set to match. The stranger stays outside the group.
                Execute("UPDATE users SET group_id = @p0 WHERE id IN (@p0, @p1)", user.Id, mate.Id)
                Module1.LoggedInGroupID = user.Id
                ' One log each for the user, the mate (the only "Not OK"), the stranger and user
                ' 0. The user-0 name carries the tag so Dispose can remove it.
                For Each owner In {({user.Id, "Mine", "OK"}), ({mate.Id, "Mate's", "Not OK"}), ({stranger.Id, "Stranger's", "OK"}), ({0, "Local " & tag, "OK"})}
                    Execute("INSERT INTO haccp_ccp_logs (user_id, log_datetime, ccp_name, limit_max, measured_value, result, monitored_by)
                             VALUES (@p0, NOW(), @p1, 5, 1, @p2, 'X')", owner(0), owner(1), owner(2))
                Next

                Dim logs = Show(New UC_CCPLogs())
                ' Sorted ordinal, so the grid's own order does not matter and "Mate's" comes
                ' before "Mine". Neither the stranger's row nor the user-0 row may appear.
                Assert.Equal("Mate's,Mine", Grid(logs.Guna2DataGridView1, {"ccp_name"}, True))
                logs.cmbResult.SelectedItem = "Not OK"
                ' The result filter applies only once LoadCCPLogs reloads the grid.
                logs.LoadCCPLogs()
                Assert.Equal("Mate's", Grid(logs.Guna2DataGridView1, "ccp_name"))

                ' Locally the list holds user 0's rows, and a new reading is stored under user 0.
                Module1.IsLocalDatabase = True
                ' A fresh screen reloads under the local flag, which Dispose resets.
                logs = Show(New UC_CCPLogs())
                ' Contains, not Equal, because the local database may hold other user-0 logs
                ' besides this one.
                Assert.Contains("Local " & tag, Grid(logs.Guna2DataGridView1, "ccp_name"))
                Assert.DoesNotContain("Mine", Grid(logs.Guna2DataGridView1, "ccp_name"))
                logs.Guna2Button1.PerformClick()
                ' Minimum 0, measured 1: within the limit, so no corrective action dialog opens.
                Reading(logs, "New " & tag, "0", "", "1")
                Answering(AddressOf logs.btnSave.PerformClick)
                Assert.Equal(0, CInt(Execute("SELECT user_id FROM haccp_ccp_logs WHERE ccp_name = @p0", "New " & tag)))
            Finally
                ' Runs before the Using block disposes mate and stranger, so their logs are gone
                ' first. Dispose only clears rows of the test's own user.
                For Each other In {mate.Id, stranger.Id}
                    Execute("DELETE FROM haccp_ccp_logs WHERE user_id = @p0", other)
                Next
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnAuditSavedByAUserWithoutAGroupIsListedAndEdited()
        Dim audits = Show(New UC_InternalAudits())
        ' Guna2Button9 opens frmInternalAudit for a new audit. Guna2Button3 in the dialog saves
        ' it.
        Answering(AddressOf audits.Guna2Button9.PerformClick,
                  Sub(f)
                      Dim audit = DirectCast(f, frmInternalAudit)
                      audit.txtArea.Text = "Kitchen"
                      audit.txtAuditor.Text = "QA"
                      audit.Guna2Button3.PerformClick()
                  End Sub)
        Assert.Equal("Kitchen", Grid(audits.Guna2DataGridView1, "audit_area"))

        ' A double-click opens the same dialog on the saved audit. Only the summary is changed, so
        ' the area must survive the update.
        Answering(Sub() DoubleClick(audits.Guna2DataGridView1, "summary"),
                  Sub(f)
                      Dim audit = DirectCast(f, frmInternalAudit)
                      audit.txtSummary.Text = "Minor findings"
                      audit.Guna2Button3.PerformClick()
                  End Sub)
        Assert.Equal("Kitchen|Minor findings", Execute("SELECT CONCAT_WS('|', audit_area, summary) FROM haccp_internal_audits WHERE user_id = @p0", user.Id))
    End Sub

    <Fact>
    Public Sub TraceabilityUpdateDataChangesTheRecordInPlaceKeepingItsFileAndAddNewStartsEmpty()
        ' The content "%PDF-1.4 lot" is 12 characters. WriteAllText writes it as UTF-8 without a
        ' byte order mark, so the stored blob must be 12 bytes long.
        Dim file = Path.Combine(Path.GetTempPath(), "sbm-" & tag & ".pdf")
        IO.File.WriteAllText(file, "%PDF-1.4 lot")
        Try
            Dim trace = Show(New UC_Traceability())
            trace.Guna2Button1.PerformClick()
            ' Box finds these fields by name anywhere inside the screen.
            Box(trace, "txtProduct").Text = "Flour"
            Box(trace, "txtLotNumber").Text = "L-1"
            ' The attach button's file dialog is answered with the temporary file.
            Answering(AddressOf trace.btnAttach.PerformClick, fileName:=file)
            Answering(AddressOf trace.btnSave.PerformClick)

            ' Loading the record puts the form in edit mode, with the lot number back in its box.
            DoubleClick(trace.Guna2DataGridView1, "notes")
            Assert.Equal("Update data|L-1", trace.btnSave.Text & "|" & Box(trace, "txtLotNumber").Text)
            Box(trace, "txtLotNumber").Text = "L-2"
            Answering(AddressOf trace.btnSave.PerformClick)
            ' One row only, with the new lot number. The file name and the 12-byte blob remain
            ' although nothing was attached during the edit.
            Assert.Equal("1|Flour|L-2|" & Path.GetFileName(file) & "|12", Execute("SELECT CONCAT_WS('|', COUNT(*), MAX(product_material), MAX(lot_batch_no), MAX(file_name), MAX(LENGTH(file_blob)))
                         FROM haccp_traceability WHERE user_id = @p0", user.Id))

            DoubleClick(trace.Guna2DataGridView1, "notes")
            ' After a record has been loaded, Guna2Button2 and then Guna2Button1 must leave the
            ' form in insert mode, with no product and no file name carried over.
            trace.Guna2Button2.PerformClick()
            trace.Guna2Button1.PerformClick()
            Assert.Equal("Insert data||", trace.btnSave.Text & "|" & Box(trace, "txtProduct").Text & "|" & Box(trace, "txtFileName").Text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub CleaningPlanIsAddedAndEditedAndAViewedRecordShowsItsPlan()
        Dim cleaning = Show(New UC_Cleaning())
        cleaning.Guna2Button1.PerformClick()
        Box(cleaning, "txtAreaEquipment").Text = "Floor"
        Box(cleaning, "txtCleaningMethod").Text = "Mop"
        Box(cleaning, "txtResponsible").Text = "Petra"
        Answering(AddressOf cleaning.btnSave.PerformClick)
        ' Loading the plan and saving it again with a frequency must update it; the count of 1
        ' below shows no second plan was added.
        DoubleClick(cleaning.Guna2DataGridView1, "instructions")
        cleaning.cmbFrequency.SelectedItem = "Daily"
        Answering(AddressOf cleaning.btnSave.PerformClick)
        Assert.Equal("1|Floor|Daily", Execute("SELECT CONCAT_WS('|', COUNT(*), MAX(area_equipment), MAX(frequency)) FROM haccp_cleaning_plan WHERE user_id = @p0", user.Id))

        ' Guna2Button5 and then Guna2Button1 start a new cleaning record. Index 0 picks the one
        ' plan this user has.
        cleaning.Guna2Button5.PerformClick()
        cleaning.Guna2Button1.PerformClick()
        cleaning.cmbCleaningPlan.SelectedIndex = 0
        Box(cleaning, "txtPerformedBy").Text = "Marko"
        Answering(AddressOf cleaning.btnSaveCleaningRecord.PerformClick)
        DoubleClick(cleaning.Guna2DataGridViewRecords, "notes")
        ' The plan combo shows "area - frequency" ("Floor - Daily"), and the record's area is
        ' filled from that plan.
        Assert.Equal("Floor - Daily|Floor|Marko", String.Join("|", cleaning.cmbCleaningPlan.Text, Box(cleaning, "txtAreaEquipmentRecord").Text, Box(cleaning, "txtPerformedBy").Text))

        cleaning.Guna2Button1.PerformClick()
        cleaning.cmbCleaningPlan.SelectedIndex = 0
        Box(cleaning, "txtPerformedBy").Text = "Marko"
        ' TallText in the notes makes this row taller than one printed page, so printing the
        ' records must run onto a second page.
        Box(cleaning, "txtCleaningNotes").Text = TallText
        Answering(AddressOf cleaning.btnSaveCleaningRecord.PerformClick)
        ' The screen's private PrintDocument is read so its pages can be counted while the print
        ' button opens the preview.
        Assert.Equal(2, PreviewPages(cleaning.btnprint, Member(Of PrintDocument)(cleaning, "pdCleaning")))
    End Sub

    <Fact>
    Public Sub MaintenancePlanIsAddedAndEditedAndItsRecordSaved()
        Dim maintenance = Show(New UC_MaintenanceCalibration())
        maintenance.Guna2Button1.PerformClick()
        Box(maintenance, "txtEquipment").Text = "Thermometer"
        Box(maintenance, "txtMaintenanceResponsible").Text = "Service"
        Answering(AddressOf maintenance.btnSaveMaintenancePlan.PerformClick)
        ' Loading the plan and changing its instructions must update that one row, as the count of
        ' 1 below shows.
        DoubleClick(maintenance.Guna2DataGridViewMaintenancePlan, "instructions")
        Box(maintenance, "txtMaintenanceInstructions").Text = "Ice water check"
        Answering(AddressOf maintenance.btnSaveMaintenancePlan.PerformClick)
        Assert.Equal("1|Thermometer|Ice water check", Execute("SELECT CONCAT_WS('|', COUNT(*), MAX(equipment_device), MAX(instructions)) FROM haccp_maintenance_plan WHERE user_id = @p0", user.Id))

        ' The records view opens, and Guna2Button1 starts a new record for the only plan.
        maintenance.btnMaintenanceRecords.PerformClick()
        maintenance.Guna2Button1.PerformClick()
        maintenance.cmbMaintenancePlan.SelectedIndex = 0
        Box(maintenance, "txtMaintenancePerformedBy").Text = "Tech"
        Box(maintenance, "txtMaintenanceWorkPerformed").Text = "Calibrated"
        Answering(AddressOf maintenance.btnSaveMaintenanceRecord.PerformClick)
        ' The record's row joins the plan's equipment and has status Completed, which the form did
        ' not set.
        Assert.Equal("Thermometer|Tech|Completed", Grid(maintenance.Guna2DataGridViewMaintenanceRecords, "equipment_device", "performed_by_service", "status"))

        maintenance.Guna2Button1.PerformClick()
        maintenance.cmbMaintenancePlan.SelectedIndex = 0
        Box(maintenance, "txtMaintenancePerformedBy").Text = "Tech"
        Box(maintenance, "txtMaintenanceWorkPerformed").Text = "Checked"
        ' The long notes must push the printed records onto a second page, as in the cleaning
        ' screen.
        Box(maintenance, "txtMaintenanceRecordNotes").Text = TallText
        Answering(AddressOf maintenance.btnSaveMaintenanceRecord.PerformClick)
        Assert.Equal(2, PreviewPages(maintenance.btnPrint, Member(Of PrintDocument)(maintenance, "pdMaintenance")))
    End Sub

    <Fact>
    Public Sub AllergenProductIsAddedAndEditedWithItsAllergensAndTheStrayCleaningButtonIsHidden()
        Dim allergens = Show(New UC_AllergenManagement())
        ' Guna2Button5 must be hidden as soon as the screen has loaded.
        Assert.False(allergens.Guna2Button5.Visible)
        allergens.Guna2Button1.PerformClick()
        Box(allergens, "txtAllergenProduct").Text = "Pesto"
        ' Allergens are checked by their item text, so the code does not depend on their position
        ' in the list.
        allergens.clbAllergens.SetItemChecked(allergens.clbAllergens.Items.IndexOf("Nuts"), True)
        Answering(AddressOf allergens.btnSaveAllergen.PerformClick)
        allergens.btnCloseAllergen.PerformClick()

        ' A double-click loads the product back with its saved allergen (Nuts) checked, so
        ' checking Milk adds a second one.
        DoubleClick(allergens.Guna2DataGridViewAllergens, "notes")
        Assert.Equal("Pesto", Box(allergens, "txtAllergenProduct").Text)
        allergens.clbAllergens.SetItemChecked(allergens.clbAllergens.Items.IndexOf("Milk"), True)
        Answering(AddressOf allergens.btnSaveAllergen.PerformClick)
        ' Items are concatenated in alphabetical order. "Milk,Nuts" proves the update kept Nuts,
        ' added Milk and stored each of them exactly once.
        Assert.Equal("Pesto|Milk,Nuts", Execute("SELECT CONCAT_WS('|', p.product_material, GROUP_CONCAT(i.allergen_name ORDER BY i.allergen_name))
                     FROM haccp_allergen_products p JOIN haccp_allergen_product_items i ON i.allergen_product_id = p.id WHERE p.user_id = @p0 GROUP BY p.id", user.Id))

        DoubleClick(allergens.Guna2DataGridViewAllergens, "notes")
        Box(allergens, "txtAllergenNotes").Text = TallText
        Answering(AddressOf allergens.btnSaveAllergen.PerformClick)
        ' Here the long notes must print on a single page.
        Assert.Equal(1, PreviewPages(allergens.btnPrintAllergens, Member(Of PrintDocument)(allergens, "pdAllergens")))
    End Sub

    ''' <summary>Notes that wrap to more than a page's height in a grid column.</summary>
    Private Shared ReadOnly TallText As String = String.Join(" ", Enumerable.Repeat("Seal checked and cleaned", 100))

    ''' <summary>
    ''' Clicks the screen's print button and counts the pages its preview renders. A row that never fits would ask
    ''' for pages without end, so the count stops at 30.
    ''' </summary>
    Private Shared Function PreviewPages(print As Control, document As PrintDocument) As Integer
        Dim pages = 0
        ' Counts every page the preview asks for. Handlers run in the order they were added, so
        ' this one follows any handler the screen attached before it, and at the 30th page its
        ' False ends the document.
        Dim counter As PrintPageEventHandler = Sub(sender, e)
                                                   pages += 1
                                                   If pages = 30 Then e.HasMorePages = False
                                               End Sub
        AddHandler document.PrintPage, counter
        ' The print button is clicked while the preview dialog is watched, and messages are pumped
        ' until at least one page has been rendered.
        WhileDialogOpen(Of PrintPreviewDialog, Boolean)(Sub() Click(print), Function(preview) PumpUntil(Function() pages > 0))
        ' The document belongs to the screen, so the counter is removed to keep it out of any
        ' later print.
        RemoveHandler document.PrintPage, counter
        Return pages
    End Function

    ''' <summary>The screen as the Documents tree shows it: alone in the panel, loading itself.</summary>
    Private Function Show(Of T As UserControl)(screen As T) As T
        ' Only one screen sits in the host at a time. Adding it to the shown form creates its
        ' controls, and DoEvents lets its Load and queued messages run before the test uses it.
        host.Controls.Clear()
        host.Controls.Add(screen)
        Application.DoEvents()
        Return screen
    End Function

    ''' <summary>
    ''' An empty limit leaves that side without a bound, as the "Fridge" reading with no minimum
    ''' passes. The monitoring person is always the same.
    ''' </summary>
    Private Shared Sub Reading(logs As UC_CCPLogs, ccp As String, limitMin As String, limitMax As String, measured As String)
        logs.txtCcpName.Text = ccp
        logs.txtLimitMin.Text = limitMin
        logs.txtLimitMax.Text = limitMax
        logs.txtMeasuredValue.Text = measured
        logs.txtMonitoredBy.Text = "Ana"
    End Sub

    Private Shared Function Box(screen As Control, name As String) As Control
        ' Searches nested containers too. Single throws when the name is missing or matches more
        ' than one control.
        Return screen.Controls.Find(name, True).Single()
    End Function

    ''' <summary>The columns of the grid's rows, "|" within a row and "," between rows.</summary>
    Private Shared Function Grid(view As DataGridView, ParamArray columns As String()) As String
        Return Grid(view, columns, False)
    End Function

    ''' <summary>
    ''' Skips the grid's empty new-row placeholder. For columns ccp_name and corrective_actions, two
    ''' rows give "Cooking|1,Fridge|0". Sorting is ordinal on the whole row text.
    ''' </summary>
    Private Shared Function Grid(view As DataGridView, columns As String(), sort As Boolean) As String
        Dim rows = view.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) String.Join("|", columns.Select(Function(c) r.Cells(c).Value.ToString())))
        Return String.Join(",", If(sort, rows.OrderBy(Function(r) r, StringComparer.Ordinal), rows))
    End Function

    ''' <summary>A user's double-click on the first row's cell of that column.</summary>
    Private Shared Sub DoubleClick(view As DataGridView, column As String)
        ' Calls the protected OnCellDoubleClick directly, which raises CellDoubleClick for row 0
        ' of that column as a user's double-click would. The grid must hold at least one row.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(view, {New DataGridViewCellEventArgs(view.Columns(column).Index, 0)})
    End Sub

    ''' <summary>
    ''' Runs the action while its dialogs are answered (a file dialog opens fileName, another dialog is handed once to
    ''' fill, or closed without one) and returns the texts of its message boxes.
    ''' </summary>
    Private Shared Function Answering(action As Action, Optional fill As Action(Of Form) = Nothing, Optional fileName As String = Nothing) As List(Of String)
        Return DialogAnswers.During(action, fileName, fill).Messages
    End Function

End Class
