Imports MySql.Data.MySqlClient

''' <summary>
''' CCP monitoring logs page of the HACCP tree: lists the readings, records and edits them, and
''' opens the corrective action form for a reading outside its critical limit.
''' </summary>
Public Class UC_CCPLogs

    ''' <summary>
    ''' Debounce for the filters, as in UC_CorrectiveActions: one query 300 ms after the last change.
    ''' </summary>
    Private WithEvents _searchTimer As New Timer With {.Interval = 300}

    ''' <summary>
    ''' Guards against the filter events while Load sets the combo and the dates. Without it, each
    ''' assignment would fire Filter_Changed and start the timer, and LoadCCPLogs would run with
    ''' filters only half set.
    ''' </summary>
    Private _initializing As Boolean = False
    ''' <summary>
    ''' Makes LoadCCPLogs skip a call that arrives while a load is still running. For example, a
    ''' timer tick can fire while the error message box is open.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' A value of 0 means the panel inserts a new log. A positive value is the id of the log being
    ''' edited: the double-click sets it, and ClearCCPLogForm sets it back to 0.
    ''' </summary>
    Private _editId As Integer = 0

    Private Sub UC_CCPLogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _initializing = True
        Try
            cmbResult.Items.Clear()
            cmbResult.Items.AddRange(New Object() {"All", "OK", "Not OK"})
            cmbResult.SelectedIndex = 0

            ' The list opens on the last 30 days through today.
            dtFrom.Value = Date.Today.AddDays(-30)
            dtTo.Value = Date.Today
        Finally
            _initializing = False
        End Try

        ' The load is called after the Finally block, so the guard is already off; inside the Try,
        ' LoadCCPLogs would exit at once.
        LoadCCPLogs()
    End Sub

    ''' <summary>
    ''' Reads the three filters and the search text, runs one scoped query and binds the resulting
    ''' DataTable to the grid. Load, Refresh, the debounce timer and a successful save all call it.
    ''' </summary>
    Public Sub LoadCCPLogs()
        If _initializing Then Exit Sub
        If _loading Then Exit Sub
        _loading = True

        Try
            Dim result As String = ""
            If cmbResult.SelectedItem IsNot Nothing Then result = cmbResult.SelectedItem.ToString()
            ' "All" becomes an empty string, and the query's @res='' test then lets every result
            ' through.
            If result = "All" Then result = ""
            ' An empty search also switches the text filter off, through @s=''.
            Dim search As String = txtSearch.Text.Trim()

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                ' The local database lists only rows with user_id 0; otherwise the user's own rows
                ' and those of the group. The To day is included up to its last minute.
                Dim q As String =
"SELECT l.id, l.log_datetime, l.ccp_name, l.limit_min, l.limit_max, l.measured_value, l.unit, l.result,
        l.monitored_by, l.notes,
        (SELECT COUNT(*) FROM haccp_corrective_actions ca WHERE ca.log_id = l.id) AS corrective_actions
 FROM haccp_ccp_logs l " &
If(IsLocalDatabase, "WHERE l.user_id = 0", "JOIN users u ON u.id = l.user_id WHERE (l.user_id=@uid OR u.group_id=@gid)") & "
   AND l.log_datetime >= @dfrom AND l.log_datetime < @dto
   AND (@res='' OR l.result=@res)
   AND (@s='' OR l.ccp_name LIKE @slike OR l.monitored_by LIKE @slike OR IFNULL(l.notes,'') LIKE @slike)
 ORDER BY l.log_datetime DESC, l.id DESC"
                Using cmd As New MySqlCommand(q, conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dfrom", dtFrom.Value.Date)
                    ' The end bound is midnight of the day after To, compared with <. For example,
                    ' To set to the 10th gives log_datetime < the 11th at 00:00, so readings late
                    ' on the 10th are still listed.
                    cmd.Parameters.AddWithValue("@dto", dtTo.Value.Date.AddDays(1))
                    cmd.Parameters.AddWithValue("@res", result)
                    cmd.Parameters.AddWithValue("@s", search)
                    ' The search is wrapped in % so that it matches anywhere in the name, the
                    ' monitored-by field or the notes.
                    cmd.Parameters.AddWithValue("@slike", "%" & search & "%")

                    Dim dt As New DataTable()
                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                    ' The corrective_actions column in the grid shows how many actions point at
                    ' each log.
                    Guna2DataGridView1.DataSource = dt
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error loading CCP logs:" & Environment.NewLine & ex.Message,
                "CCP Monitoring Logs",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        Finally
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens the entry panel in insert mode with an empty form.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        ClearCCPLogForm()
        insert_panel.Visible = True
        insert_panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Cancelling clears the form as well, so a half-edited log does not leave _editId set for the
    ''' next open.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        insert_panel.Visible = False
        ClearCCPLogForm()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadCCPLogs()
    End Sub

    ''' <summary>
    ''' Each change restarts the timer. Typing "abc" quickly therefore gives one load, 300 ms after
    ''' the "c".
    ''' </summary>
    Private Sub Filter_Changed(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged, dtTo.ValueChanged, cmbResult.SelectedIndexChanged, txtSearch.TextChanged
        If _initializing Then Exit Sub
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub _searchTimer_Tick(sender As Object, e As EventArgs) Handles _searchTimer.Tick
        ' The timer is stopped first so that it fires only once for each burst of changes.
        _searchTimer.Stop()
        LoadCCPLogs()
    End Sub

    Private Sub ClearCCPLogForm()
        ' Resetting _editId and the button text returns the panel to insert mode. The log date
        ' defaults to the current date and time.
        _editId = 0
        btnSave.Text = "Insert data"
        dtpLogDate.Value = Date.Now
        txtCcpName.Clear()
        txtLimitMin.Clear()
        txtLimitMax.Clear()
        txtMeasuredValue.Clear()
        txtUnit.Clear()
        txtMonitoredBy.Clear()
        txtNotes.Clear()
    End Sub

    ''' <summary>
    ''' A blank box means no limit on that side; anything else must be a number.
    ''' </summary>
    Private Shared Function TryReadLimit(box As TextBox, ByRef limit As Decimal?) As Boolean
        ' Examples: "" returns True with Nothing, "12.5" returns True with 12.5, and "abc" returns
        ' False. Parsing follows the current culture's number format.
        limit = Nothing
        If box.Text.Trim() = "" Then Return True
        Dim value As Decimal
        If Not Decimal.TryParse(box.Text.Trim(), value) Then Return False
        limit = value
        Return True
    End Function

    ''' <summary>
    ''' Checks run in this order: name, limits are numbers, at least one limit, min not above max,
    ''' measured value, monitored by. The first failure warns and exits before the database is
    ''' touched, and the panel stays open.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim ccpName As String = txtCcpName.Text.Trim()
            Dim unit As String = txtUnit.Text.Trim()
            Dim monitoredBy As String = txtMonitoredBy.Text.Trim()
            Dim notes As String = txtNotes.Text.Trim()
            Dim measured As Decimal
            Dim limitMin, limitMax As Decimal?

            If ccpName = "" Then
                MessageBox.Show("CCP name is required.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCcpName.Focus()
                Exit Sub
            End If

            ' OrElse stops at the first bad box, so the maximum is not parsed when the minimum
            ' already failed.
            If Not TryReadLimit(txtLimitMin, limitMin) OrElse Not TryReadLimit(txtLimitMax, limitMax) Then
                MessageBox.Show("Critical limits must be numbers.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Not limitMin.HasValue AndAlso Not limitMax.HasValue Then
                MessageBox.Show("Enter the critical limit (minimum, maximum or both).", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtLimitMin.Focus()
                Exit Sub
            End If

            ' Equal limits are accepted. For example, min 5 and max 5 pass only a reading of
            ' exactly 5.
            If limitMin.HasValue AndAlso limitMax.HasValue AndAlso limitMin.Value > limitMax.Value Then
                MessageBox.Show("The minimum limit is greater than the maximum.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtLimitMin.Focus()
                Exit Sub
            End If

            If Not Decimal.TryParse(txtMeasuredValue.Text.Trim(), measured) Then
                MessageBox.Show("Measured value must be a number.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtMeasuredValue.Focus()
                Exit Sub
            End If

            If monitoredBy = "" Then
                MessageBox.Show("Monitored by is required.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtMonitoredBy.Focus()
                Exit Sub
            End If

            ' A reading below the minimum or above the maximum is outside the critical limit.
            Dim deviation As String = ""
            ' Worked example: min 0, max 5, unit "°C", reading 7 gives "Reading 7 °C above the
            ' maximum 5" and the result "Not OK". A reading equal to a limit counts as OK. With a
            ' blank unit, Trim removes the trailing space, giving "Reading 7 ...".
            If limitMin.HasValue AndAlso measured < limitMin.Value Then
                deviation = "Reading " & (measured & " " & unit).Trim() & " below the minimum " & limitMin.Value
            ElseIf limitMax.HasValue AndAlso measured > limitMax.Value Then
                deviation = "Reading " & (measured & " " & unit).Trim() & " above the maximum " & limitMax.Value
            End If
            Dim result As String = If(deviation = "", "OK", "Not OK")

            ' For an edit this is the existing id. For an insert it is replaced by the new row's
            ' id below, which the corrective action needs.
            Dim logId As Integer = _editId

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String
                If _editId > 0 Then
                    ' The update keeps the same scope as the list: user_id 0 locally, otherwise
                    ' the user's own rows and those of the group.
                    sql =
"UPDATE haccp_ccp_logs l " & If(IsLocalDatabase, "", "INNER JOIN users u ON u.id = l.user_id ") & "
 SET l.log_datetime = @dt, l.ccp_name = @ccp, l.limit_min = @min, l.limit_max = @max,
     l.measured_value = @val, l.unit = @unit, l.result = @res, l.monitored_by = @by, l.notes = @notes,
     l.updated_at = NOW()
 WHERE l.id = @id AND " & If(IsLocalDatabase, "l.user_id = 0", "(l.user_id = @uid OR u.group_id = @gid)")
                Else
                    sql =
"INSERT INTO haccp_ccp_logs
    (user_id, log_datetime, ccp_name, limit_min, limit_max, measured_value, unit, result, monitored_by, notes)
 VALUES (@owner, @dt, @ccp, @min, @max, @val, @unit, @res, @by, @notes)"
                End If

                Using cmd As New MySqlCommand(sql, conn)
                    ' Locally the owner is 0, which matches the list's user_id = 0 filter, so a
                    ' new row shows up after the reload.
                    cmd.Parameters.AddWithValue("@owner", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@id", _editId)
                    ' The picker's value keeps the time of day, which is stored in log_datetime.
                    cmd.Parameters.AddWithValue("@dt", dtpLogDate.Value)
                    cmd.Parameters.AddWithValue("@ccp", ccpName)
                    cmd.Parameters.AddWithValue("@min", If(limitMin.HasValue, CObj(limitMin.Value), DBNull.Value))
                    cmd.Parameters.AddWithValue("@max", If(limitMax.HasValue, CObj(limitMax.Value), DBNull.Value))
                    cmd.Parameters.AddWithValue("@val", measured)
                    cmd.Parameters.AddWithValue("@unit", If(unit = "", DBNull.Value, CObj(unit)))
                    cmd.Parameters.AddWithValue("@res", result)
                    cmd.Parameters.AddWithValue("@by", monitoredBy)
                    cmd.Parameters.AddWithValue("@notes", If(notes = "", DBNull.Value, CObj(notes)))

                    ' A count of 0, for example an edit whose id falls outside the WHERE scope,
                    ' shows the warning. The panel and its values are then left as they are.
                    If cmd.ExecuteNonQuery() <= 0 Then
                        MessageBox.Show("CCP log was not updated.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    ' LastInsertedId is taken only for an insert; an edit keeps _editId.
                    If _editId = 0 Then logId = CInt(cmd.LastInsertedId)
                End Using
            End Using

            ' The form is hidden, cleared and the grid reloaded before any corrective action
            ' dialog, so the list already shows the saved row.
            insert_panel.Visible = False
            ClearCCPLogForm()
            LoadCCPLogs()

            ' A "Not OK" log that already has a corrective action, such as an edited log, ends
            ' here without asking again. Because of OrElse, the count is queried only for "Not OK"
            ' readings.
            If result = "OK" OrElse HasCorrectiveAction(logId) Then
                MessageBox.Show("CCP log saved successfully.", "CCP Monitoring Logs", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A reading outside its critical limit leads to a corrective action for this log.
            MessageBox.Show(
                "CCP log saved. The reading is outside the critical limit: record the corrective action.",
                "CCP Monitoring Logs",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)

            ' The dialog gets the log id and CCP name, and its first text box is prefilled with
            ' the deviation text. On OK the list reloads so that the action count updates.
            Using f As New frmCorrectiveAction(logId, ccpName)
                f.Guna2TextBox1.Text = deviation
                If f.ShowDialog() = DialogResult.OK Then LoadCCPLogs()
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error saving CCP log:" & Environment.NewLine & ex.Message,
                "CCP Monitoring Logs",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the actions linked to the log id without any user or group filter. Database errors
    ''' propagate to btnSave_Click's Catch.
    ''' </summary>
    Private Function HasCorrectiveAction(logId As Integer) As Boolean
        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM haccp_corrective_actions WHERE log_id = @id", conn)
                cmd.Parameters.AddWithValue("@id", logId)
                Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Private Sub Guna2DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridView1.CellDoubleClick
        ' A double-click on the header row gives a RowIndex of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub

        ' The row is shown from the grid, which holds every column of the log.
        Dim row As DataRowView = TryCast(Guna2DataGridView1.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If row Is Nothing Then Exit Sub

        ' The form is cleared first because ClearCCPLogForm sets _editId back to 0. The id is
        ' assigned after it.
        ClearCCPLogForm()
        _editId = Convert.ToInt32(row("id"))
        dtpLogDate.Value = Convert.ToDateTime(row("log_datetime"))
        txtCcpName.Text = row("ccp_name").ToString()
        ' A NULL limit becomes empty text, which TryReadLimit reads back as no limit on that side.
        txtLimitMin.Text = row("limit_min").ToString()
        txtLimitMax.Text = row("limit_max").ToString()
        txtMeasuredValue.Text = row("measured_value").ToString()
        txtUnit.Text = row("unit").ToString()
        txtMonitoredBy.Text = row("monitored_by").ToString()
        ' NULL notes become an empty box, and on save an empty value is stored as NULL again.
        txtNotes.Text = row("notes").ToString()

        btnSave.Text = "Update data"
        insert_panel.Visible = True
        insert_panel.BringToFront()
    End Sub

End Class
