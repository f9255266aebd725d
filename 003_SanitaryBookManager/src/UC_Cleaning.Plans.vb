' Manages cleaning plans and cleaning records stored in MySQL through one user control with a plan
' grid, a records grid and two entry panels. The Load handler fills the fixed option lists while
' _loadingFilters holds back the filter handlers, then loads the plan grid, the plan list used by
' record entry, and the records. Every query is scoped the same way: in local database mode only
' rows with user_id 0 are used, otherwise rows owned by the logged-in user or by any user in the
' same group. _editId and _recordViewId carry the form mode: 0 means a new entry, and
' LoadCleaningPlanForEdit sets _editId to a real plan id and switches btnSave to "Update data".
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class UC_Cleaning
    Inherits System.Windows.Forms.UserControl

    Private WithEvents Label23 As Label
    Private WithEvents Label22 As Label
    Private WithEvents txtRecordSearch As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label21 As Label

    ''' <summary>
    ''' Starts with the plan grid in front and both entry panels hidden. The combo setup runs with
    ''' _loadingFilters set, so setting SelectedIndex on the two filter combos returns early in
    ''' their handlers. Otherwise each assignment would start a plan query before the other filters
    ''' had values.
    ''' </summary>
    Private Sub UC_Cleaning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Guna2DataGridView1.Visible = True
        Guna2DataGridView1.BringToFront()

        Guna2DataGridViewRecords.Visible = False
        Panel1.Visible = False

        insert_panel.Visible = False
        cleaning_records_panel.Visible = False

        Guna2Button5.Text = "Cleaning Records"
        Guna2Button1.Text = "Add New Plan"

        ' =====================================================
        ' INSERT PANEL - FREQUENCY
        ' =====================================================
        _loadingFilters = True

        ' These texts are written to the plan's frequency column. They are later matched exactly
        ' by the frequency filter, so the two lists must spell each value the same way.
        cmbFrequency.Items.Clear()
        cmbFrequency.Items.AddRange(New String() _
            {
                "After each use",
                "Daily",
                "Weekly",
                "Monthly",
                "Quarterly",
                "As needed"
            })
        cmbFrequency.SelectedIndex = 0

        ' =====================================================
        ' INSERT PANEL - PLAN STATUS
        ' =====================================================
        cmbPlanStatus.Items.Clear()
        cmbPlanStatus.Items.AddRange(New String() _
            {
                "Active",
                "Inactive"
            })
        cmbPlanStatus.SelectedIndex = 0

        ' =====================================================
        ' FILTER BAR - FREQUENCY
        ' =====================================================
        cmbFilterFrequency.Items.Clear()
        ' "All" sits at index 0 and is turned into an empty string by LoadCleaningPlans, which
        ' switches the frequency condition off.
        cmbFilterFrequency.Items.AddRange(New String() _
            {
                "All",
                "After each use",
                "Daily",
                "Weekly",
                "Monthly",
                "Quarterly",
                "As needed"
            })
        cmbFilterFrequency.SelectedIndex = 0

        ' =====================================================
        ' FILTER BAR - STATUS
        ' =====================================================
        cmbFilterStatus.Items.Clear()
        cmbFilterStatus.Items.AddRange(New String() _
            {
                "All",
                "Active",
                "Inactive"
            })
        cmbFilterStatus.SelectedIndex = 0

        ' =====================================================
        ' CLEANING RECORDS PANEL
        ' =====================================================
        dtpCleaningDate.Value = Date.Now

        ' The "Not OK" text is checked by the record save handler to force the corrective action
        ' status, so it must keep this spelling.
        cmbCleaningResult.Items.Clear()
        cmbCleaningResult.Items.AddRange(New String() _
            {
                "OK",
                "Not OK"
            })
        cmbCleaningResult.SelectedIndex = 0

        cmbCleaningRecordStatus.Items.Clear()
        cmbCleaningRecordStatus.Items.AddRange(New String() _
            {
                "Completed",
                "Corrective Action Required"
            })
        cmbCleaningRecordStatus.SelectedIndex = 0

        cmbFilterStatus.SelectedIndex = 0

        _loadingFilters = False

        ' =====================================================
        ' RECORD FILTERS
        ' =====================================================
        dtRecordFrom.Value = Date.Today.AddDays(-30)
        dtRecordTo.Value = Date.Today

        cmbRecordResultFilter.Items.Clear()
        cmbRecordResultFilter.Items.AddRange(New String() _
            {
                "All",
                "OK",
                "Not OK"
            })
        cmbRecordResultFilter.SelectedIndex = 0

        cmbRecordStatusFilter.Items.Clear()
        cmbRecordStatusFilter.Items.AddRange(New String() _
            {
                "All",
                "Completed",
                "Corrective Action Required"
            })
        cmbRecordStatusFilter.SelectedIndex = 0

        ' Runs only after every filter has its value, so the first queries use the defaults set
        ' above.
        LoadCleaningPlans()
        LoadCleaningPlansForRecord()
        LoadCleaningRecords()
    End Sub

    ''' <summary>
    ''' Saves a new cleaning record after checking that a plan is selected and Performed By is not
    ''' blank. Both failures focus the field and stop without touching the database. On success it
    ''' reloads the records and clears the form. On an error the message is shown and the typed
    ''' values are kept.
    ''' </summary>
    Private Sub btnSaveCleaningRecord_Click(sender As Object, e As EventArgs) Handles btnSaveCleaningRecord.Click
        Try
            If cmbCleaningPlan.SelectedIndex < 0 OrElse
               cmbCleaningPlan.SelectedValue Is Nothing Then

                MessageBox.Show(
                    "Please select a Cleaning Plan.",
                    "Cleaning Records",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)

                cmbCleaningPlan.Focus()
                Exit Sub
            End If

            Dim performedBy As String = txtPerformedBy.Text.Trim()

            If performedBy = "" Then
                MessageBox.Show(
                    "Performed By is required.",
                    "Cleaning Records",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)

                txtPerformedBy.Focus()
                Exit Sub
            End If

            Dim areaEquipment As String = txtAreaEquipmentRecord.Text.Trim()
            Dim cleaningAgentUsed As String = txtCleaningAgentUsed.Text.Trim()
            Dim cleaningResult As String = cmbCleaningResult.Text.Trim()
            Dim verifiedBy As String = txtVerifiedBy.Text.Trim()
            Dim notes As String = txtCleaningNotes.Text.Trim()
            Dim recordStatus As String = cmbCleaningRecordStatus.Text.Trim()

            ' Blank result and status fall back to the same values that sit at index 0 of their
            ' combos.
            If cleaningResult = "" Then
                cleaningResult = "OK"
            End If

            If recordStatus = "" Then
                recordStatus = "Completed"
            End If

            ' "Not OK" always overrides the chosen status, even "Completed". The new status is
            ' written back to the combo so the form shows what is stored.
            If cleaningResult.Equals("Not OK", StringComparison.OrdinalIgnoreCase) Then
                recordStatus = "Corrective Action Required"
                cmbCleaningRecordStatus.Text = recordStatus
            End If

            ' SelectedValue is expected to hold the plan id. A value that is not numeric throws
            ' here and is reported by the Catch below.
            Dim cleaningPlanId As Integer =
                Convert.ToInt32(cmbCleaningPlan.SelectedValue)

            ' Local database mode - user_id 0
            Dim recordUserId As Integer

            ' Uses the same ownership rule as the plan queries: user 0 in local mode, otherwise
            ' the logged-in user.
            If IsLocalDatabase Then
                recordUserId = 0
            Else
                recordUserId = LoggedInUserID
            End If

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim insertSql As String =
                "INSERT INTO haccp_cleaning_records
                (
                    user_id,
                    cleaning_plan_id,
                    cleaning_date,
                    area_equipment,
                    performed_by,
                    cleaning_agent_used,
                    result,
                    verified_by,
                    status,
                    notes
                )
                VALUES
                (
                    @uid,
                    @plan,
                    @date,
                    @area,
                    @performed,
                    @agent,
                    @result,
                    @verified,
                    @status,
                    @notes
                )"

                Using cmd As New MySqlCommand(insertSql, conn)
                    cmd.Parameters.AddWithValue("@uid", recordUserId)
                    cmd.Parameters.AddWithValue("@plan", cleaningPlanId)
                    ' Sends the picker's full date and time, not just the day.
                    cmd.Parameters.AddWithValue("@date", dtpCleaningDate.Value)
                    ' Area/equipment is stored as an empty string when blank. The three optional
                    ' fields below become NULL instead.
                    cmd.Parameters.AddWithValue("@area", areaEquipment)
                    cmd.Parameters.AddWithValue("@performed", performedBy)

                    cmd.Parameters.AddWithValue(
                        "@agent",
                        If(cleaningAgentUsed <> "", cleaningAgentUsed, DBNull.Value))

                    cmd.Parameters.AddWithValue("@result", cleaningResult)

                    cmd.Parameters.AddWithValue(
                        "@verified",
                        If(verifiedBy <> "", verifiedBy, DBNull.Value))

                    cmd.Parameters.AddWithValue("@status", recordStatus)

                    cmd.Parameters.AddWithValue(
                        "@notes",
                        If(notes <> "", notes, DBNull.Value))

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show(
                "Cleaning record saved successfully.",
                "Cleaning Records",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            LoadCleaningRecords()
            ClearCleaningRecordForm()

        Catch ex As Exception
            MessageBox.Show(
                "Error saving cleaning record:" & Environment.NewLine & ex.Message,
                "Cleaning Records",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the record form back to its entry defaults. SelectedIndex -1 leaves no plan chosen, so
    ''' the save check asks for one again.
    ''' </summary>
    Private Sub ClearCleaningRecordForm()
        _recordViewId = 0

        dtpCleaningDate.Value = Date.Now

        cmbCleaningPlan.SelectedIndex = -1

        txtAreaEquipmentRecord.Clear()
        txtPerformedBy.Clear()
        txtCleaningAgentUsed.Clear()

        ' The count checks avoid the exception that setting SelectedIndex 0 on an empty combo
        ' would throw.
        If cmbCleaningResult.Items.Count > 0 Then
            cmbCleaningResult.SelectedIndex = 0
        End If

        txtVerifiedBy.Clear()
        txtCleaningNotes.Clear()

        If cmbCleaningRecordStatus.Items.Count > 0 Then
            cmbCleaningRecordStatus.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the plan form to insert mode: _editId 0 goes together with the "Insert data"
    ''' caption.
    ''' </summary>
    Private Sub ClearCleaningForm()
        _editId = 0
        btnSave.Text = "Insert data"

        txtAreaEquipment.Clear()
        txtCleaningMethod.Clear()
        txtCleaningAgent.Clear()
        txtResponsible.Clear()
        txtInstructions.Clear()

        If cmbFrequency.Items.Count > 0 Then
            cmbFrequency.SelectedIndex = 0
        End If

        If cmbPlanStatus.Items.Count > 0 Then
            cmbPlanStatus.SelectedIndex = 0
        End If

        txtAreaEquipment.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the plan grid from the current filter bar and search box. Each empty parameter
    ''' disables its condition in SQL, so one query covers every combination of filters.
    ''' </summary>
    Public Sub LoadCleaningPlans()
        Try
            Dim frequencyFilter As String = cmbFilterFrequency.Text.Trim()
            Dim statusFilter As String = cmbFilterStatus.Text.Trim()
            Dim searchText As String = txtSearch.Text.Trim()

            ' The SQL tests "@frequency = ''" and "@status = ''", so mapping "All" to an empty
            ' string returns every value.
            If frequencyFilter = "All" Then frequencyFilter = ""
            If statusFilter = "All" Then statusFilter = ""

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                ' Local mode reads only rows with user_id 0, the same owner used when saving in
                ' local mode.
                If IsLocalDatabase Then

                    sql =
                "SELECT
                        p.id,
                        p.area_equipment,
                        p.cleaning_method,
                        p.cleaning_agent,
                        p.frequency,
                        p.responsible_person,
                        p.instructions,
                        p.status,
                        p.created_at

                     FROM haccp_cleaning_plan p

                     WHERE p.user_id = 0

                       AND (
                            @frequency = ''
                            OR p.frequency = @frequency
                       )

                       AND (
                            @status = ''
                            OR p.status = @status
                       )

                       AND (
                            @search = ''
                            OR p.area_equipment LIKE @like
                            OR p.cleaning_method LIKE @like
                            OR IFNULL(p.cleaning_agent,'') LIKE @like
                            OR p.responsible_person LIKE @like
                            OR IFNULL(p.instructions,'') LIKE @like
                       )

                     ORDER BY p.id DESC"
                Else

                    ' The inner join to users drops any plan whose user_id has no matching user. A
                    ' plan is listed if the current user owns it or its owner shares the current
                    ' group.
                    sql =
                "SELECT
                        p.id,
                        p.area_equipment,
                        p.cleaning_method,
                        p.cleaning_agent,
                        p.frequency,
                        p.responsible_person,
                        p.instructions,
                        p.status,
                        p.created_at

                     FROM haccp_cleaning_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     WHERE
                        (
                            p.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND (
                            @frequency = ''
                            OR p.frequency = @frequency
                       )

                       AND (
                            @status = ''
                            OR p.status = @status
                       )

                       AND (
                            @search = ''
                            OR p.area_equipment LIKE @like
                            OR p.cleaning_method LIKE @like
                            OR IFNULL(p.cleaning_agent,'') LIKE @like
                            OR p.responsible_person LIKE @like
                            OR IFNULL(p.instructions,'') LIKE @like
                       )

                     ORDER BY p.id DESC"
                End If

                Using cmd As New MySqlCommand(sql, conn)

                    ' @uid and @gid are added only in network mode, the only SQL text that uses
                    ' them.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@frequency", frequencyFilter)
                    cmd.Parameters.AddWithValue("@status", statusFilter)
                    cmd.Parameters.AddWithValue("@search", searchText)
                    ' Wraps the search in wildcards for a contains match. For example, "sink"
                    ' becomes "%sink%" and matches "Kitchen sink". IFNULL makes a missing agent or
                    ' instructions value match as empty text.
                    cmd.Parameters.AddWithValue("@like", "%" & searchText & "%")

                    Dim dt As New DataTable()

                    Using adapter As New MySqlDataAdapter(cmd)
                        adapter.Fill(dt)
                    End Using

                    ' Binds a new DataTable on each load. The double-click handler reads the plan
                    ' id from this table's "id" column.
                    Guna2DataGridView1.DataSource = dt
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error loading cleaning plans:" & Environment.NewLine & ex.Message,
                "Cleaning Plan",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The same button serves both views. When the records grid is visible it opens the record
    ''' entry panel; otherwise it opens the plan entry panel in insert mode.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        If Guna2DataGridViewRecords.Visible Then
            insert_panel.Visible = False
            ClearCleaningRecordForm()
            SetCleaningRecordInsertMode()
            ' Reloads the plan list before showing the record panel, so plans added since the last
            ' load can be chosen.
            LoadCleaningPlansForRecord()
            dtpCleaningDate.Value = DateTime.Now
            cmbCleaningResult.Text = "OK"
            cmbCleaningRecordStatus.Text = "Completed"
            cleaning_records_panel.Visible = True
            cleaning_records_panel.BringToFront()
            Return
        End If

        cleaning_records_panel.Visible = False
        SetCleaningPlanEditMode()
        ClearCleaningForm()

        _editId = 0
        btnSave.Text = "Insert data"

        insert_panel.Visible = True
        insert_panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Restarts the timer on each keystroke, so the query runs once after typing pauses rather than
    ''' once per character.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If _loadingFilters Then Return
        _filterTimer.Stop()
        _filterTimer.Start()
    End Sub

    ''' <summary>
    ''' Combo changes reload at once without the timer, except during Load while _loadingFilters is
    ''' set.
    ''' </summary>
    Private Sub cmbFilterStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterStatus.SelectedIndexChanged
        If _loadingFilters Then Return
        LoadCleaningPlans()
    End Sub

    Private Sub cmbFilterFrequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterFrequency.SelectedIndexChanged
        If _loadingFilters Then Return
        LoadCleaningPlans()
    End Sub

    ''' <summary>
    ''' Stops the timer first so each pause in typing triggers one reload only. Then it refreshes
    ''' both the plans and the records.
    ''' </summary>
    Private Sub _filterTimer_Tick(sender As Object, e As EventArgs) Handles _filterTimer.Tick
        _filterTimer.Stop()
        If _loadingFilters Then Return
        LoadCleaningPlans()
        LoadCleaningRecords()
    End Sub

    ''' <summary>
    ''' Reloads every list, including the plan choices used by record entry.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadCleaningPlans()
        LoadCleaningPlansForRecord()
        LoadCleaningRecords()
        LoadCleaningPlans()
    End Sub

    ''' <summary>
    ''' Closes the plan panel and resets the form to insert mode, so the next open does not carry
    ''' over an edit id. It also re-enables the toolbar buttons.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        insert_panel.Visible = False

        _editId = 0
        ClearCleaningForm()
        btnSave.Text = "Insert data"

        Guna2Button1.Enabled = True
        btnRefresh.Enabled = True
        btnprint.Enabled = True
        btnpdf.Enabled = True
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, which has no plan id.
    ''' </summary>
    Private Sub Guna2DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Return
        End If

        Dim cleaningPlanId As Integer =
            Convert.ToInt32(Guna2DataGridView1.Rows(e.RowIndex).Cells("id").Value)

        cleaning_records_panel.Visible = False
        SetCleaningPlanEditMode()
        ' The panel is shown below even when the plan is not found. In that case the fields and
        ' caption keep their earlier values.
        LoadCleaningPlanForEdit(cleaningPlanId)

        insert_panel.Visible = True
        insert_panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Unlocks every record field and shows the save button. _recordViewId 0 marks that no saved
    ''' record is on display.
    ''' </summary>
    Private Sub SetCleaningRecordInsertMode()
        _recordViewId = 0

        dtpCleaningDate.Enabled = True
        cmbCleaningPlan.Enabled = True
        txtAreaEquipmentRecord.ReadOnly = False
        txtPerformedBy.ReadOnly = False
        txtCleaningAgentUsed.ReadOnly = False
        cmbCleaningResult.Enabled = True
        txtVerifiedBy.ReadOnly = False
        txtCleaningNotes.ReadOnly = False
        cmbCleaningRecordStatus.Enabled = True

        btnSaveCleaningRecord.Visible = True
        btnSaveCleaningRecord.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads one plan into the plan form for editing, using the same owner and group scope as the
    ''' grid. If no row comes back, it shows a warning and returns before the caption and panel are
    ''' changed. _editId is also left untouched in that case.
    ''' </summary>
    Private Sub LoadCleaningPlanForEdit(planId As Integer)
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                If IsLocalDatabase Then

                    sql =
                "SELECT *
                     FROM haccp_cleaning_plan
                     WHERE id = @id
                       AND user_id = 0
                     LIMIT 1"
                Else

                    sql =
                "SELECT p.*
                     FROM haccp_cleaning_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     WHERE p.id = @id
                       AND (
                            p.user_id = @uid
                            OR u.group_id = @gid
                       )

                     LIMIT 1"
                End If

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@id", planId)

                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Using dr As MySqlDataReader = cmd.ExecuteReader()
                        ' Without a row, the plan does not exist or lies outside the current
                        ' user's scope.
                        If Not dr.Read() Then
                            MessageBox.Show(
                        "Cleaning plan was not found.",
                        "Cleaning Plan",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
                            Return
                        End If

                        ' _editId is set only once the row is found, so a failed lookup never
                        ' switches the form to update mode.
                        _editId = planId

                        txtAreaEquipment.Text =
                            If(IsDBNull(dr("area_equipment")), "", dr("area_equipment").ToString())

                        txtCleaningMethod.Text =
                            If(IsDBNull(dr("cleaning_method")), "", dr("cleaning_method").ToString())

                        txtCleaningAgent.Text =
                            If(IsDBNull(dr("cleaning_agent")), "", dr("cleaning_agent").ToString())

                        cmbFrequency.Text =
                            If(IsDBNull(dr("frequency")), "", dr("frequency").ToString())

                        txtResponsible.Text =
                            If(IsDBNull(dr("responsible_person")), "", dr("responsible_person").ToString())

                        txtInstructions.Text =
                            If(IsDBNull(dr("instructions")), "", dr("instructions").ToString())

                        ' A NULL status is shown as "Active", the same default used for new plans.
                        cmbPlanStatus.Text =
                            If(IsDBNull(dr("status")), "Active", dr("status").ToString())
                    End Using
                End Using
            End Using

            ' Switches the caption to update mode, pairing it with the _editId just set.
            btnSave.Text = "Update data"
            insert_panel.Visible = True
            insert_panel.BringToFront()

        Catch ex As Exception
            MessageBox.Show(
                "Error loading cleaning plan:" & Environment.NewLine & ex.Message,
                "Cleaning Plan",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub
End Class
