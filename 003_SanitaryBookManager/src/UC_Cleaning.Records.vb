' Handles the cleaning side of a HACCP screen: it inserts and updates cleaning plans, loads active
' plans into the record form's plan picker, lists cleaning records under date, result, status and
' text filters, and shows a single record read-only. Every query has two forms chosen by
' IsLocalDatabase. Local rows carry user_id 0, while otherwise rows are limited to those the
' logged-in user owns or whose owner shares the user's group, found by joining users. _editId
' decides whether btnSave inserts or updates a plan, and after either succeeds both the plan grid
' and the plan picker are reloaded so they agree with the table. Guna2Button5 switches between the
' plan grid and the records grid, and a double-click on a record reuses the record panel in a
' read-only state.
Partial Public Class UC_Cleaning
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves the plan form over the existing row named by _editId. btnSave_Click calls it when
    ''' _editId is positive, and its own check repeats that guard so a direct call with no id stops
    ''' before any query.
    ''' </summary>
    Private Sub UpdateCleaningPlan()
        Try

            If _editId <= 0 Then
                MessageBox.Show(
            "Cleaning plan ID is missing.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                Exit Sub
            End If

            ' Every field is trimmed, so input made only of spaces counts as empty for the
            ' required checks below and is stored without surrounding blanks.
            Dim areaEquipment As String = txtAreaEquipment.Text.Trim()
            Dim cleaningMethod As String = txtCleaningMethod.Text.Trim()
            Dim cleaningAgent As String = txtCleaningAgent.Text.Trim()
            Dim frequency As String = cmbFrequency.Text.Trim()
            Dim responsiblePerson As String = txtResponsible.Text.Trim()
            Dim instructions As String = txtInstructions.Text.Trim()
            Dim status As String = cmbPlanStatus.Text.Trim()

            ' The required fields are checked in form order and the first empty one stops the
            ' save. Cleaning agent and instructions are optional.
            If areaEquipment = "" Then
                MessageBox.Show(
            "Area / Equipment is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtAreaEquipment.Focus()
                Exit Sub
            End If

            If cleaningMethod = "" Then
                MessageBox.Show(
            "Cleaning Method is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtCleaningMethod.Focus()
                Exit Sub
            End If

            If frequency = "" Then
                MessageBox.Show(
            "Frequency is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                Exit Sub
            End If

            If responsiblePerson = "" Then
                MessageBox.Show(
            "Responsible Person is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtResponsible.Focus()
                Exit Sub
            End If

            ' An empty status becomes Active, the same default the insert uses, and only Active
            ' plans are offered by LoadCleaningPlansForRecord.
            If status = "" Then
                status = "Active"
            End If

            Using cs As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())

                cs.Open()

                Dim sql As String


                ' In local mode the row must have user_id 0, matching the owner the insert writes
                ' locally. A plan with the right id but another owner is not touched, and the
                ' update reports zero rows.
                If IsLocalDatabase Then

                    sql =
"UPDATE haccp_cleaning_plan
                     SET
                        area_equipment = @area,
                        cleaning_method = @method,
                        cleaning_agent = @agent,
                        frequency = @frequency,
                        responsible_person = @responsible,
                        instructions = @instructions,
                        status = @status,
                        updated_at = NOW()

                     WHERE id = @id
                       AND user_id = 0"

                Else

                    ' The multi-table UPDATE joins each plan to its owner so the WHERE can accept
                    ' plans the user owns or plans whose owner is in the user's group. For
                    ' example, with @uid 9 and @gid 3, a plan owned by user 7 of group 3 is
                    ' updated, while one owned by user 7 of group 4 is not.
                    sql =
"UPDATE haccp_cleaning_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     SET
                        p.area_equipment = @area,
                        p.cleaning_method = @method,
                        p.cleaning_agent = @agent,
                        p.frequency = @frequency,
                        p.responsible_person = @responsible,
                        p.instructions = @instructions,
                        p.status = @status,
                        p.updated_at = NOW()

                     WHERE p.id = @id
                       AND (
                            p.user_id = @uid
                            OR u.group_id = @gid
                       )"

                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cs)

                    cmd.Parameters.AddWithValue("@area", areaEquipment)
                    cmd.Parameters.AddWithValue("@method", cleaningMethod)

                    ' A blank agent is sent as DBNull so the column holds NULL rather than an
                    ' empty string. Readers such as cmbCleaningPlan_SelectedIndexChanged turn NULL
                    ' back into an empty box.
                    cmd.Parameters.AddWithValue(
                "@agent",
                If(cleaningAgent <> "", cleaningAgent, DBNull.Value)
            )

                    cmd.Parameters.AddWithValue("@frequency", frequency)
                    cmd.Parameters.AddWithValue("@responsible", responsiblePerson)

                    cmd.Parameters.AddWithValue(
                "@instructions",
                If(instructions <> "", instructions, DBNull.Value)
            )

                    cmd.Parameters.AddWithValue("@status", status)
                    cmd.Parameters.AddWithValue("@id", _editId)

                    ' @uid and @gid are added only for the remote form because the local SQL has
                    ' no such placeholders.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    ' Zero here means no row with _editId passed the owner filter, so the method
                    ' leaves before the success message and the form is kept open with its data
                    ' instead of being cleared.
                    Dim updatedRows As Integer = cmd.ExecuteNonQuery()

                    If updatedRows <= 0 Then
                        MessageBox.Show(
                    "Cleaning plan was not updated.",
                    "Cleaning Plan",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                        Exit Sub
                    End If

                End Using

            End Using

            MessageBox.Show(
        "Cleaning plan updated successfully.",
        "Cleaning Plan",
        MessageBoxButtons.OK,
        MessageBoxIcon.Information
    )

            ' Both lists are reloaded because an edit can rename a plan or make it inactive, which
            ' changes its grid row and can drop it from the record picker. The form is then
            ' cleared and hidden.
            LoadCleaningPlans()
            LoadCleaningPlansForRecord()
            ClearCleaningForm()

            insert_panel.Visible = False

        Catch ex As Exception

            ' Any failure, from opening the connection to running the update, lands here, so the
            ' form stays as it was and nothing is reloaded.
            MessageBox.Show(
        "Error updating cleaning plan:" & Environment.NewLine &
        ex.Message,
        "Cleaning Plan",
        MessageBoxButtons.OK,
        MessageBoxIcon.Error
    )

        End Try
    End Sub

    ''' <summary>
    ''' Fills the area and agent boxes of the record form from the picked plan. The items are
    ''' DataRowView only while the combo is bound to the table from LoadCleaningPlansForRecord. With
    ''' no selection, or with the plain string item placed by LoadCleaningRecordForView, TryCast
    ''' gives Nothing and both boxes are cleared.
    ''' </summary>
    Private Sub cmbCleaningPlan_SelectedIndexChanged(
    sender As Object,
    e As EventArgs
    ) Handles cmbCleaningPlan.SelectedIndexChanged

        Dim row As DataRowView = TryCast(cmbCleaningPlan.SelectedItem, DataRowView)

        If row Is Nothing Then
            txtAreaEquipmentRecord.Clear()
            txtCleaningAgentUsed.Clear()
            Exit Sub
        End If

        txtAreaEquipmentRecord.Text = row("area_equipment").ToString()

        ' cleaning_agent may be NULL because blank agents are saved as DBNull, so NULL is shown as
        ' an empty box.
        txtCleaningAgentUsed.Text =
        If(IsDBNull(row("cleaning_agent")),
           "",
           row("cleaning_agent").ToString())

    End Sub

    ''' <summary>
    ''' Binds the record form's plan picker to the active plans visible to the user. Each plan is
    ''' shown as area and frequency joined by " - ", for example "Fryer - Daily", with the plan id
    ''' as its value.
    ''' </summary>
    Private Sub LoadCleaningPlansForRecord()

        Try

            Using cs As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())

                cs.Open()


                Dim sql As String

                ' Both queries filter status to 'Active', so plans saved with any other status
                ' never appear in the picker, and rows come ordered by area.
                If IsLocalDatabase Then

                    sql =
"SELECT
                        id,
                        area_equipment,
                        cleaning_agent,
                        frequency,
                        CONCAT(area_equipment, ' - ', frequency) AS display_name
                     FROM haccp_cleaning_plan
                     WHERE user_id = 0
                       AND status = 'Active'
                     ORDER BY area_equipment"

                Else
                    sql =
"SELECT
                        p.id,
                        p.area_equipment,
                        p.cleaning_agent,
                        p.frequency,
                        CONCAT(p.area_equipment, ' - ', p.frequency) AS display_name

                     FROM haccp_cleaning_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     WHERE
                        (
                            p.user_id = @uid
                            OR u.group_id = @gid
                        )
                       AND p.status = 'Active'

                     ORDER BY p.area_equipment"

                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cs)
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Dim dt As New DataTable()

                    Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    ' After binding, the combo selects its first row by itself, so SelectedIndex
                    ' is reset to -1. This leaves no plan chosen and lets the change handler clear
                    ' the area and agent boxes.
                    cmbCleaningPlan.DataSource = dt
                    cmbCleaningPlan.DisplayMember = "display_name"
                    cmbCleaningPlan.ValueMember = "id"
                    cmbCleaningPlan.SelectedIndex = -1

                End Using

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error loading cleaning plans:" & Environment.NewLine &
            ex.Message,
            "Cleaning Records",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Toggles between the two grids, using the visibility of Guna2DataGridViewRecords as the
    ''' current state. Both branches first hide insert_panel and cleaning_records_panel so no form
    ''' is left over the grid being shown.
    ''' </summary>
    Private Sub Guna2Button5_Click(
    sender As Object,
    e As EventArgs
    ) Handles Guna2Button5.Click

        If Guna2DataGridViewRecords.Visible = False Then

            insert_panel.Visible = False
            cleaning_records_panel.Visible = False

            Guna2DataGridView1.Visible = False

            ' BringToFront keeps the records grid above the plan grid where they share space.
            ' Panel1 is shown only with the records grid, and records are reloaded each time this
            ' view opens.
            Guna2DataGridViewRecords.Visible = True
            Guna2DataGridViewRecords.BringToFront()

            Panel1.Visible = True

            LoadCleaningRecords()

            ' The captions are swapped so Guna2Button5 names the other view and Guna2Button1 names
            ' what is added in the current one.
            Guna2Button5.Text = "Cleaning Plans"
            Guna2Button1.Text = "Add New Record"

        Else

            insert_panel.Visible = False
            cleaning_records_panel.Visible = False

            Guna2DataGridViewRecords.Visible = False
            Panel1.Visible = False

            Guna2DataGridView1.Visible = True
            Guna2DataGridView1.BringToFront()

            ' Returning to plans reloads them and hides Panel1 again.
            LoadCleaningPlans()

            Guna2Button5.Text = "Cleaning Records"
            Guna2Button1.Text = "Add New Plan"

        End If

    End Sub

    ''' <summary>
    ''' Hides the record panel, then clears the record fields before switching them to insert mode.
    ''' </summary>
    Private Sub Guna2Button3_Click(
    sender As Object,
    e As EventArgs
    ) Handles Guna2Button3.Click

        cleaning_records_panel.Visible = False

        ClearCleaningRecordForm()
        SetCleaningRecordInsertMode()

    End Sub

    ''' <summary>
    ''' Reloads the records grid from the current values of the filter controls.
    ''' </summary>
    Private Sub LoadCleaningRecords()

        Try

            ' The date range is half-open: @dfrom is midnight at the start of the From day and
            ' @dto is midnight after the To day. If both pickers show the same day D, rows from D
            ' 00:00 up to but not including D+1 00:00 match, including any with a time part.
            Dim dtFromValue As Date = dtRecordFrom.Value.Date
            Dim dtToValue As Date = dtRecordTo.Value.Date.AddDays(1)

            Dim resultFilter As String = cmbRecordResultFilter.Text.Trim()
            Dim statusFilter As String = cmbRecordStatusFilter.Text.Trim()
            Dim searchText As String = txtRecordSearch.Text.Trim()

            ' The "All" entry becomes an empty string, and the SQL treats an empty @result or
            ' @status as no filter through its "@x = '' OR" tests.
            If resultFilter = "All" Then
                resultFilter = ""
            End If

            If statusFilter = "All" Then
                statusFilter = ""
            End If

            Using cs As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())

                cs.Open()

                Dim sql As String


                ' Both forms apply the same date, result, status and search filters. They differ
                ' only in the owner condition: user_id 0 locally, versus own-or-group via users
                ' otherwise.
                If IsLocalDatabase Then

                    ' Rows come newest cleaning date first, with id descending as the tie-break so
                    ' records sharing a date keep a fixed order.
                    sql =
"SELECT
                        r.id,
                        r.cleaning_date,
                        r.area_equipment,
                        r.performed_by,
                        r.cleaning_agent_used,
                        r.result,
                        r.verified_by,
                        r.status,
                        r.notes

                     FROM haccp_cleaning_records r

                     WHERE r.user_id = 0

                       AND r.cleaning_date >= @dfrom
                       AND r.cleaning_date < @dto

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
                            OR r.area_equipment LIKE @like
                            OR r.performed_by LIKE @like
                            OR IFNULL(r.cleaning_agent_used,'') LIKE @like
                            OR IFNULL(r.verified_by,'') LIKE @like
                            OR IFNULL(r.notes,'') LIKE @like
                       )

                     ORDER BY
                        r.cleaning_date DESC,
                        r.id DESC"
                Else
                    sql =
"SELECT
                        r.id,
                        r.cleaning_date,
                        r.area_equipment,
                        r.performed_by,
                        r.cleaning_agent_used,
                        r.result,
                        r.verified_by,
                        r.status,
                        r.notes

                     FROM haccp_cleaning_records r

                     INNER JOIN users u
                        ON u.id = r.user_id

                     WHERE
                        (
                            r.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND r.cleaning_date >= @dfrom
                       AND r.cleaning_date < @dto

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
                            OR r.area_equipment LIKE @like
                            OR r.performed_by LIKE @like
                            OR IFNULL(r.cleaning_agent_used,'') LIKE @like
                            OR IFNULL(r.verified_by,'') LIKE @like
                            OR IFNULL(r.notes,'') LIKE @like
                       )

                     ORDER BY
                        r.cleaning_date DESC,
                        r.id DESC"
                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cs)
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@dfrom", dtFromValue)
                    cmd.Parameters.AddWithValue("@dto", dtToValue)
                    cmd.Parameters.AddWithValue("@result", resultFilter)
                    cmd.Parameters.AddWithValue("@status", statusFilter)
                    cmd.Parameters.AddWithValue("@search", searchText)
                    ' Search uses two parameters: @search decides whether any text filter applies,
                    ' and @like wraps the text in %. For example, "mop" matches any area,
                    ' performer, agent, verifier or notes containing it. IFNULL lets the nullable
                    ' columns compare as empty strings instead of dropping the row.
                    cmd.Parameters.AddWithValue("@like", "%" & searchText & "%")

                    Dim dt As New DataTable()

                    Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    ' The double-click handler reads the id cell by column name, so the id column
                    ' must stay in this SELECT.
                    Guna2DataGridViewRecords.DataSource = dt

                End Using

            End Using

        Catch ex As Exception

            MessageBox.Show(
                        "Error loading cleaning records:" & Environment.NewLine &
                        ex.Message,
                        "Cleaning Records",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error
                    )

        End Try

    End Sub

    ''' <summary>
    ''' Each filter control reloads the grid on change, except while _loadingFilters is set, so
    ''' filling the filters in code does not run one query per control.
    ''' </summary>
    Private Sub cmbRecordResultFilter_SelectedIndexChanged(
    sender As Object,
    e As EventArgs
    ) Handles cmbRecordResultFilter.SelectedIndexChanged
        If _loadingFilters Then Exit Sub

        LoadCleaningRecords()

    End Sub

    Private Sub cmbRecordStatusFilter_SelectedIndexChanged(
    sender As Object,
    e As EventArgs
    ) Handles cmbRecordStatusFilter.SelectedIndexChanged

        If _loadingFilters Then Exit Sub

        LoadCleaningRecords()

    End Sub

    Private Sub dtRecordTo_ValueChanged(
    sender As Object,
    e As EventArgs
    ) Handles dtRecordTo.ValueChanged

        If _loadingFilters Then Exit Sub

        LoadCleaningRecords()

    End Sub

    Private Sub dtRecordFrom_ValueChanged(
    sender As Object,
    e As EventArgs
    ) Handles dtRecordFrom.ValueChanged

        If _loadingFilters Then Exit Sub

        LoadCleaningRecords()

    End Sub

    ''' <summary>
    ''' Typing restarts _filterTimer instead of querying at once. Stopping and starting it on each
    ''' keystroke pushes its next tick back, so the tick comes only after typing pauses.
    ''' </summary>
    Private Sub txtRecordSearch_TextChanged(
    sender As Object,
    e As EventArgs
    ) Handles txtRecordSearch.TextChanged

        If _loadingFilters Then Exit Sub

        _filterTimer.Stop()
        _filterTimer.Start()

    End Sub

    ''' <summary>
    ''' A RowIndex below zero comes from the header row, which has no record.
    ''' </summary>
    Private Sub Guna2DataGridViewRecords_CellDoubleClick(
    sender As Object,
    e As DataGridViewCellEventArgs
    ) Handles Guna2DataGridViewRecords.CellDoubleClick

        If e.RowIndex < 0 Then Exit Sub

        Try

            ' The id is read from the row's id cell. A missing or non-numeric value throws and is
            ' shown in the plain message box below.
            Dim recordId As Integer = Convert.ToInt32(
        Guna2DataGridViewRecords.Rows(e.RowIndex).Cells("id").Value
    )

            ' The plan form is hidden so it does not cover the record panel that
            ' LoadCleaningRecordForView shows.
            insert_panel.Visible = False

            LoadCleaningRecordForView(recordId)

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Fills the record panel from one record row and locks it for viewing. The owner filter
    ''' matches LoadCleaningRecords, so a record that left the user's scope since the grid loaded is
    ''' reported as not found.
    ''' </summary>
    Private Sub LoadCleaningRecordForView(recordId As Integer)

        Try

            Using cs As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())

                cs.Open()

                Dim sql As String


                If IsLocalDatabase Then

                    ' LEFT JOIN keeps records whose plan row no longer exists. In that case
                    ' plan_area and plan_frequency come back NULL and are handled below.
                    sql =
"SELECT r.*, p.area_equipment AS plan_area, p.frequency AS plan_frequency
                     FROM haccp_cleaning_records r
                     LEFT JOIN haccp_cleaning_plan p ON p.id = r.cleaning_plan_id
                     WHERE r.id = @id
                       AND r.user_id = 0
                     LIMIT 1"

                Else
                    sql =
"SELECT r.*, p.area_equipment AS plan_area, p.frequency AS plan_frequency
                     FROM haccp_cleaning_records r
                     INNER JOIN users u
                        ON u.id = r.user_id
                     LEFT JOIN haccp_cleaning_plan p ON p.id = r.cleaning_plan_id
                     WHERE r.id = @id
                       AND (
                            r.user_id = @uid
                            OR u.group_id = @gid
                       )
                     LIMIT 1"
                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cs)

                    cmd.Parameters.AddWithValue("@id", recordId)

                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Using dr = cmd.ExecuteReader()

                        ' With no row, the method leaves before _recordViewId is set and before
                        ' the panel is shown, so the previous view state is kept.
                        If Not dr.Read() Then
                            MessageBox.Show(
                    "Cleaning record was not found.",
                    "Cleaning Records",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                            Exit Sub
                        End If

                        _recordViewId = recordId

                        ' A NULL date leaves dtpCleaningDate at whatever value it already had.
                        If Not IsDBNull(dr("cleaning_date")) Then
                            dtpCleaningDate.Value = Convert.ToDateTime(dr("cleaning_date"))
                        End If

                        ' The record's plan is shown as the only item, as the maintenance record view
                        ' does; the area and agent boxes are filled after it, from the record.
                        cmbCleaningPlan.DataSource = Nothing
                        ' Items cannot be changed while the combo is data bound, hence the
                        ' DataSource reset just above. The combo stays unbound until
                        ' LoadCleaningPlansForRecord sets its DataSource again.
                        cmbCleaningPlan.Items.Clear()
                        ' A missing plan shows the fixed text "Historical Cleaning Plan".
                        ' Otherwise the item copies the " - " format of display_name.
                        cmbCleaningPlan.Items.Add(If(IsDBNull(dr("plan_area")), "Historical Cleaning Plan",
                                                     dr("plan_area").ToString() & " - " & dr("plan_frequency").ToString()))
                        ' Selecting index 0 raises SelectedIndexChanged, and because the item is a
                        ' string the handler clears the area and agent boxes. That is why those
                        ' boxes are assigned after this line.
                        cmbCleaningPlan.SelectedIndex = 0

                        ' Every column is read through an IsDBNull test, so a NULL value shows as
                        ' an empty box.
                        txtAreaEquipmentRecord.Text =
                If(IsDBNull(dr("area_equipment")), "", dr("area_equipment").ToString())

                        txtPerformedBy.Text =
                If(IsDBNull(dr("performed_by")), "", dr("performed_by").ToString())

                        txtCleaningAgentUsed.Text =
                If(IsDBNull(dr("cleaning_agent_used")), "", dr("cleaning_agent_used").ToString())

                        cmbCleaningResult.Text =
                If(IsDBNull(dr("result")), "", dr("result").ToString())

                        txtVerifiedBy.Text =
                If(IsDBNull(dr("verified_by")), "", dr("verified_by").ToString())

                        txtCleaningNotes.Text =
                If(IsDBNull(dr("notes")), "", dr("notes").ToString())

                        cmbCleaningRecordStatus.Text =
                If(IsDBNull(dr("status")), "", dr("status").ToString())

                    End Using

                End Using

            End Using

            ' The panel is shown and locked only after the reader and connection are closed, and
            ' only when a row was read. SetCleaningRecordReadOnly runs last so the filled fields
            ' cannot be edited.
            cleaning_records_panel.Visible = True
            cleaning_records_panel.BringToFront()

            SetCleaningRecordReadOnly()

        Catch ex As Exception

            MessageBox.Show(
        "Error loading cleaning record:" & Environment.NewLine &
        ex.Message,
        "Cleaning Records",
        MessageBoxButtons.OK,
        MessageBoxIcon.Error
    )

        End Try

    End Sub

    ''' <summary>
    ''' Locks the record panel for viewing. The picker and combo boxes are disabled because they
    ''' have no ReadOnly mode, text boxes are set ReadOnly, and the save button is hidden so the
    ''' panel offers no save.
    ''' </summary>
    Private Sub SetCleaningRecordReadOnly()

        dtpCleaningDate.Enabled = False
        cmbCleaningPlan.Enabled = False
        txtAreaEquipmentRecord.ReadOnly = True
        txtPerformedBy.ReadOnly = True
        txtCleaningAgentUsed.ReadOnly = True

        cmbCleaningResult.Enabled = False
        txtVerifiedBy.ReadOnly = True
        txtCleaningNotes.ReadOnly = True
        cmbCleaningRecordStatus.Enabled = False

        btnSaveCleaningRecord.Visible = False

    End Sub

    ''' <summary>
    ''' With a positive _editId the click is an update and goes to UpdateCleaningPlan. Otherwise the
    ''' same validation runs here and a new plan is inserted.
    ''' </summary>
    Private Sub btnSave_Click(
    sender As Object,
    e As EventArgs
    ) Handles btnSave.Click

        If _editId > 0 Then
            UpdateCleaningPlan()
            Exit Sub
        End If

        Try

            Dim areaEquipmentValue As String = txtAreaEquipment.Text.Trim()
            Dim cleaningMethodValue As String = txtCleaningMethod.Text.Trim()
            Dim cleaningAgentValue As String = txtCleaningAgent.Text.Trim()
            Dim frequencyValue As String = cmbFrequency.Text.Trim()
            Dim responsibleValue As String = txtResponsible.Text.Trim()
            Dim instructionsValue As String = txtInstructions.Text.Trim()
            Dim statusValue As String = cmbPlanStatus.Text.Trim()

            If areaEquipmentValue = "" Then
                MessageBox.Show(
            "Area / Equipment is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtAreaEquipment.Focus()
                Exit Sub
            End If

            If cleaningMethodValue = "" Then
                MessageBox.Show(
            "Cleaning Method is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtCleaningMethod.Focus()
                Exit Sub
            End If

            If frequencyValue = "" Then
                MessageBox.Show(
            "Frequency is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                cmbFrequency.Focus()
                Exit Sub
            End If

            If responsibleValue = "" Then
                MessageBox.Show(
            "Responsible Person is required.",
            "Cleaning Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning
        )
                txtResponsible.Focus()
                Exit Sub
            End If

            If statusValue = "" Then
                statusValue = "Active"
            End If

            ' The owner written here has to match the loaders' filters. It is 0 for the local
            ' database, where every query requires user_id 0, and the logged-in user otherwise,
            ' who then sees the plan through p.user_id = @uid.
            Dim planUserId As Integer

            If IsLocalDatabase Then
                planUserId = 0
            Else
                planUserId = LoggedInUserID
            End If

            Using cs As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())

                cs.Open()

                Dim sql =
            "INSERT INTO haccp_cleaning_plan
                (
                    user_id,
                    area_equipment,
                    cleaning_method,
                    cleaning_agent,
                    frequency,
                    responsible_person,
                    instructions,
                    status
                )
                VALUES
                (
                    @uid,
                    @area,
                    @method,
                    @agent,
                    @frequency,
                    @responsible,
                    @instructions,
                    @status
                )"

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cs)

                    cmd.Parameters.AddWithValue("@uid", planUserId)
                    cmd.Parameters.AddWithValue("@area", areaEquipmentValue)
                    cmd.Parameters.AddWithValue("@method", cleaningMethodValue)

                    cmd.Parameters.AddWithValue(
                "@agent",
                If(cleaningAgentValue <> "", cleaningAgentValue, DBNull.Value)
            )

                    cmd.Parameters.AddWithValue("@frequency", frequencyValue)
                    cmd.Parameters.AddWithValue("@responsible", responsibleValue)

                    cmd.Parameters.AddWithValue(
                "@instructions",
                If(instructionsValue <> "", instructionsValue, DBNull.Value)
            )

                    cmd.Parameters.AddWithValue("@status", statusValue)

                    ' No row count is checked here. A failed insert raises an exception and goes
                    ' to the Catch, skipping the success message and the reloads.
                    cmd.ExecuteNonQuery()

                End Using

            End Using

            MessageBox.Show(
        "Cleaning plan saved successfully.",
        "Cleaning Plan",
        MessageBoxButtons.OK,
        MessageBoxIcon.Information
    )

            ' Both lists are refreshed so the new plan appears in the plan grid and, when its
            ' status is Active, in the record picker.
            LoadCleaningPlans()

            LoadCleaningPlansForRecord()

            ClearCleaningForm()

            insert_panel.Visible = False

        Catch ex As Exception

            MessageBox.Show(
        "Error saving cleaning plan:" & Environment.NewLine &
        ex.Message,
        "Cleaning Plan",
        MessageBoxButtons.OK,
        MessageBoxIcon.Error
    )

        End Try

    End Sub

    ''' <summary>
    ''' Re-enables every plan field and the save button. Text boxes get both Enabled and ReadOnly
    ''' reset, since either one alone would block typing, while the combos only have Enabled.
    ''' </summary>
    Private Sub SetCleaningPlanEditMode()

        insert_panel.Enabled = True
        txtAreaEquipment.Enabled = True
        txtAreaEquipment.ReadOnly = False
        txtCleaningMethod.Enabled = True
        txtCleaningMethod.ReadOnly = False
        txtCleaningAgent.Enabled = True
        txtCleaningAgent.ReadOnly = False
        cmbFrequency.Enabled = True
        txtResponsible.Enabled = True
        txtResponsible.ReadOnly = False
        txtInstructions.Enabled = True
        txtInstructions.ReadOnly = False
        cmbPlanStatus.Enabled = True
        btnSave.Enabled = True
        btnSave.Visible = True

    End Sub

    Private Sub Button1_Click(
    sender As Object,
    e As EventArgs
    )

    End Sub

End Class
