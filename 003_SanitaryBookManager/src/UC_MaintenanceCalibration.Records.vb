' Updates existing maintenance plans, fills the plan picker for new records, saves maintenance
' records and lists them with date, result, status and text filters. Each database method opens
' its own MySQL connection from GetConnectionString and picks one of two SQL texts on
' IsLocalDatabase. The local form scopes rows to user_id 0. The other joins users and admits rows
' owned by LoggedInUserID or by any user in LoggedInGroupID. The toggle button swaps the plans
' grid and the records grid, and the shared add button reads that visibility to choose between the
' record panel and the plan panel. Errors are caught inside each method and shown in a message box
' rather than rethrown.
Imports MySql.Data.MySqlClient

Partial Public Class UC_MaintenanceCalibration
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Writes the plan form back to the row whose id is held in _maintenanceEditId. Only equipment
    ''' and the responsible party are checked for blank; type, frequency and status are stored as
    ''' whatever text the combos hold, which may be empty. On success it reloads the plans, clears
    ''' the form and hides the panel.
    ''' </summary>
    Private Sub UpdateMaintenancePlan()

        Try
            ' A zero or negative id means no plan was picked for editing, so nothing is written
            ' and no message is shown.
            If _maintenanceEditId <= 0 Then Exit Sub

            ' Every field is trimmed, so a box holding only spaces counts as blank in the checks
            ' below.
            Dim equipment As String = txtEquipment.Text.Trim()
            Dim maintenanceType As String = cmbMaintenanceType.Text.Trim()
            Dim frequency As String = cmbMaintenanceFrequency.Text.Trim()
            Dim responsiblePersonService As String = txtMaintenanceResponsible.Text.Trim()
            Dim instructions As String = txtMaintenanceInstructions.Text.Trim()
            Dim status As String = cmbMaintenancePlanStatus.Text.Trim()

            If equipment = "" Then
                MessageBox.Show("Equipment / Device is required.", "Maintenance Plan", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If responsiblePersonService = "" Then
                MessageBox.Show("Responsible Person / Service is required.", "Maintenance Plan", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                ' Local mode keeps every plan under user_id 0, so the update is limited to those
                ' rows and binds no user or group parameters.
                If IsLocalDatabase Then
                    sql = "UPDATE haccp_maintenance_plan
                     SET
                        equipment_device = @equipment,
                        maintenance_type = @type,
                        frequency = @frequency,
                        responsible_person_service = @responsible,
                        instructions = @instructions,
                        status = @status,
                        updated_at = NOW()
                     WHERE id = @id
                       AND user_id = 0"
                Else
                    ' Shared mode joins the owner's user row so a plan can be edited by its owner
                    ' or by anyone in the same group. If the id exists but neither owner condition
                    ' holds, the UPDATE changes no rows without raising an error.
                    sql = "UPDATE haccp_maintenance_plan p
                     INNER JOIN users u
                        ON u.id = p.user_id

                     SET
                        p.equipment_device = @equipment,
                        p.maintenance_type = @type,
                        p.frequency = @frequency,
                        p.responsible_person_service = @responsible,
                        p.instructions = @instructions,
                        p.status = @status,
                        p.updated_at = NOW()

                     WHERE p.id = @id
                       AND (
                            p.user_id = @uid
                            OR u.group_id = @gid
                       )"
                End If

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@equipment", equipment)
                    cmd.Parameters.AddWithValue("@type", maintenanceType)
                    cmd.Parameters.AddWithValue("@frequency", frequency)
                    cmd.Parameters.AddWithValue("@responsible", responsiblePersonService)
                    ' An empty instructions box is stored as NULL, while the other text fields
                    ' keep empty strings.
                    cmd.Parameters.AddWithValue("@instructions", If(instructions = "", DBNull.Value, instructions))
                    cmd.Parameters.AddWithValue("@status", status)
                    cmd.Parameters.AddWithValue("@id", _maintenanceEditId)

                    ' The @uid and @gid placeholders appear only in the shared-mode SQL, so they
                    ' are bound only in that case.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Maintenance plan updated successfully.", "Maintenance Plan", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' After a successful write the list is refreshed first, then the form is emptied and
            ' hidden so the next open starts blank.
            LoadMaintenancePlans()
            ClearMaintenancePlanForm()
            maintenance_plan_panel.Visible = False

        Catch ex As Exception
                MessageBox.Show(
                "Error updating maintenance plan:" & Environment.NewLine &
                ex.Message, "Maintenance Plan", MessageBoxButtons.OK, MessageBoxIcon.Error
                )
            End Try

    End Sub

    ''' <summary>
    ''' Locks every plan input and hides the save button so a plan can be viewed without changes.
    ''' Text boxes use ReadOnly, which keeps their text selectable, while the combos are disabled
    ''' because ComboBox has no ReadOnly property.
    ''' </summary>
    Private Sub SetMaintenancePlanReadOnly()

        txtEquipment.ReadOnly = True
        cmbMaintenanceType.Enabled = False
        cmbMaintenanceFrequency.Enabled = False
        txtMaintenanceResponsible.ReadOnly = True
        txtMaintenanceInstructions.ReadOnly = True
        cmbMaintenancePlanStatus.Enabled = False

        btnSaveMaintenancePlan.Visible = False
    End Sub

    ''' <summary>
    ''' Reverses SetMaintenancePlanReadOnly. Enabled is set as well as Visible so the save button is
    ''' usable whatever state it was left in.
    ''' </summary>
    Private Sub SetMaintenancePlanEditMode()
        txtEquipment.ReadOnly = False
        cmbMaintenanceType.Enabled = True
        cmbMaintenanceFrequency.Enabled = True
        txtMaintenanceResponsible.ReadOnly = False
        txtMaintenanceInstructions.ReadOnly = False
        cmbMaintenancePlanStatus.Enabled = True

        btnSaveMaintenancePlan.Visible = True
        btnSaveMaintenancePlan.Enabled = True
    End Sub

    'BTN SAVE MAINTENANCE PLAN / RECORD 
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        'If Maintenance Records grid is visible it means user wants to add a new record
        If Guna2DataGridViewMaintenanceRecords.Visible = True Then
            ' Records view: the form is reset and put in insert mode before the plan list is
            ' reloaded, so the picker shows current active plans with none selected. The date,
            ' result and status defaults are then set again explicitly.
            ClearMaintenanceRecordForm()
            SetMaintenanceRecordInsertMode()
            LoadMaintenancePlansForRecord()
            dtpMaintenanceDate.Value = DateTime.Now
            cmbMaintenanceResult.Text = "OK"
            cmbMaintenanceRecordStatus.Text = "Completed"
            ' BringToFront keeps the panel above the sibling controls it overlaps, including the
            ' grid.
            maintenance_record_panel.Visible = True
            maintenance_record_panel.BringToFront()
        Else
            'if Maintenance Plans grid is visible update maintenace plan table
            SetMaintenancePlanEditMode()
            ' Plans view: edit mode is switched on first, which undoes any earlier read-only view,
            ' and then the form is cleared for a new entry.
            ClearMaintenancePlanForm()
            maintenance_plan_panel.Visible = True
            maintenance_plan_panel.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Fills the record form's plan picker with active plans only, sorted by equipment name. Each
    ''' item shows equipment and frequency joined by ' - ', so a plan for Fridge 2 with frequency
    ''' Monthly appears as 'Fridge 2 - Monthly'. Its value is the plan id, which is used when a
    ''' record is saved.
    ''' </summary>
    Private Sub LoadMaintenancePlansForRecord()

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                If IsLocalDatabase Then
                    ' Local mode lists plans stored under user_id 0, and only those whose status
                    ' is exactly Active.
                    sql = "SELECT
                        id,
                        equipment_device,
                        maintenance_type,
                        frequency,
                        responsible_person_service,
                        CONCAT(
                            equipment_device,
                            ' - ',
                            frequency
                        ) AS display_name
                     FROM haccp_maintenance_plan
                     WHERE user_id = 0
                       AND status = 'Active'
                     ORDER BY equipment_device ASC"
                Else
                    ' Shared mode shows plans owned by the logged-in user or by any user in their
                    ' group, which is the same ownership rule used when a plan is updated.
                    sql = "SELECT
                        p.id,
                        p.equipment_device,
                        p.maintenance_type,
                        p.frequency,
                        p.responsible_person_service,
                        CONCAT(
                            p.equipment_device,
                            ' - ',
                            p.frequency
                        ) AS display_name
                     FROM haccp_maintenance_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     WHERE
                        (
                            p.user_id = @uid
                            OR u.group_id = @gid
                        )
                        AND p.status = 'Active'

                     ORDER BY p.equipment_device ASC"
                End If

                Using cmd As New MySqlCommand(sql, conn)

                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Dim dt As New DataTable

                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    'Bind combo properly
                    cmbMaintenancePlan.DataSource = Nothing

                    ' The old source is detached and the member names are set before the new table
                    ' is bound, so the combo resolves display_name and id against the new columns.
                    cmbMaintenancePlan.DisplayMember = "display_name"
                    cmbMaintenancePlan.ValueMember = "id"

                    cmbMaintenancePlan.DataSource = dt

                    ' Binding selects the first row automatically. Resetting the index to -1 makes
                    ' the user pick a plan, which the save handler requires, and raises the change
                    ' handler that clears the equipment box.
                    cmbMaintenancePlan.SelectedIndex = -1

                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error loading maintenance plans:" & Environment.NewLine &
                ex.Message,
                "Maintenance Record",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen plan's equipment_device into the record form's equipment box. It is also
    ''' wired to the two record filter combos, but it reads only cmbMaintenancePlan whichever
    ''' control raised it.
    ''' </summary>
    Private Sub cmbMaintenancePlan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaintenancePlan.SelectedIndexChanged, cmbMaintenanceRecordStatusFilter.SelectedIndexChanged, cmbMaintenanceRecordResultFilter.SelectedIndexChanged

        Try

            ' With no selection (index -1, as after binding or clearing), the equipment box is
            ' emptied so it does not keep an old value.
            If cmbMaintenancePlan.SelectedIndex < 0 Then
                txtMaintenanceEquipmentRecord.Clear()
                Exit Sub
            End If

            ' SelectedItem is a DataRowView because the combo is bound to a DataTable. TryCast
            ' gives Nothing for any other item type, and that case is ignored.
            Dim row As DataRowView =
            TryCast(cmbMaintenancePlan.SelectedItem, DataRowView)

            If row Is Nothing Then Exit Sub

            'Equipment / Device automatic
            txtMaintenanceEquipmentRecord.Text =
            row("equipment_device").ToString()

        Catch ex As Exception
            MessageBox.Show(
            ex.Message,
            "Maintenance Record",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try

    End Sub
    ''' <summary>
    ''' Validates the record form, derives the status from the result and inserts one row into
    ''' haccp_maintenance_records. Validation stops at the first failure with a warning and, for
    ''' text fields, moves focus to the offending box.
    ''' </summary>
    Private Sub btnSaveMaintenanceRecord_Click(sender As Object, e As EventArgs) Handles btnSaveMaintenanceRecord.Click
        Try

            'VALIDATION
            If cmbMaintenancePlan.SelectedIndex < 0 Then
                MessageBox.Show(
                "Select Maintenance Plan.",
                "Maintenance Record",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                Exit Sub
            End If

            If txtMaintenancePerformedBy.Text.Trim() = "" Then
                MessageBox.Show(
                "Performed By / Service is required.",
                "Maintenance Record",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtMaintenancePerformedBy.Focus()
                Exit Sub
            End If

            If txtMaintenanceWorkPerformed.Text.Trim() = "" Then
                MessageBox.Show(
                "Work Performed is required.",
                "Maintenance Record",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtMaintenanceWorkPerformed.Focus()
                Exit Sub
            End If

            ' SelectedValue holds the plan id taken from ValueMember, and it is present here
            ' because a selection was required above.
            Dim planId As Integer =
            Convert.ToInt32(cmbMaintenancePlan.SelectedValue)

            ' The full date and time from the picker is kept, while the next maintenance date
            ' below is cut to its date part.
            Dim maintenanceDate As DateTime =
            dtpMaintenanceDate.Value

            Dim equipment As String =
            txtMaintenanceEquipmentRecord.Text.Trim()

            Dim performedBy As String =
            txtMaintenancePerformedBy.Text.Trim()

            Dim workPerformed As String =
            txtMaintenanceWorkPerformed.Text.Trim()

            Dim result As String =
            cmbMaintenanceResult.Text.Trim()  'OK /  Not OK

            Dim nextMaintenance As Date =
            dtpNextMaintenance.Value.Date

            Dim verifiedBy As String =
            txtMaintenanceVerifiedBy.Text.Trim()

            Dim notes As String =
            txtMaintenanceRecordNotes.Text.Trim()

            Dim status As String

            ' Status is computed from the result, not read from the status combo. Not OK in any
            ' letter case gives Action Required, and anything else, including blank, gives
            ' Completed. The combo is then set to match the value that is stored.
            If result.Equals("Not OK",
            StringComparison.OrdinalIgnoreCase) Then

                status = "Action Required"

            Else

                status = "Completed"

            End If

            cmbMaintenanceRecordStatus.Text = status

            Dim userId As Integer

            ' Local mode writes records under user_id 0, the same owner value the local queries
            ' read back.
            If IsLocalDatabase Then

                userId = 0

            Else

                userId = LoggedInUserID

            End If

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                ' The equipment text is stored on the record next to maintenance_plan_id, so the
                ' record keeps the name shown on the form when it was saved.
                Dim sql As String =
                "INSERT INTO haccp_maintenance_records
                (
                    user_id,
                    maintenance_plan_id,
                    maintenance_date,
                    equipment_device,
                    performed_by_service,
                    work_performed,
                    result,
                    next_maintenance_date,
                    verified_by,
                    status,
                    notes
                )
                VALUES
                (
                    @uid,
                    @plan,
                    @date,
                    @equipment,
                    @performed,
                    @work,
                    @result,
                    @next,
                    @verified,
                    @status,
                    @notes
                )"

                Using cmd As New MySqlCommand(sql, conn)

                    cmd.Parameters.AddWithValue(
                    "@uid",
                    userId
                )

                    cmd.Parameters.AddWithValue(
                    "@plan",
                    planId
                )

                    cmd.Parameters.AddWithValue(
                    "@date",
                    maintenanceDate
                )

                    cmd.Parameters.AddWithValue(
                    "@equipment",
                    equipment
                )

                    cmd.Parameters.AddWithValue(
                    "@performed",
                    performedBy
                )

                    cmd.Parameters.AddWithValue(
                    "@work",
                    workPerformed
                )

                    cmd.Parameters.AddWithValue(
                    "@result",
                    result
                )

                    cmd.Parameters.AddWithValue(
                    "@next",
                    nextMaintenance
                )

                    ' Blank verified-by and notes are stored as NULL, which the record search maps
                    ' back to an empty string with IFNULL.
                    cmd.Parameters.AddWithValue(
                    "@verified",
                    If(verifiedBy = "", DBNull.Value, verifiedBy)
                )

                    cmd.Parameters.AddWithValue(
                    "@status",
                    status
                )

                    cmd.Parameters.AddWithValue(
                    "@notes",
                    If(notes = "", DBNull.Value, notes)
                )

                    cmd.ExecuteNonQuery()

                End Using

            End Using

            MessageBox.Show(
            "Maintenance record saved successfully.",
            "Maintenance Record",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            ' Reloads the records grid with the current filters, so the new row appears only if
            ' its date falls in the selected range.
            LoadMaintenanceRecords()

            ClearMaintenanceRecordForm()

            maintenance_record_panel.Visible = False

        Catch ex As Exception

            MessageBox.Show(
            "Error saving maintenance record:" &
            Environment.NewLine &
            ex.Message,
            "Maintenance Record",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try
    End Sub

    ''' <summary>
    ''' Resets the record form to its defaults: the current time for the maintenance date, no plan,
    ''' result OK, status Completed, and next maintenance one month after today. AddMonths clamps to
    ''' the end of the month, so starting from the 31st, a 30-day target month gives the 30th.
    ''' </summary>
    Private Sub ClearMaintenanceRecordForm()

        dtpMaintenanceDate.Value = DateTime.Now

        ' Deselecting the plan raises the plan combo's change handler, which also clears the
        ' equipment box. The explicit Clear below covers the case where the index was already -1
        ' and no event fires.
        cmbMaintenancePlan.SelectedIndex = -1

        txtMaintenanceEquipmentRecord.Clear()

        txtMaintenancePerformedBy.Clear()
        txtMaintenanceWorkPerformed.Clear()

        cmbMaintenanceResult.Text = "OK"

        dtpNextMaintenance.Value =
        DateTime.Today.AddMonths(1)

        txtMaintenanceVerifiedBy.Clear()

        txtMaintenanceRecordNotes.Clear()

        cmbMaintenanceRecordStatus.Text = "Completed"

    End Sub

    ''' <summary>
    ''' Keeps the status combo in step with the result while the user edits. This check is an exact,
    ''' case-sensitive match, whereas the save handler compares without regard to case.
    ''' </summary>
    Private Sub cmbMaintenanceResult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaintenanceResult.SelectedIndexChanged
        If cmbMaintenanceResult.Text = "Not OK" Then

            cmbMaintenanceRecordStatus.Text = "Action Required"

        Else

            cmbMaintenanceRecordStatus.Text = "Completed"

        End If
    End Sub

    Private Sub LoadMaintenanceRecords()

        Try
            Dim dateFrom As Date = dtMaintenanceRecordFrom.Value.Date
            ' The end date is moved to the following midnight and compared with <, so the whole
            ' last day is included. A range ending on the 10th keeps rows up to 23:59:59 on the
            ' 10th and excludes 00:00 on the 11th.
            Dim dateTo As Date = dtMaintenanceRecordTo.Value.Date.AddDays(1)

            Dim resultFilter As String = cmbMaintenanceRecordResultFilter.Text.Trim()
            Dim statusFilter As String = cmbMaintenanceRecordStatusFilter.Text.Trim()
            Dim search As String = txtMaintenanceRecordSearch.Text.Trim()

            ' The combo choice All becomes an empty string, which the @result = '' and @status =
            ' '' tests treat as no filter.
            If resultFilter = "All" Then resultFilter = ""
            If statusFilter = "All" Then statusFilter = ""

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                If IsLocalDatabase Then

                    sql = "SELECT
                        r.id,
                        r.maintenance_date,
                        r.equipment_device,
                        r.performed_by_service,
                        r.work_performed,
                        r.result,
                        r.next_maintenance_date,
                        r.verified_by,
                        r.status,
                        r.notes

                     FROM haccp_maintenance_records r

                     WHERE r.user_id = 0

                       AND r.maintenance_date >= @dateFrom
                       AND r.maintenance_date < @dateTo

                       AND (
                            @result = ''
                            OR r.result = @result
                       )

                       AND (
                            @status = ''
                            OR r.status = @status
                       )

                       AND (
                            @search = ''
                            OR r.equipment_device LIKE @like
                            OR r.performed_by_service LIKE @like
                            OR r.work_performed LIKE @like
                            OR IFNULL(r.verified_by, '') LIKE @like
                            OR IFNULL(r.notes, '') LIKE @like
                       )

                     ORDER BY
                        r.maintenance_date DESC,
                        r.id DESC"

                Else

                    ' Shared mode applies the same owner-or-group rule as the plan queries,
                    ' followed by the same filters as the local query.
                    sql = "SELECT
                        r.id,
                        r.maintenance_date,
                        r.equipment_device,
                        r.performed_by_service,
                        r.work_performed,
                        r.result,
                        r.next_maintenance_date,
                        r.verified_by,
                        r.status,
                        r.notes

                     FROM haccp_maintenance_records r

                     INNER JOIN users u
                        ON u.id = r.user_id

                     WHERE
                        (
                            r.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND r.maintenance_date >= @dateFrom
                       AND r.maintenance_date < @dateTo

                       AND (
                            @result = ''
                            OR r.result = @result
                       )

                       AND (
                            @status = ''
                            OR r.status = @status
                       )

                       AND (
                            @search = ''
                            OR r.equipment_device LIKE @like
                            OR r.performed_by_service LIKE @like
                            OR r.work_performed LIKE @like
                            OR IFNULL(r.verified_by, '') LIKE @like
                            OR IFNULL(r.notes, '') LIKE @like
                       )

                     ORDER BY
                        r.maintenance_date DESC,
                        r.id DESC"

                End If

                Using cmd As New MySqlCommand(sql, conn)

                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@dateFrom", dateFrom)
                    cmd.Parameters.AddWithValue("@dateTo", dateTo)
                    cmd.Parameters.AddWithValue("@result", resultFilter)
                    cmd.Parameters.AddWithValue("@status", statusFilter)
                    cmd.Parameters.AddWithValue("@search", search)
                    ' @like wraps the search text in % so it matches anywhere in a column, and any
                    ' % or _ the user types keeps its LIKE meaning. With an empty search, @search
                    ' = '' makes the whole search group true.
                    cmd.Parameters.AddWithValue("@like", "%" & search & "%")

                    Dim dt As New DataTable

                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    ' The id column in this result is the one the double-click handler reads by
                    ' name.
                    Guna2DataGridViewMaintenanceRecords.DataSource = dt

                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error loading maintenance records:" & Environment.NewLine &
                ex.Message,
                "Maintenance Records",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub

    ''' <summary>
    ''' Toggles between the plans grid and the records grid and relabels itself with the name of the
    ''' view it will switch to next. Each switch reloads the grid being shown, and Panel1 is visible
    ''' only alongside the records grid.
    ''' </summary>
    Private Sub btnMaintenanceRecords_Click(sender As Object, e As EventArgs) Handles btnMaintenanceRecords.Click
        If Not Guna2DataGridViewMaintenanceRecords.Visible Then
            'Go to Maintenance Records
            maintenance_plan_panel.Visible = False
            ' Both edit panels are hidden so neither stays open on top of the records view.
            maintenance_record_panel.Visible = False
            Panel1.Visible = True
            Guna2DataGridViewMaintenancePlan.Visible = False
            Guna2DataGridViewMaintenanceRecords.Visible = True

            Guna2DataGridViewMaintenanceRecords.BringToFront()

            LoadMaintenanceRecords()
            btnMaintenanceRecords.Text = "Maintenance Plans"
        Else
            'Back to Maintenance Plans
            Guna2DataGridViewMaintenanceRecords.Visible = False
            ' Panel1 is hidden with the records grid, and the plans are reloaded so the grid shows
            ' current data.
            Panel1.Visible = False
            Guna2DataGridViewMaintenancePlan.Visible = True

            Guna2DataGridViewMaintenancePlan.BringToFront()
            LoadMaintenancePlans()
            btnMaintenanceRecords.Text = "Maintenance Records"
        End If
    End Sub

    ''' <summary>
    ''' Closing discards the form, returns it to insert mode and refreshes the plan picker, so the
    ''' next open starts clean with current plans.
    ''' </summary>
    Private Sub btnCloseMaintenanceRecord_Click(sender As Object, e As EventArgs) Handles btnCloseMaintenanceRecord.Click
        maintenance_record_panel.Visible = False
        ClearMaintenanceRecordForm()
        SetMaintenanceRecordInsertMode()
        LoadMaintenancePlansForRecord()
    End Sub

    ''' <summary>
    ''' Opens the double-clicked record for viewing. A header cell reports RowIndex -1 and is
    ''' ignored.
    ''' </summary>
    Private Sub Guna2DataGridViewMaintenanceRecords_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridViewMaintenanceRecords.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub

        ' The id is read from the grid row by column name, so the records query must keep
        ' returning a column named id.
        Dim recordId As Integer = Convert.ToInt32(Guna2DataGridViewMaintenanceRecords.Rows(e.RowIndex).Cells("id").Value)

        LoadMaintenanceRecordForView(recordId)
    End Sub

End Class
