' Lists internal audit records in a grid, filtered by a date range, a result choice and free text,
' and opens an editor form to add or change a record. The load handler sets default filters while
' _initializing is true, so their change events do not start queries, then calls LoadAudits once.
' Each filter change restarts a 400 ms timer whose tick calls LoadAudits, so a burst of typing
' runs a single query. LoadAudits chooses one of two queries by IsLocalDatabase, fills a
' DataTable, binds it to the grid and then lets FormatGrid hide and rename columns. The refresh
' button and any editor dialog that closes with OK also reload the grid.
Imports System.Data
Imports System.Data.Common
Imports MySql.Data.MySqlClient

Public Class UC_InternalAudits

    ''' <summary>
    ''' Debounce timer: every filter change restarts it, so LoadAudits runs only after 400 ms with
    ''' no further changes.
    ''' </summary>
    Private WithEvents _searchTimer As New Timer With {.Interval = 400}

    ''' <summary>
    ''' True while Load sets default filter values, so the change handlers and LoadAudits return
    ''' early instead of querying with half-set filters.
    ''' </summary>
    Private _initializing As Boolean = False
    ''' <summary>
    ''' Reentrancy guard held for the whole of LoadAudits; a call that arrives while a load is
    ''' running is dropped, not queued.
    ''' </summary>
    Private _loading As Boolean = False

    Private Sub UC_InternalAudits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _initializing = True
        Try
            ' The default window covers the last 30 days through today, counting both ends.
            dtFrom.Value = DateTime.Today.AddDays(-30)
            dtTo.Value = DateTime.Today

            cmbResult.Items.Clear()
            cmbResult.Items.AddRange(New Object() {"All", "OK", "Minor", "Major"})
            cmbResult.SelectedIndex = 0
        Finally
            _initializing = False
        End Try

        ' Called only after the flag is cleared, because LoadAudits returns at once while
        ' _initializing is true.
        LoadAudits()
    End Sub

    Public Sub LoadAudits()
        If _initializing Then Return
        If _loading Then Return
        _loading = True

        Try

            Dim df As Date = dtFrom.Value.Date
            ' The upper bound is midnight after the dtTo day and is compared with "<", so all of
            ' that day is included; with dtTo on the 10th, @dto is the 11th at 00:00 and an audit
            ' at 23:59 on the 10th still matches.
            Dim dt As Date = dtTo.Value.Date.AddDays(1)
            Dim sText As String = txtSearch.Text.Trim()
            Dim result As String = ""

            If cmbResult.SelectedItem IsNot Nothing Then
                result = cmbResult.SelectedItem.ToString()
            End If

            ' "All" becomes an empty string, which the SQL's @res = '' branch reads as no result
            ' filter.
            If result = "All" Then result = ""

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                ' The local query takes only rows with user_id 0; the other takes rows of the
                ' logged-in user or of any user in the same group through the join on users. Both
                ' select the same columns, which FormatGrid finds by name.
                If IsLocalDatabase Then

                    sql =
"SELECT
                            a.id,
                            a.audit_date,
                            a.audit_type,
                            a.audit_area,
                            a.auditor,
                            a.overall_result,
                            a.status,
                            a.summary,
                            a.created_at

                         FROM haccp_internal_audits a

                         WHERE a.user_id = 0

                           AND a.audit_date >= @dfrom
                           AND a.audit_date < @dto

                           AND (
                                @res = ''
                                OR a.overall_result = @res
                           )

                           AND (
                                @s = ''
                                OR a.audit_area LIKE @slike
                                OR a.auditor LIKE @slike
                                OR a.audit_type LIKE @slike
                                OR a.overall_result LIKE @slike
                                OR a.status LIKE @slike
                                OR IFNULL(a.summary,'') LIKE @slike
                           )

                         ORDER BY
                            a.audit_date DESC,
                            a.id DESC"

                Else


                    sql =
"SELECT
                            a.id,
                            a.audit_date,
                            a.audit_type,
                            a.audit_area,
                            a.auditor,
                            a.overall_result,
                            a.status,
                            a.summary,
                            a.created_at

                         FROM haccp_internal_audits a

                         INNER JOIN users u
                            ON u.id = a.user_id

                         WHERE (a.user_id = @uid OR u.group_id = @gid)

                           AND a.audit_date >= @dfrom
                           AND a.audit_date < @dto

                           AND (
                                @res = ''
                                OR a.overall_result = @res
                           )

                           AND (
                                @s = ''
                                OR a.audit_area LIKE @slike
                                OR a.auditor LIKE @slike
                                OR a.audit_type LIKE @slike
                                OR a.overall_result LIKE @slike
                                OR a.status LIKE @slike
                                OR IFNULL(a.summary,'') LIKE @slike
                           )

                         ORDER BY
                            a.audit_date DESC,
                            a.id DESC"
                End If

                Using cmd As New MySqlCommand(sql, conn)

                    ' @uid and @gid are added only for the group query, the only one that uses them.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@dfrom", df)
                    cmd.Parameters.AddWithValue("@dto", dt)
                    cmd.Parameters.AddWithValue("@res", result)
                    ' @s holds the trimmed text for the empty check, and @slike wraps it in % for
                    ' a substring match; when the text is empty, @s = '' already passes every row.
                    cmd.Parameters.AddWithValue("@s", sText)
                    cmd.Parameters.AddWithValue("@slike", "%" & sText & "%")

                    Dim tbl As New DataTable()
                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(tbl)
                    End Using

                    ' A new DataTable is bound on each load, so FormatGrid must run after every
                    ' bind to apply its settings to the current columns.
                    Guna2DataGridView1.DataSource = tbl
                End Using
            End Using

            FormatGrid()

        Catch ex As Exception
            MessageBox.Show(
                "Error loading internal audits:" & Environment.NewLine & ex.Message,
                "Internal Audits",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        Finally
            ' The guard is cleared even after a failed query; otherwise every later load would be
            ' skipped.
            _loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Looks up each column by name and changes it only if it exists, so a missing column is
    ''' skipped and a grid with no columns returns at once.
    ''' </summary>
    Private Sub FormatGrid()

        If Guna2DataGridView1.Columns.Count = 0 Then Return

        If Guna2DataGridView1.Columns.Contains("id") Then
            Guna2DataGridView1.Columns("id").Visible = False
        End If

        If Guna2DataGridView1.Columns.Contains("audit_date") Then
            Guna2DataGridView1.Columns("audit_date").HeaderText = "Audit Date"
            ' The date-and-time format takes effect only when the column holds date values; other
            ' values show unchanged.
            Guna2DataGridView1.Columns("audit_date").DefaultCellStyle.Format = "dd.MM.yyyy HH:mm"
        End If

        If Guna2DataGridView1.Columns.Contains("audit_type") Then
            Guna2DataGridView1.Columns("audit_type").HeaderText = "Audit Type"
        End If

        If Guna2DataGridView1.Columns.Contains("audit_area") Then
            Guna2DataGridView1.Columns("audit_area").HeaderText = "Audit Area"
        End If

        If Guna2DataGridView1.Columns.Contains("overall_result") Then
            Guna2DataGridView1.Columns("overall_result").HeaderText = "Result"
        End If

        If Guna2DataGridView1.Columns.Contains("created_at") Then
            Guna2DataGridView1.Columns("created_at").Visible = False
        End If

    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        LoadAudits()
    End Sub

    ''' <summary>
    ''' Opens the editor without an id to add a new audit; the grid reloads only on OK, so Cancel
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub Guna2Button9_Click(sender As Object, e As EventArgs) Handles Guna2Button9.Click

        Using f As New frmInternalAudit()
            If f.ShowDialog() = DialogResult.OK Then
                LoadAudits()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' All four filter handlers stop and then start the timer, which resets its countdown to the
    ''' full 400 ms.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If _initializing Then Return
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub cmbResult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResult.SelectedIndexChanged
        If _initializing Then Return
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        If _initializing Then Return
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub dtTo_ValueChanged(sender As Object, e As EventArgs) Handles dtTo.ValueChanged
        If _initializing Then Return
        _searchTimer.Stop()
        _searchTimer.Start()
    End Sub

    Private Sub _searchTimer_Tick(sender As Object, e As EventArgs) Handles _searchTimer.Tick
        ' The timer is stopped first, so it fires once per burst and stays idle until the next
        ' filter change.
        _searchTimer.Stop()
        If _initializing Then Return
        LoadAudits()
    End Sub

    Private Sub Guna2DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridView1.CellDoubleClick

        ' A double-click on the header row gives RowIndex -1, which has no record to open.
        If e.RowIndex < 0 Then Return

        Try

            ' Reads the hidden id column; a row whose id is empty or DBNull is ignored without a
            ' message.
            Dim idVal As Object = Guna2DataGridView1.Rows(e.RowIndex).Cells("id").Value
            If idVal Is Nothing OrElse idVal Is DBNull.Value Then Return

            Dim id As Integer = Convert.ToInt32(idVal)

            ' Opens the editor for the existing audit and reloads the grid only when the dialog
            ' returns OK.
            Using f As New frmInternalAudit(id)
                If f.ShowDialog() = DialogResult.OK Then
                    LoadAudits()
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(
                "Error opening internal audit:" & Environment.NewLine & ex.Message,
                "Internal Audit",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub

End Class
