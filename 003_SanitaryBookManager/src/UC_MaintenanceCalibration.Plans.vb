' Manages equipment maintenance plans on this control: listing them with filters, inserting new
' ones and opening an existing one in a side panel for editing or read-only viewing. The load
' handler fills every dropdown with fixed lists and sets default dates, then loads the plan grid,
' the record grid and the plan list used for records. The field _maintenanceEditId carries the
' mode: it is set when a row is opened, routes the save button to UpdateMaintenancePlan while
' above zero, and is reset to zero by ClearMaintenancePlanForm so the next save inserts. Every
' query is scoped the same way: user_id 0 on a local database, or the logged-in user or their
' group on the server.
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports Guna.UI2.WinForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing
Imports Sanitary_Book_Manager.Module1

Partial Public Class UC_MaintenanceCalibration
    Inherits System.Windows.Forms.UserControl

    Private WithEvents txtMaintenanceRecordSearch As Guna.UI2.WinForms.Guna2TextBox

    ''' <summary>
    ''' Sets the starting view and defaults for both plans and records, and only then loads data, so
    ''' each query reads filter combos that already hold a selection rather than an empty text.
    ''' </summary>
    Private Sub UC_MaintenanceCalibration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the plan grid is visible at start; the records grid and both entry panels stay
        ' hidden until their own buttons or a row double-click show them.
        Guna2DataGridViewMaintenancePlan.Visible = True
        Guna2DataGridViewMaintenancePlan.BringToFront()

        Guna2DataGridViewMaintenanceRecords.Visible = False
        maintenance_plan_panel.Visible = False
        maintenance_record_panel.Visible = False

        btnMaintenanceRecords.Text = "Maintenance Records"

        ' =========================================================
        ' MAINTENANCE PLAN - MAIN DROPDOWNS
        ' =========================================================

        ' Maintenance Type
        cmbMaintenanceType.Items.Clear()
        cmbMaintenanceType.Items.AddRange({
        "Preventive",
        "Corrective",
        "Inspection",
        "Service",
        "Other"
    })
        ' Index 0 makes "Preventive" the default type for a new plan; ClearMaintenancePlanForm
        ' returns to the same index after each save.
        cmbMaintenanceType.SelectedIndex = 0

        ' Frequency
        cmbMaintenanceFrequency.Items.Clear()
        cmbMaintenanceFrequency.Items.AddRange({
        "After each use",
        "Daily",
        "Weekly",
        "Monthly",
        "Quarterly",
        "Every 6 months",
        "Yearly",
        "As needed"
    })
        cmbMaintenanceFrequency.SelectedIndex = 0

        ' Maintenance Plan Status
        cmbMaintenancePlanStatus.Items.Clear()
        cmbMaintenancePlanStatus.Items.AddRange({
        "Active",
        "Inactive"
    })

        ' =========================================================
        ' MAINTENANCE PLAN - FILTER DROPDOWNS
        ' =========================================================

        ' Type Filter
        cmbMaintenanceTypeFilter.Items.Clear()
        cmbMaintenanceTypeFilter.Items.AddRange({
        "All",
        "Preventive",
        "Corrective",
        "Inspection",
        "Service",
        "Other"
    })
        ' Setting the index raises SelectedIndexChanged, whose handler calls LoadMaintenancePlans,
        ' so the plan grid can already be queried here, before the explicit load at the end of
        ' this method.
        cmbMaintenanceTypeFilter.SelectedIndex = 0

        ' Frequency Filter
        cmbMaintenanceFrequencyFilter.Items.Clear()
        cmbMaintenanceFrequencyFilter.Items.AddRange({
        "All",
        "After each use",
        "Daily",
        "Weekly",
        "Monthly",
        "Quarterly",
        "Every 6 months",
        "Yearly",
        "As needed"
    })
        ' "All" sits at index 0 in every filter list, so each filter starts unrestricted;
        ' LoadMaintenancePlans turns "All" into an empty string.
        cmbMaintenanceFrequencyFilter.SelectedIndex = 0

        ' Status Filter
        cmbMaintenanceStatusFilter.Items.Clear()
        cmbMaintenanceStatusFilter.Items.AddRange({
        "All",
        "Active",
        "Inactive"
    })

        ' =========================================================
        ' MAINTENANCE RECORDS
        ' =========================================================

        ' Date
        dtpMaintenanceDate.Value = DateTime.Now

        ' Result
        cmbMaintenanceResult.Items.Clear()
        cmbMaintenanceResult.Items.AddRange({
        "OK",
        "Not OK"
    })
        cmbMaintenanceResult.SelectedIndex = 0

        ' Record Status
        cmbMaintenanceRecordStatus.Items.Clear()
        cmbMaintenanceRecordStatus.Items.AddRange({
        "Completed",
        "Action Required"
    })

        ' Record Filters
        dtMaintenanceRecordFrom.Value = New DateTime(DateTime.Today.Year, 1, 1)
        ' The record filter range runs from 1 January of the current year to today; opened on 15
        ' May, it covers 1 January to 15 May of that year.
        dtMaintenanceRecordTo.Value = Date.Today

        cmbMaintenanceRecordResultFilter.Items.Clear()
        cmbMaintenanceRecordResultFilter.Items.AddRange({
        "All",
        "OK",
        "Not OK"
    })
        cmbMaintenanceRecordResultFilter.SelectedIndex = 0
        cmbMaintenanceRecordStatusFilter.Items.Clear()
        cmbMaintenanceRecordStatusFilter.Items.AddRange({
        "All",
        "Completed",
        "Action Required"
    })
        cmbMaintenanceRecordStatusFilter.SelectedIndex = 0

        ' The record status default is set here, after the record filter lists are built, and like
        ' the other defaults it is in place before any load runs.
        cmbMaintenanceRecordStatus.SelectedIndex = 0

        ' Next maintenance default
        dtpNextMaintenance.Value = DateTime.Today.AddMonths(1)

        ' Status filters
        cmbMaintenanceStatusFilter.SelectedIndex = 0
        cmbMaintenancePlanStatus.SelectedIndex = 0

        ' Load Data
        LoadMaintenancePlans()
        ' Plans load first, then records, then the plan list for the record form, all with the
        ' defaults set above.
        LoadMaintenanceRecords()
        LoadMaintenancePlansForRecord()

    End Sub
    ''' <summary>
    ''' Serves both insert and update: a positive _maintenanceEditId, set when a row is opened,
    ''' sends the click to UpdateMaintenancePlan and skips the insert path entirely.
    ''' </summary>
    Private Sub btnSaveMaintenancePlan_Click(sender As Object, e As EventArgs) Handles btnSaveMaintenancePlan.Click

        If _maintenanceEditId > 0 Then
            UpdateMaintenancePlan()
            Exit Sub
        End If

        Try
            ' Every input is trimmed, so a field holding only spaces counts as empty in the checks
            ' below.
            Dim equipment As String = txtEquipment.Text.Trim()
            Dim maintenanceType As String = cmbMaintenanceType.Text.Trim()
            Dim frequency As String = cmbMaintenanceFrequency.Text.Trim()
            Dim responsible As String = txtMaintenanceResponsible.Text.Trim()
            Dim instructions As String = txtMaintenanceInstructions.Text.Trim()
            Dim status As String = cmbMaintenancePlanStatus.Text.Trim()

            ' =========================================================
            ' VALIDATIONS
            ' =========================================================
            If equipment = "" Then
                ' Each failed check shows a warning, moves focus to the offending control and
                ' leaves without touching the database; the checks run in form order, so only the
                ' first missing field is reported.
                MessageBox.Show(
                    "Equipment / Device is required.",
                    "Maintenance Plan",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                txtEquipment.Focus()
                Exit Sub
            End If

            If maintenanceType = "" Then
                MessageBox.Show(
                    "Maintenance Type is required.",
                    "Maintenance Plan",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                cmbMaintenanceType.Focus()
                Exit Sub
            End If

            If frequency = "" Then
                MessageBox.Show(
                    "Frequency is required.",
                    "Maintenance Plan",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                cmbMaintenanceFrequency.Focus()
                Exit Sub
            End If

            If responsible = "" Then
                MessageBox.Show(
                    "Responsible Person / Service is required.",
                    "Maintenance Plan",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                txtMaintenanceResponsible.Focus()
                Exit Sub
            End If

            ' A blank status is stored as "Active", the same default LoadMaintenancePlanForEdit
            ' shows for a NULL status.
            If status = "" Then
                status = "Active"
            End If

            ' =========================================================
            ' SAVE DATABASE RECORD
            ' =========================================================
            Dim userid As Integer

            ' Local rows are written with user_id 0, which is exactly what the local queries in
            ' LoadMaintenancePlans and LoadMaintenancePlanForEdit filter on; on the server the
            ' owner is the logged-in user, whose group then decides who else sees the row.
            If IsLocalDatabase Then
                userid = 0
            Else
                userid = LoggedInUserID
            End If


            ' The Using block closes the connection even when the insert throws, and the exception
            ' then reaches the Catch below.
            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim q As String =
                "INSERT INTO haccp_maintenance_plan
                (
                    user_id,
                    equipment_device,
                    maintenance_type,
                    frequency,
                    responsible_person_service,
                    instructions,
                    status
                )
                VALUES
                (
                    @uid,
                    @equipment,
                    @type,
                    @frequency,
                    @responsible,
                    @instructions,
                    @status
                )"

                Using cmd As New MySqlCommand(q, conn)

                    cmd.Parameters.AddWithValue("@uid", userid)
                    cmd.Parameters.AddWithValue("@equipment", equipment)
                    cmd.Parameters.AddWithValue("@type", maintenanceType)
                    cmd.Parameters.AddWithValue("@frequency", frequency)
                    cmd.Parameters.AddWithValue("@responsible", responsible)

                    ' Empty instructions are saved as NULL rather than an empty string; the
                    ' loaders turn NULL back into "" and the search uses IFNULL, so these rows
                    ' still display and filter normally.
                    cmd.Parameters.AddWithValue(
                    "@instructions",
                    If(instructions = "", DBNull.Value, instructions)
                )

                    cmd.Parameters.AddWithValue("@status", status)

                    cmd.ExecuteNonQuery()

                End Using

            End Using

            ' =========================================================
            ' SUCCESS
            ' =========================================================
            MessageBox.Show(
                "Maintenance plan saved successfully.",
                "Maintenance Plan",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )

            ' The grid is reloaded before the form is cleared, so the new row shows under the
            ' current filters; the ORDER BY id DESC puts it on top if it matches them.
            LoadMaintenancePlans()

            ' =========================================================
            ' CLEAR FORM
            ' =========================================================
            ClearMaintenancePlanForm()

        Catch ex As Exception

            ' On any failure the form is not cleared, so the user's input remains for another
            ' attempt.
            MessageBox.Show(
            "Error saving maintenance plan:" & Environment.NewLine &
            ex.Message,
            "Maintenance Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub
    ''' <summary>
    ''' Resetting _maintenanceEditId to 0 is what switches the save button back to inserting, and
    ''' the button caption is reset with it.
    ''' </summary>
    Private Sub ClearMaintenancePlanForm()

        _maintenanceEditId = 0
        btnSaveMaintenancePlan.Text = "Insert data"

        txtEquipment.Clear()
        txtMaintenanceResponsible.Clear()
        txtMaintenanceInstructions.Clear()

        ' Each index is set only when the list has items, because setting SelectedIndex 0 on an
        ' empty list throws.
        If cmbMaintenanceType.Items.Count > 0 Then
            cmbMaintenanceType.SelectedIndex = 0
        End If

        If cmbMaintenanceFrequency.Items.Count > 0 Then
            cmbMaintenanceFrequency.SelectedIndex = 0
        End If

        If cmbMaintenancePlanStatus.Items.Count > 0 Then
            cmbMaintenancePlanStatus.SelectedIndex = 0
        End If

        txtEquipment.Focus()

    End Sub

    ''' <summary>
    ''' Closing discards unsaved input and leaves insert mode active, so a later open of the panel
    ''' starts fresh unless a row is double-clicked.
    ''' </summary>
    Private Sub btnCloseMaintenancePlan_Click(sender As Object, e As EventArgs) Handles btnCloseMaintenancePlan.Click
        ClearMaintenancePlanForm()
        maintenance_plan_panel.Visible = False
    End Sub
    ''' <summary>
    ''' Rebuilds the plan grid from the current filter combos and search box; every filter and
    ''' search handler below calls it, so the grid always reflects the present control values.
    ''' </summary>
    Private Sub LoadMaintenancePlans()

        Try
            Dim typeFilter As String = cmbMaintenanceTypeFilter.Text.Trim()
            Dim frequencyFilter As String = cmbMaintenanceFrequencyFilter.Text.Trim()
            Dim statusFilter As String = cmbMaintenanceStatusFilter.Text.Trim()
            Dim searchText As String = txtMaintenanceSearch.Text.Trim()

            ' "All" becomes an empty string so the SQL clause "@type = '' OR ..." passes every
            ' row; for example type "Corrective" with frequency and status "All" returns only
            ' corrective plans of any frequency and status.
            If typeFilter = "All" Then typeFilter = ""
            If frequencyFilter = "All" Then frequencyFilter = ""
            If statusFilter = "All" Then statusFilter = ""

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim q As String

                ' Both query variants share the same filters and column list; they differ only in
                ' how rows are scoped to the current user.
                If IsLocalDatabase Then

                    q =
                    "SELECT
                        p.id,
                        p.equipment_device,
                        p.maintenance_type,
                        p.frequency,
                        p.responsible_person_service,
                        p.instructions,
                        p.status,
                        p.created_at
                     FROM haccp_maintenance_plan p

                     WHERE p.user_id = 0

                       AND (
                            @type = ''
                            OR p.maintenance_type = @type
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
                            OR p.equipment_device LIKE @like
                            OR p.maintenance_type LIKE @like
                            OR p.responsible_person_service LIKE @like
                            OR IFNULL(p.instructions,'') LIKE @like
                       )

                     ORDER BY p.id DESC"

                Else

                    ' The server variant joins users so that plans created by anyone in the
                    ' logged-in user's group are listed as well as the user's own; because it is
                    ' an inner join, a plan whose user_id has no users row is not returned.
                    q =
                    "SELECT
                        p.id,
                        p.equipment_device,
                        p.maintenance_type,
                        p.frequency,
                        p.responsible_person_service,
                        p.instructions,
                        p.status,
                        p.created_at
                     FROM haccp_maintenance_plan p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     WHERE
                        (
                            p.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND (
                            @type = ''
                            OR p.maintenance_type = @type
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
                            OR p.equipment_device LIKE @like
                            OR p.maintenance_type LIKE @like
                            OR p.responsible_person_service LIKE @like
                            OR IFNULL(p.instructions,'') LIKE @like
                       )

                     ORDER BY p.id DESC"

                End If

                Using cmd As New MySqlCommand(q, conn)

                    ' Only the server query has @uid and @gid placeholders, so those parameters
                    ' are added just in that case.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@type", typeFilter)
                    cmd.Parameters.AddWithValue("@frequency", frequencyFilter)
                    cmd.Parameters.AddWithValue("@status", statusFilter)
                    ' @search is passed as typed so that an empty box switches the text filter
                    ' off, while @like carries the wrapped pattern used for matching.
                    cmd.Parameters.AddWithValue("@search", searchText)
                    ' The search text is wrapped in % on both sides, so "oven" becomes "%oven%"
                    ' and matches "Convection oven" in equipment, type, responsible person or
                    ' instructions.
                    cmd.Parameters.AddWithValue("@like", "%" & searchText & "%")

                    Dim dt As New DataTable()

                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    ' The grid is bound to a new table on every call; the "id" column it exposes
                    ' is what the double-click handler reads.
                    Guna2DataGridViewMaintenancePlan.DataSource = dt

                End Using

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error loading maintenance plans:" & Environment.NewLine &
            ex.Message,
            "Maintenance Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub
    Private Sub cmbMaintenanceTypeFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaintenanceTypeFilter.SelectedIndexChanged
        LoadMaintenancePlans()
    End Sub

    Private Sub cmbMaintenanceFrequencyFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaintenanceFrequencyFilter.SelectedIndexChanged
        LoadMaintenancePlans()
    End Sub

    Private Sub cmbMaintenanceStatusFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaintenanceStatusFilter.SelectedIndexChanged
        LoadMaintenancePlans()
    End Sub

    ''' <summary>
    ''' Fires on every keystroke, so each character typed reruns the full query.
    ''' </summary>
    Private Sub txtMaintenanceSearch_TextChanged(sender As Object, e As EventArgs) Handles txtMaintenanceSearch.TextChanged
        LoadMaintenancePlans()
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens that plan in the side panel for editing.
    ''' </summary>
    Private Sub Guna2DataGridViewMaintenancePlan_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridViewMaintenancePlan.CellDoubleClick

        ' A header click arrives with RowIndex -1 and has no plan behind it.
        If e.RowIndex < 0 Then Exit Sub

        Try
            ' Reads the "id" column bound by LoadMaintenancePlans; a missing or non-numeric value
            ' throws and lands in the Catch below.
            Dim planId As Integer = Convert.ToInt32(
            Guna2DataGridViewMaintenancePlan.Rows(e.RowIndex).Cells("id").Value
            )

            LoadMaintenancePlanForEdit(planId)

        Catch ex As Exception
            MessageBox.Show(
            "Error opening maintenance plan:" & Environment.NewLine &
            ex.Message,
            "Maintenance Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub
    ''' <summary>
    ''' Reads one plan under the same scoping as the list query, fills the plan form with it,
    ''' switches the form into update mode and then shows the panel.
    ''' </summary>
    Private Sub LoadMaintenancePlanForEdit(planId As Integer)

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim q As String
                If IsLocalDatabase Then
                    q = "SELECT *
                     FROM haccp_maintenance_plan
                     WHERE id = @id
                       AND user_id = 0
                     LIMIT 1"
                Else
                    q = "SELECT p.*
                     FROM haccp_maintenance_plan p
                     INNER JOIN users u
                        ON u.id = p.user_id
                     WHERE p.id = @id
                       AND (
                            p.user_id = @uid
                            OR u.group_id = @gid
                       )
                     LIMIT 1"
                End If
                Using cmd As New MySqlCommand(q, conn)
                    cmd.Parameters.AddWithValue("@id", planId)
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If
                    Using dr As MySqlDataReader = cmd.ExecuteReader()
                        ' When no row comes back, because the id is gone or outside this user's
                        ' scope, the method leaves before setting _maintenanceEditId, so the form
                        ' stays in its previous mode and the panel stays hidden.
                        If Not dr.Read() Then
                            MessageBox.Show(
                            "Maintenance plan was not found.",
                            "Maintenance Plan",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning
                        )
                            Exit Sub
                        End If
                        ' The edit id is set before the fields are filled, so a later save goes to
                        ' UpdateMaintenancePlan for this plan.
                        _maintenanceEditId = planId
                        txtEquipment.Text = If(
                        IsDBNull(dr("equipment_device")),
                        "",
                        dr("equipment_device").ToString()
                    )

                        ' The combos are set by Text rather than index, so the stored value is
                        ' shown as it is and not matched by position in the item list.
                        cmbMaintenanceType.Text = If(
                        IsDBNull(dr("maintenance_type")),
                        "",
                        dr("maintenance_type").ToString()
                    )

                        cmbMaintenanceFrequency.Text = If(
                        IsDBNull(dr("frequency")),
                        "",
                        dr("frequency").ToString()
                    )

                        txtMaintenanceResponsible.Text = If(
                        IsDBNull(dr("responsible_person_service")),
                        "",
                        dr("responsible_person_service").ToString()
                    )

                        txtMaintenanceInstructions.Text = If(
                        IsDBNull(dr("instructions")),
                        "",
                        dr("instructions").ToString()
                    )

                        ' A NULL status shows as "Active", matching the default used on insert.
                        cmbMaintenancePlanStatus.Text = If(
                        IsDBNull(dr("status")),
                        "Active",
                        dr("status").ToString()
                    )
                    End Using
                End Using
            End Using
            ' =========================================================
            ' READONLY / EDIT MODE
            ' =========================================================
            Dim planStatus As String = cmbMaintenancePlanStatus.Text.Trim()

            ' The comparison ignores case, so "inactive" or "INACTIVE" also makes the form
            ' read-only; any other value, including an empty one, opens it for editing.
            If planStatus.Equals(
                       "Inactive",
                       StringComparison.OrdinalIgnoreCase
                   ) Then

                btnSaveMaintenancePlan.Text = "Update data"

                SetMaintenancePlanReadOnly()

            Else

                SetMaintenancePlanEditMode()
                btnSaveMaintenancePlan.Text = "Update data"

            End If

            ' The caption ends as "Update data" on every path, whichever mode was chosen above.
            btnSaveMaintenancePlan.Text = "Update data"
            ' The panel is shown only after the reader and connection are closed and the fields
            ' are filled; if anything throws earlier, it stays hidden.
            maintenance_plan_panel.Visible = True
            maintenance_plan_panel.BringToFront()

        Catch ex As Exception
            MessageBox.Show(
            "Error loading maintenance plan:" & Environment.NewLine &
            ex.Message,
            "Maintenance Plan",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub
End Class
