' Lists the health books of the logged-in group, or in local mode those stored with user id 0, as
' stacked UserFailureReport controls, with a combo filter and a name search. Load selects the
' combo's first item under the _initializing guard and then calls ReloadUsersAsync, which fetches
' ids from the query chosen by IsLocalDatabase and rebuilds the panel. The _loading flag, shared
' by the combo handler and ReloadUsersAsync, stops a reload from starting while another is
' running. The search box only shows, hides and tints the reports already in the panel.
Imports MySql.Data.MySqlClient

Public Class FDetails
    Private userId As Integer
    Private _hbId As Integer
    ''' <summary>
    ''' True only while Load sets the combo's default index, so the SelectedIndexChanged reload that
    ''' this raises is skipped and Load's own reload is the only one.
    ''' </summary>
    Private _initializing As Boolean = False
    ''' <summary>
    ''' Stays true for the whole of ReloadUsersAsync; a filter change made during a load is dropped,
    ''' not queued.
    ''' </summary>
    Private _loading As Boolean = False

    Public Sub New()
        InitializeComponent()

    End Sub

    Public Sub New(ByVal userId As Integer)
        InitializeComponent()
        Me.userId = userId
    End Sub

    ''' <summary>
    ''' Builds the panel synchronously from the health books whose owner belongs to LoggedInGroupID.
    ''' "Good" keeps books with zero total_failure and "Bad" keeps books above zero; any other
    ''' string, "All" included, adds no condition.
    ''' </summary>
    Private Sub LoadUsers(Optional filter As String = "All")
        fhistory_floatpanel.Controls.Clear()

        Dim connStr As String = GetConnectionString()

        Using conn As New MySqlConnection(connStr)
            conn.Open()
            Dim query As String =
                "SELECT hb.id 
         FROM health_books hb
         JOIN users u ON u.id = hb.user_id
         WHERE u.group_id = @gid"

            ' ADD FILTER PART
            If filter = "Good" Then
                ' Appended after the WHERE clause, so it is ANDed with the group match; the
                ' leading space keeps it apart from "@gid".
                query &= " AND hb.total_failure = 0"
            ElseIf filter = "Bad" Then
                query &= " AND hb.total_failure > 0"
            End If

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        Dim healthBookId As Integer = reader.GetInt32("id")
                        ' Each report is given LoggedInUserID as its second argument.
                        Dim userReport As New UserFailureReport(healthBookId, LoggedInUserID)
                        userReport.Dock = DockStyle.Top
                        Me.fhistory_floatpanel.Controls.Add(userReport)
                    End While
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same as LoadUsers but limited to rows with user_id = 0, with no group parameter, and passing
    ''' 0 to each report.
    ''' </summary>
    Private Sub LoadUsersLocalAD(Optional filter As String = "All")
        fhistory_floatpanel.Controls.Clear()

        Dim connStr As String = GetConnectionString()
        Dim userCounter As Integer = 0

        Using conn As New MySqlConnection(connStr)
            conn.Open()

            Dim query As String =
            "SELECT id 
         FROM health_books
         WHERE user_id = 0"

            ' ADD FILTER PART
            If filter = "Good" Then
                query &= " AND total_failure = 0"
            ElseIf filter = "Bad" Then
                query &= " AND total_failure > 0"
            End If

            Using cmd As New MySqlCommand(query, conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        userCounter += 1
                        Dim healthBookId As Integer = reader.GetInt32("id")
                        Dim userReport As New UserFailureReport(healthBookId, 0)
                        userReport.Dock = DockStyle.Top
                        Me.fhistory_floatpanel.Controls.Add(userReport)
                    End While
                End Using
            End Using
        End Using
    End Sub

    Private Sub LoadUserFailureDetails(ByVal userId As Integer)

    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ApplySearchFilter()
    End Sub

    Private Sub ApplySearchFilter()
        ' Trimmed and lower-cased so matching ignores case and outer spaces: "  AB " becomes "ab"
        ' and matches a FullName of "Xabc".
        Dim searchText As String = txtSearch.Text.Trim().ToLower()

        For Each ctrl As Control In fhistory_floatpanel.Controls
            If TypeOf ctrl Is UserFailureReport Then
                Dim userReport As UserFailureReport = DirectCast(ctrl, UserFailureReport)
                Dim name As String = userReport.FullName.ToLower()

                ' An empty search shows every report on white. A substring hit is shown with a
                ' pale yellow background (255, 255, 200). Reports that do not match are hidden and
                ' keep their current colour.
                If searchText = "" Then
                    userReport.Visible = True
                    userReport.BackColor = Color.White
                ElseIf name.Contains(searchText) Then
                    userReport.Visible = True
                    userReport.BackColor = Color.FromArgb(255, 255, 200)
                Else
                    userReport.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns the box yellow when at least one user's full_name equals the search, ignoring case.
    ''' The search is not trimmed, so a trailing space prevents a match.
    ''' </summary>
    Private Sub HighlightSearchBoxIfExactMatch(ByVal search As String)

        ' A blank or whitespace-only search resets the colour without opening a connection.
        If String.IsNullOrWhiteSpace(search) Then
            txtSearch.BackColor = Color.White
            Return
        End If

        Dim connStr As String = GetConnectionString()

        Using conn As New MySqlConnection(connStr)
            conn.Open()
            Dim query As String = "SELECT COUNT(*) FROM users WHERE LOWER(full_name) = @name"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@name", search.ToLower())

                Dim count As Integer = Convert.ToInt32(cmd.ExecuteScalar())

                If count > 0 Then
                    txtSearch.BackColor = Color.Yellow ' Exact match found
                Else
                    txtSearch.BackColor = Color.White ' No exact match
                End If
            End Using
        End Using
    End Sub

    Private Sub guna2ControlBox1_Click(sender As Object, e As EventArgs) Handles guna2ControlBox1.Click
        ' Simulates a click on Guna2Button9 of the default DashboardNew instance, so that button's
        ' handler runs instead of this form closing itself.
        My.Forms.DashboardNew.Guna2Button9.PerformClick()
    End Sub

    Private Async Sub FDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reduces flicker while many report controls are added.
        DoubleBuffered = True

        _initializing = True
        ' If the combo has no items, the index stays at -1 and the handler is never raised.
        If cmbFilter.Items.Count > 0 Then cmbFilter.SelectedIndex = 0 ' default "All"
        _initializing = False

        ' Always loads "All", whatever text the first combo item has.
        Await ReloadUsersAsync("All")
    End Sub

    Private Async Sub cmbFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilter.SelectedIndexChanged
        If _initializing OrElse _loading Then Return
        ' SelectedItem is Nothing when the index is -1, for example after the list is cleared.
        If cmbFilter.SelectedItem Is Nothing Then Return
        Dim selectedFilter As String = cmbFilter.SelectedItem.ToString()
        Await ReloadUsersAsync(selectedFilter)
    End Sub

    Private Async Function ReloadUsersAsync(Optional filter As String = "All") As Task
        ' The check and the set both happen before the first Await, on the UI thread, so two calls
        ' cannot both get past this line.
        If _loading Then Return
        _loading = True

        Dim healthBookIds As List(Of Integer)

        Try
            Me.cmbFilter.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If IsLocalDatabase Then
                healthBookIds = Await GetLocalHealthBookIdsAsync(filter)
            Else
                healthBookIds = Await GetHealthBookIdsAsync(filter)
            End If

            ' Layout is suspended while controls are added, so the panel does not re-layout after
            ' every single addition.
            Me.fhistory_floatpanel.SuspendLayout()
            ClearAndDispose(Me.fhistory_floatpanel)

            Dim count As Integer = 0
            For Each hbId As Integer In healthBookIds
                ' Local mode passes 0 as the user id, matching the user_id = 0 query.
                Dim userReport As New UserFailureReport(hbId, If(IsLocalDatabase, 0, LoggedInUserID))
                userReport.Dock = DockStyle.Top
                Me.fhistory_floatpanel.Controls.Add(userReport)

                count += 1

                ' After every fifth report, layout is resumed and Task.Yield lets the form paint
                ' and handle input before work continues. For example, with 12 ids the panel is
                ' laid out at 5 and at 10, and the last 2 are laid out in Finally.
                If count Mod 5 = 0 Then
                    Me.fhistory_floatpanel.ResumeLayout(True)
                    Await Task.Yield()
                    Me.fhistory_floatpanel.SuspendLayout()
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("Error loading users:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after success or error, so the panel is laid out, the combo is re-enabled and
            ' the cursor is restored even if the query throws.
            Me.fhistory_floatpanel.ResumeLayout(True)
            Me.cmbFilter.Enabled = True
            Me.Cursor = Cursors.Default
            _loading = False
        End Try
    End Function

    ''' <summary>
    ''' Returns only ids, newest first. The connection is closed before any control is built, so a
    ''' failure here leaves the existing panel untouched.
    ''' </summary>
    Private Async Function GetHealthBookIdsAsync(Optional filter As String = "All") As Task(Of List(Of Integer))
        Dim results As New List(Of Integer)

        Dim connStr As String = GetConnectionString()
        Using conn As New MySqlConnection(connStr)
            Await conn.OpenAsync()

            Dim query As String =
            "SELECT hb.id
             FROM health_books hb
             INNER JOIN users u
                ON u.id = hb.user_id
             WHERE u.group_id = @gid"

            If filter = "Good" Then
                query &= " AND hb.total_failure = 0"
            ElseIf filter = "Bad" Then
                query &= " AND hb.total_failure > 0"
            End If
            ' Added after any filter so the ordering follows every WHERE condition.
            query &= " ORDER BY hb.id DESC;"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                Using reader = Await cmd.ExecuteReaderAsync()
                    While Await reader.ReadAsync()
                        ' Convert.ToInt32 accepts whichever integer type the driver returns for
                        ' the column.
                        results.Add(Convert.ToInt32(reader("id")))
                    End While
                End Using
            End Using
        End Using

        Return results
    End Function

    ''' <summary>
    ''' The local counterpart: rows with user_id = 0, the same Good/Bad filter and the same
    ''' newest-first order, with no parameters.
    ''' </summary>
    Private Async Function GetLocalHealthBookIdsAsync(Optional filter As String = "All") As Task(Of List(Of Integer))
        Dim results As New List(Of Integer)

        Dim connStr As String = GetConnectionString()
        Using conn As New MySqlConnection(connStr)
            Await conn.OpenAsync()
            Dim query As String =
            "SELECT id
             FROM health_books
             WHERE user_id = 0"

            If filter = "Good" Then
                query &= " AND total_failure = 0"
            ElseIf filter = "Bad" Then
                query &= " AND total_failure > 0"
            End If

            query &= " ORDER BY id DESC;"

            Using cmd As New MySqlCommand(query, conn)
                Using reader = Await cmd.ExecuteReaderAsync()
                    While Await reader.ReadAsync()
                        results.Add(Convert.ToInt32(reader("id")))
                    End While
                End Using
            End Using
        End Using

        Return results
    End Function
End Class
