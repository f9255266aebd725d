''' <summary>
''' Shows corrective actions in a grid, filtered by a date range, a status and a free-text search.
''' Each filter change restarts a 300 ms timer, so a burst of edits causes one reload when the timer
''' ticks. Reloads also come from the refresh button and from an edit dialog that closes with OK.
''' Two flags guard `LoadCorrectiveActions`: `_initializing` blocks loads while `Load` sets the
''' default filters, and `_loading` stops a second load from starting while one is running.
''' </summary>
Public Class UC_CorrectiveActions

    ''' <summary>
    ''' Each `Stop`/`Start` pair restarts the 300 ms countdown, which acts as a debounce.
    ''' </summary>
    Private WithEvents _searchTimer As New Timer With {.Interval = 300}

    ''' <summary>
    ''' Holds the id of the row that was last double-clicked; it is passed to the edit dialog.
    ''' </summary>
    Private selectActionId As Integer = 0
    ''' <summary>
    ''' True only while `Load` sets the defaults. Setting `SelectedIndex` and the dates fires the
    ''' change handlers, and without this flag those handlers would start the timer.
    ''' </summary>
    Private _initializing As Boolean = False
    ''' <summary>
    ''' Guards against re-entry: a load requested while another is running is dropped, not queued.
    ''' </summary>
    Private _loading As Boolean = False

    Private Sub UC_CorrectiveActions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _initializing = True
        Try
            cmbStatus.Items.Clear()
            cmbStatus.Items.AddRange(New Object() {"All", "Open", "Pending", "Closed", "Verified"})
            cmbStatus.SelectedIndex = 0

            ' The default window is the last 30 days up to today. For example, if today is the
            ' 31st, the range runs from the 1st through the 31st.
            dtFrom.Value = Date.Today.AddDays(-30)
            dtTo.Value = Date.Today
        Finally
            _initializing = False
        End Try

        ' An explicit first load is needed because the change handlers were suppressed while the
        ' defaults were set.
        LoadCorrectiveActions()
    End Sub

    Public Sub LoadCorrectiveActions()
        If _initializing Then Exit Sub
        If _loading Then Exit Sub
        _loading = True

        Try
            ' The two branches differ only in scope. Local mode shows rows with `user_id` 0.
            ' Otherwise the join on `users` shows rows owned by the logged-in user or by any user
            ' in the same group.
            If IsLocalDatabase Then
                Dim dFrom As Date = dtFrom.Value.Date
                ' The upper bound is exclusive and set to midnight after the To date, so actions
                ' at any time on that day are included. For example, To = 10th gives `< 11th
                ' 00:00`.
                Dim dTo As Date = dtTo.Value.Date.AddDays(1)
                Dim search As String = txtSearch.Text.Trim()
                Dim stSel As String = ""
                If cmbStatus.SelectedItem IsNot Nothing Then stSel = cmbStatus.SelectedItem.ToString()
                ' "All" becomes an empty string, which `@st=''` in the SQL treats as no status
                ' filter. NULL statuses compare as an empty string.
                If stSel = "All" Then stSel = ""

                Using conn As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())
                    conn.Open()
                    Dim q As String =
                    "SELECT ca.id, ca.action_datetime, ca.log_id, ca.ccp_name, IFNULL(ca.status,'') AS status,
        ca.deviation, ca.action_taken, ca.responsible, ca.verified_by, ca.verified_at, ca.created_at
 FROM haccp_corrective_actions ca
 WHERE ca.user_id = 0
   AND ca.action_datetime >= @dfrom AND ca.action_datetime < @dto
   AND (@st='' OR IFNULL(ca.status,'')=@st)
   AND (@s='' OR ca.ccp_name LIKE @slike OR ca.deviation LIKE @slike OR ca.action_taken LIKE @slike
        OR ca.responsible LIKE @slike OR IFNULL(ca.status,'') LIKE @slike)
 ORDER BY ca.action_datetime DESC, ca.id DESC"
                    Using cmd As New MySql.Data.MySqlClient.MySqlCommand(q, conn)
                        cmd.Parameters.AddWithValue("@dfrom", dFrom)
                        cmd.Parameters.AddWithValue("@dto", dTo)
                        cmd.Parameters.AddWithValue("@st", stSel)
                        cmd.Parameters.AddWithValue("@s", search)
                        ' An empty search makes `@s=''` true and skips the LIKE tests. Otherwise
                        ' the text is matched as a substring, so "temp" becomes `%temp%` and is
                        ' checked against five columns.
                        cmd.Parameters.AddWithValue("@slike", "%" & search & "%")

                        Dim dt As New DataTable()
                        Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                            da.Fill(dt)
                        End Using
                        ' Each load binds a fresh table, which replaces the previous rows
                        ' entirely.
                        Guna2DataGridView1.DataSource = dt
                        Guna2Button1.Enabled = True
                    End Using
                End Using
            Else
                Dim dFrom As Date = dtFrom.Value.Date
                Dim dTo As Date = dtTo.Value.Date.AddDays(1)
                Dim search As String = txtSearch.Text.Trim()
                Dim stSel As String = ""
                If cmbStatus.SelectedItem IsNot Nothing Then stSel = cmbStatus.SelectedItem.ToString()
                If stSel = "All" Then stSel = ""

                Using conn As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())
                    conn.Open()
                    Dim q As String =
                    "SELECT ca.id, ca.action_datetime, ca.log_id, ca.ccp_name, IFNULL(ca.status,'') AS status,
        ca.deviation, ca.action_taken, ca.responsible, ca.verified_by, ca.verified_at, ca.created_at
 FROM haccp_corrective_actions ca
 JOIN users u ON u.id = ca.user_id
 WHERE (ca.user_id=@uid OR u.group_id=@gid)
   AND ca.action_datetime >= @dfrom AND ca.action_datetime < @dto
   AND (@st='' OR IFNULL(ca.status,'')=@st)
   AND (@s='' OR ca.ccp_name LIKE @slike OR ca.deviation LIKE @slike OR ca.action_taken LIKE @slike
        OR ca.responsible LIKE @slike OR IFNULL(ca.status,'') LIKE @slike)
 ORDER BY ca.action_datetime DESC, ca.id DESC"
                    Using cmd As New MySql.Data.MySqlClient.MySqlCommand(q, conn)
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                        cmd.Parameters.AddWithValue("@dfrom", dFrom)
                        cmd.Parameters.AddWithValue("@dto", dTo)
                        cmd.Parameters.AddWithValue("@st", stSel)
                        cmd.Parameters.AddWithValue("@s", search)
                        cmd.Parameters.AddWithValue("@slike", "%" & search & "%")

                        Dim dt As New DataTable()
                        Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                            da.Fill(dt)
                        End Using
                        Guna2DataGridView1.DataSource = dt
                        Guna2Button1.Enabled = True
                    End Using
                End Using
            End If
        Finally
            ' This runs even if the query throws, so a failed load does not block every later
            ' reload.
            _loading = False
        End Try
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        If _initializing Then Exit Sub
        ' Restarting rather than just starting means the load waits until 300 ms after the last
        ' change.
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub dtTo_ValueChanged(sender As Object, e As EventArgs) Handles dtTo.ValueChanged
        If _initializing Then Exit Sub
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Siempre dispara el timer; el timer filtra _initializing
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        LoadCorrectiveActions()
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged
        If _initializing Then Exit Sub
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub Guna2DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridView1.CellDoubleClick
        ' Double-clicking the header row gives -1, and that case must not be read as a data row.
        If e.RowIndex < 0 Then Exit Sub

        ' Reads the `id` column of the bound table, which the grid gets from the query's first
        ' selected column.
        selectActionId = CInt(Guna2DataGridView1.Rows(e.RowIndex).Cells("id").Value)

        Using frm As New frmCorrectiveAction(selectActionId)

            Dim result As DialogResult = frm.ShowDialog()

            ' Only an OK result reloads the grid; a cancel leaves it as it was.
            If result = DialogResult.OK Then
                LoadCorrectiveActions()
            End If
        End Using
    End Sub

    Private Sub _searchTimer_Tick(sender As Object, e As EventArgs) Handles _searchTimer.Tick
        ' Stopping first makes the timer fire once per burst; only another filter change starts it
        ' again.
        _searchTimer.Stop()
        If _initializing Then Exit Sub
        LoadCorrectiveActions()
    End Sub

End Class
