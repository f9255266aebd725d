' Lets the user record, list, edit, print and export HACCP traceability entries kept in the
' haccp_traceability MySQL table. A slide-in panel (insert_panel) collects the fields and an
' optional attached file. btnSave_Click either inserts a new row or, when _editId holds a record
' opened by double-clicking the grid, updates that row in place. LoadTraceability rebuilds the
' grid from the date range, type, status and search filters, and each filter control re-runs it,
' with _loadingFilters muting them while defaults are set and _filterTimer delaying typed
' searches. Rows are limited to user_id 0 when IsLocalDatabase is set, otherwise to records owned
' by LoggedInUserID or by users in LoggedInGroupID. The print preview and the PDF export both
' render whatever rows the grid currently shows, formatting each cell through
' GetTraceabilityCellText.
Imports System.Runtime.InteropServices
Imports iTextSharp.text
Public Class UC_Traceability

    ''' <summary>
    ''' Full path of the file picked with btnAttach; an empty value means no new attachment. Only
    ''' the path is kept here, and the bytes are read in btnSave_Click. ClearTraceabilityForm and
    ''' LoadTraceabilityForEdit both reset it, so an edited record keeps its stored file unless a
    ''' new one is picked.
    ''' </summary>
    Private _selectedFilePath As String = ""
    ''' <summary>
    ''' Delays search reloads: every keystroke restarts this 300 ms countdown, and the grid reloads
    ''' once on Tick. Typing five characters less than 300 ms apart therefore triggers one query,
    ''' 300 ms after the last key.
    ''' </summary>
    Private WithEvents _filterTimer As New Timer With {.Interval = 300}
    ''' <summary>
    ''' True while the Load handler fills the filter controls, so the change events raised by those
    ''' assignments return early instead of each running a query.
    ''' </summary>
    Private _loadingFilters As Boolean = False

    ''' <summary>
    ''' Zero means the panel inserts a new record. A positive value is the id of the record loaded
    ''' by LoadTraceabilityForEdit, and btnSave_Click then switches to an UPDATE.
    ''' ClearTraceabilityForm sets it back to 0.
    ''' </summary>
    Private _editId As Integer = 0

    ''' <summary>
    ''' Only stores the chosen path and shows its file name. The file is read at save time, so it
    ''' must still exist on disk when Save is pressed, or the record is saved without it.
    ''' </summary>
    Private Sub btnAttach_Click(sender As Object, e As EventArgs) Handles btnAttach.Click
        Using ofd As New OpenFileDialog()
            ofd.Title = "Select attachment"
            ofd.Filter =
            "All supported files|*.pdf;*.jpg;*.jpeg;*.png;*.doc;*.docx;*.xls;*.xlsx|" &
            "PDF files|*.pdf|" &
            "Image files|*.jpg;*.jpeg;*.png|" &
            "All files|*.*"

            ofd.Multiselect = False

            ' Cancelling leaves any previously picked file selected.
            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub

            _selectedFilePath = ofd.FileName
            txtFileName.Text = IO.Path.GetFileName(_selectedFilePath)

        End Using
    End Sub

    ''' <summary>
    ''' Only hides the panel. The fields and _editId stay as they are until Guna2Button1 or a
    ''' successful save clears them.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        insert_panel.Visible = False
    End Sub

    ''' <summary>
    ''' Sets the panel defaults and the filter defaults, then loads the grid once.
    ''' </summary>
    Private Sub UC_Traceability_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Raised before any filter control is assigned, because setting SelectedIndex or Value
        ' fires the handlers below, which would each run LoadTraceability.
        _loadingFilters = True

        dtpRecordDate.Value = DateTime.Now
        dtpExpiryDate.Value = DateTime.Today

        'ТИП - ЗАВИСИ ОТ БИЗНЕС ЦЕЛИТЕ
        cmbTraceabilityType.Items.Clear()
        ' These texts are stored as-is in traceability_type and matched by the filter combo, so
        ' both lists must use the same spellings.
        cmbTraceabilityType.Items.AddRange(New Object() {"Incoming", "Production", "Outgoing"})
        cmbTraceabilityType.SelectedIndex = 0

        '----------------------------------------------------
        '| insert data |
        '----------------------------------------------------

        'МЕРНА ЕДИНИЦА
        cmbUnit.Items.Clear()
        ' The chosen text is saved in the unit column; an empty unit is stored as NULL.
        cmbUnit.Items.AddRange(New Object() {"kg", "g", "L", "ml", "pcs", "box", "package", "other"})
        cmbUnit.SelectedIndex = 0

        'СТАТУС ОТ ЖИЗНЕН ЦИКЪЛ
        cmbStatus.Items.Clear()
        ' Saved in the status column and matched exactly by the status filter.
        cmbStatus.Items.AddRange(New Object() {"Active", "Completed", "Recalled"})
        cmbStatus.SelectedIndex = 0

        '----------------------------------------------------
        '| Filters |
        '----------------------------------------------------

        dtFrom.Value = DateTime.Today.AddDays(-30)
        ' Together with dtFrom, the default window covers the last 30 days through today. Today is
        ' included in full because LoadTraceability adds one day to the upper bound.
        dtTo.Value = DateTime.Today

        cmbFilterType.Items.Clear()
        ' "All" is kept at index 0; LoadTraceability turns it into an empty string, which the
        ' query treats as "no type filter".
        cmbFilterType.Items.AddRange(New Object() {
            "All",
            "Incoming",
            "Production",
            "Outgoing"
        })

        cmbFilterType.SelectedIndex = 0

        cmbFilterStatus.Items.Clear()
        cmbFilterStatus.Items.AddRange(New Object() {
            "All",
            "Active",
            "Completed",
            "Recalled"
        })
        ' Same rule as the type filter: "All" becomes an empty filter value.
        cmbFilterStatus.SelectedIndex = 0

        ' Cleared only after every default is in place, so the explicit call below is the single
        ' initial load.
        _loadingFilters = False

        LoadTraceability()

    End Sub

    ''' <summary>
    ''' Validates the panel, reads any attachment into memory, then runs an INSERT, or an UPDATE
    ''' when _editId &gt; 0, with one parameter set shared by both statements. On success it
    ''' refreshes the grid, clears and hides the panel. Any exception is reported in a message box
    ''' and leaves the entered data on screen.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            ' All inputs are trimmed, so text made only of spaces counts as empty. Optional fields
            ' that end up empty are sent as NULL below.
            Dim traceabilityType As String = cmbTraceabilityType.Text.Trim()
            Dim productMaterial As String = txtProduct.Text.Trim()
            Dim lotBatchNo As String = txtLotNumber.Text.Trim()
            Dim supplierSource As String = txtSupplier.Text.Trim()
            Dim customerDestination As String = txtDestination.Text.Trim()
            Dim unit As String = cmbUnit.Text.Trim()
            Dim documentNo As String = txtDocumentNo.Text.Trim()
            Dim status As String = cmbStatus.Text.Trim()
            Dim notes As String = txtNotes.Text.Trim()

            '----------------------------------------------------
            '| VALIDATIONS |
            '----------------------------------------------------

            If traceabilityType = "" Then
                ' Each validation stops at the first missing field and moves focus to it; nothing
                ' is written to the database.
                MessageBox.Show(
                "Please select traceability type.",
                "Traceability",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                cmbTraceabilityType.Focus()
                Exit Sub
            End If

            If productMaterial = "" Then
                MessageBox.Show(
                "Product / Material is required.",
                "Traceability",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtProduct.Focus()
                Exit Sub
            End If

            If lotBatchNo = "" Then
                MessageBox.Show(
                "Lot / Batch No. is required.",
                "Traceability",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtLotNumber.Focus()
                Exit Sub
            End If

            ' Falls back to "Active" when the status combo holds no text.
            If status = "" Then status = "Active"

            '----------------------------------------------------
            '| USER ID |
            '----------------------------------------------------

            Dim userId As Integer =
            If(IsLocalDatabase, 0, LoggedInUserID)

            '----------------------------------------------------
            '| FILE |
            '----------------------------------------------------

            Dim bytes As Byte() = Nothing
            ' These stay Nothing, and fileSize stays 0, when no usable file was picked; the file
            ' parameters then become NULL.
            Dim fileName As String = Nothing
            Dim fileType As String = Nothing
            Dim fileSize As Integer = 0

            ' A path whose file was deleted or moved after it was picked is treated as no
            ' attachment, not as an error.
            If Not String.IsNullOrWhiteSpace(_selectedFilePath) AndAlso
               IO.File.Exists(_selectedFilePath) Then

                ' The whole file is loaded into memory and sent as a single LONGBLOB parameter.
                bytes = IO.File.ReadAllBytes(_selectedFilePath)
                fileName = IO.Path.GetFileName(_selectedFilePath)

                ' The stored type is the extension without its dot, in lower case: "Report.PDF" is
                ' saved as "pdf". A file with no extension gets an empty string, not NULL.
                fileType =
                IO.Path.GetExtension(_selectedFilePath) _
                .TrimStart("."c) _
                .ToLowerInvariant()

                ' The byte count is kept as an Integer.
                fileSize = bytes.Length

            End If

            '----------------------------------------------------
            '| INSERT |
            '----------------------------------------------------

            Using conn As New MySql.Data.MySqlClient.MySqlConnection(
        GetConnectionString()
    )

                ' One connection serves the whole save and is closed by the Using block, on
                ' failure too.
                conn.Open()

                ' The INSERT is the default statement. user_id takes @uid, which is 0 in local
                ' mode and LoggedInUserID otherwise.
                Dim sql As String =
        "INSERT INTO haccp_traceability
        (
            user_id,
            record_date,
            traceability_type,
            product_material,
            lot_batch_no,
            supplier_source,
            customer_destination,
            quantity,
            unit,
            expiry_date,
            document_no,
            status,
            notes,
            file_name,
            file_type,
            file_size,
            file_blob
        )
        VALUES
        (
            @uid,
            @record_date,
            @type,
            @product,
            @lot,
            @supplier,
            @destination,
            @quantity,
            @unit,
            @expiry,
            @document,
            @status,
            @notes,
            @file_name,
            @file_type,
            @file_size,
            @file_blob
        )"

                ' A record opened from the list is updated in place; its stored file stays unless
                ' a new one was picked.
                If _editId > 0 Then
                    ' In local mode the row must have user_id 0. Otherwise it must belong to the
                    ' current user or to a user of the same group, which needs the join to users.
                    ' Each file column goes through IFNULL, so NULL file parameters keep the
                    ' stored attachment. If no row matches, the statement changes nothing.
                    sql = "UPDATE haccp_traceability t " & If(IsLocalDatabase, "", "INNER JOIN users u ON u.id = t.user_id ") & "
        SET t.record_date = @record_date, t.traceability_type = @type, t.product_material = @product,
            t.lot_batch_no = @lot, t.supplier_source = @supplier, t.customer_destination = @destination,
            t.quantity = @quantity, t.unit = @unit, t.expiry_date = @expiry, t.document_no = @document,
            t.status = @status, t.notes = @notes, t.file_name = IFNULL(@file_name, t.file_name),
            t.file_type = IFNULL(@file_type, t.file_type), t.file_size = IFNULL(@file_size, t.file_size),
            t.file_blob = IFNULL(@file_blob, t.file_blob)
        WHERE t.id = @id AND " & If(IsLocalDatabase, "t.user_id = 0", "(t.user_id = @uid OR u.group_id = @gid)")
                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(
            sql,
            conn
        )

                    ' The same @uid value feeds user_id on insert and the ownership check on
                    ' update. In local mode the UPDATE text never refers to it.
                    cmd.Parameters.AddWithValue(
                "@uid",
                userId
            )
                    ' Only the UPDATE text refers to @id and @gid. The INSERT ignores them, so
                    ' they are harmless when _editId is 0.
                    cmd.Parameters.AddWithValue("@id", _editId)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                    ' The record date keeps the picker's time of day, unlike the expiry date
                    ' below.
                    cmd.Parameters.AddWithValue(
                "@record_date",
                dtpRecordDate.Value
            )

                    cmd.Parameters.AddWithValue(
                "@type",
                traceabilityType
            )

                    cmd.Parameters.AddWithValue(
                "@product",
                productMaterial
            )

                    cmd.Parameters.AddWithValue(
                "@lot",
                lotBatchNo
            )

                    ' Optional text fields that are empty are stored as NULL, not as empty
                    ' strings. The list query wraps several of them in IFNULL for this reason.
                    cmd.Parameters.AddWithValue(
                "@supplier",
                If(supplierSource = "",
                   DBNull.Value,
                   CObj(supplierSource)
                  )
            )

                    cmd.Parameters.AddWithValue(
                "@destination",
                If(customerDestination = "",
                   DBNull.Value,
                   CObj(customerDestination)
                  )
            )

                    ' Passed as the Decimal value of the numeric control.
                    cmd.Parameters.AddWithValue(
                "@quantity",
                numQuantity.Value
            )

                    cmd.Parameters.AddWithValue(
                "@unit",
                If(unit = "",
                   DBNull.Value,
                   CObj(unit)
                  )
            )

                    ' .Date strips the time, so expiry is stored at midnight;
                    ' GetTraceabilityCellText later prints such values without a time.
                    cmd.Parameters.AddWithValue(
                "@expiry",
                dtpExpiryDate.Value.Date
            )

                    cmd.Parameters.AddWithValue(
                "@document",
                If(documentNo = "",
                   DBNull.Value,
                   CObj(documentNo)
                  )
            )

                    cmd.Parameters.AddWithValue(
                "@status",
                status
            )

                    cmd.Parameters.AddWithValue(
                "@notes",
                If(notes = "",
                   DBNull.Value,
                   CObj(notes)
                  )
            )

                    '----------------------------------------------------
                    '| FILE PARAMETERS |
                    '----------------------------------------------------

                    cmd.Parameters.AddWithValue(
                "@file_name",
                If(fileName Is Nothing,
                   DBNull.Value,
                   CObj(fileName)
                  )
            )

                    ' With no attachment, both name and type are NULL. On insert this leaves the
                    ' file columns empty; on update the IFNULLs keep the old values.
                    cmd.Parameters.AddWithValue(
                "@file_type",
                If(fileType Is Nothing,
                   DBNull.Value,
                   CObj(fileType)
                  )
            )

                    ' The blob parameter is added with an explicit LongBlob type in both branches,
                    ' so MySQL receives a binary value and not a type guessed from the .NET value.
                    If bytes Is Nothing Then

                        cmd.Parameters.AddWithValue(
                    "@file_size",
                    DBNull.Value
                )

                        Dim p =
                    cmd.Parameters.Add(
                        "@file_blob",
                        MySql.Data.MySqlClient.MySqlDbType.LongBlob
                    )

                        p.Value = DBNull.Value

                    Else

                        cmd.Parameters.AddWithValue(
                    "@file_size",
                    fileSize
                )

                        Dim p =
                    cmd.Parameters.Add(
                        "@file_blob",
                        MySql.Data.MySqlClient.MySqlDbType.LongBlob
                    )

                        p.Value = bytes

                    End If

                    '----------------------------------------------------
                    '| EXECUTE |
                    '----------------------------------------------------

                    cmd.ExecuteNonQuery()

                    ' Runs only after ExecuteNonQuery returns without error. The panel is cleared
                    ' and hidden only on success, so a failed save leaves the user's input on
                    ' screen.
                    LoadTraceability()
                    ClearTraceabilityForm()
                    insert_panel.Visible = False

                End Using

            End Using

            ' Shown after the connection is released; the grid is then reloaded and the form
            ' cleared once more.
            MessageBox.Show(
            "Traceability record saved successfully.",
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            LoadTraceability()
            ClearTraceabilityForm()

        Catch ex As Exception

            ' Any failure, including reading the attachment or opening the connection, ends up
            ' here with the driver's message.
            MessageBox.Show(
            "Error saving traceability record:" &
            Environment.NewLine &
            ex.Message,
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid's DataSource from the current filter controls. It is called from Load,
    ''' from save, from Refresh and from every filter change. The query has one shape for local mode
    ''' and one that adds the user and group scope; the filter parameters are the same in both.
    ''' </summary>
    Public Sub LoadTraceability()

        Try

            Dim dateFrom As Date = dtFrom.Value.Date
            ' The upper bound is the day after dtTo, and the query uses "<". With dtTo set to day
            ' D, a record stamped 23:59 on D is included, and one at 00:00 on D+1 is not.
            Dim dateTo As Date = dtTo.Value.Date.AddDays(1)

            Dim filterType As String = cmbFilterType.Text.Trim()
            Dim filterStatus As String = cmbFilterStatus.Text.Trim()
            Dim searchText As String = txtSearch.Text.Trim()

            ' An empty string disables that filter, through the "@param = ''" test in the query.
            If filterType = "All" Then filterType = ""
            If filterStatus = "All" Then filterStatus = ""

            Using conn As New MySql.Data.MySqlClient.MySqlConnection(
            GetConnectionString()
        )

                conn.Open()

                Dim sql As String

                ' Local mode lists only rows stored with user_id 0. Otherwise rows of the current
                ' user or of any user in the same group are listed.
                If IsLocalDatabase Then

                    ' The search matches any of five columns. The nullable ones are wrapped in
                    ' IFNULL so that they compare as empty text. Results are sorted newest first,
                    ' and the id breaks ties between equal timestamps.
                    sql =
                "SELECT
                        t.id,
                        t.record_date,
                        t.traceability_type,
                        t.product_material,
                        t.lot_batch_no,
                        t.supplier_source,
                        t.customer_destination,
                        t.quantity,
                        t.unit,
                        t.expiry_date,
                        t.document_no,
                        t.status,
                        t.notes

                     FROM haccp_traceability t

                     WHERE t.user_id = 0

                       AND t.record_date >= @dfrom
                       AND t.record_date < @dto

                       AND (
                            @type = ''
                            OR t.traceability_type = @type
                       )

                       AND (
                            @status = ''
                            OR t.status = @status
                       )

                       AND (
                            @search = ''
                            OR t.product_material LIKE @like
                            OR t.lot_batch_no LIKE @like
                            OR IFNULL(t.supplier_source,'') LIKE @like
                            OR IFNULL(t.customer_destination,'') LIKE @like
                            OR IFNULL(t.document_no,'') LIKE @like
                       )

                     ORDER BY
                        t.record_date DESC,
                        t.id DESC"

                Else

                    ' Same filters as the local query. The inner join also drops any record whose
                    ' user_id has no row in users.
                    sql =
                "SELECT
                        t.id,
                        t.record_date,
                        t.traceability_type,
                        t.product_material,
                        t.lot_batch_no,
                        t.supplier_source,
                        t.customer_destination,
                        t.quantity,
                        t.unit,
                        t.expiry_date,
                        t.document_no,
                        t.status,
                        t.notes

                     FROM haccp_traceability t

                     INNER JOIN users u
                        ON u.id = t.user_id

                     WHERE
                        (
                            t.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND t.record_date >= @dfrom
                       AND t.record_date < @dto

                       AND (
                            @type = ''
                            OR t.traceability_type = @type
                       )

                       AND (
                            @status = ''
                            OR t.status = @status
                       )

                       AND (
                            @search = ''
                            OR t.product_material LIKE @like
                            OR t.lot_batch_no LIKE @like
                            OR IFNULL(t.supplier_source,'') LIKE @like
                            OR IFNULL(t.customer_destination,'') LIKE @like
                            OR IFNULL(t.document_no,'') LIKE @like
                       )

                     ORDER BY
                        t.record_date DESC,
                        t.id DESC"

                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(
                sql,
                conn
            )

                    ' Only the shared-database query contains @uid and @gid.
                    If Not IsLocalDatabase Then

                        cmd.Parameters.AddWithValue(
                        "@uid",
                        LoggedInUserID
                    )

                        cmd.Parameters.AddWithValue(
                        "@gid",
                        LoggedInGroupID
                    )

                    End If

                    cmd.Parameters.AddWithValue(
                    "@dfrom",
                    dateFrom
                )

                    cmd.Parameters.AddWithValue(
                    "@dto",
                    dateTo
                )

                    cmd.Parameters.AddWithValue(
                    "@type",
                    filterType
                )

                    cmd.Parameters.AddWithValue(
                    "@status",
                    filterStatus
                )

                    ' @search carries the raw text only for the empty test; the pattern match uses
                    ' @like.
                    cmd.Parameters.AddWithValue(
                    "@search",
                    searchText
                )

                    ' The text is wrapped in % for a contains-match, so "lot7" matches "A-lot7-B".
                    ' A % or _ typed by the user is passed through and acts as a LIKE wildcard.
                    cmd.Parameters.AddWithValue(
                    "@like",
                    "%" & searchText & "%"
                )

                    Dim dt As New DataTable()

                    Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                        ' The adapter fills the table from the command and handles the reader
                        ' itself.
                        da.Fill(dt)
                    End Using

                    ' Replacing the DataSource swaps in all rows at once. Print and PDF export
                    ' read whatever this grid shows.
                    Guna2DataGridView1.DataSource = dt

                End Using

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error loading traceability records:" &
            Environment.NewLine &
            ex.Message,
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadTraceability()
    End Sub

    ''' <summary>
    ''' Search text does not reload at once; each change restarts _filterTimer, so the grid reloads
    ''' only after typing pauses.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) _
    Handles txtSearch.TextChanged

        If _loadingFilters Then Exit Sub

        _filterTimer.Stop()
        _filterTimer.Start()

    End Sub

    ''' <summary>
    ''' The timer is stopped first, so it fires once per pause rather than every 300 ms.
    ''' </summary>
    Private Sub _filterTimer_Tick(sender As Object, e As EventArgs) _
    Handles _filterTimer.Tick

        _filterTimer.Stop()

        If _loadingFilters Then Exit Sub

        LoadTraceability()

    End Sub

    ''' <summary>
    ''' Combo and date filters reload right away, with no timer, except while Load is filling them.
    ''' </summary>
    Private Sub cmbFilterType_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cmbFilterType.SelectedIndexChanged

        If _loadingFilters Then Exit Sub

        LoadTraceability()

    End Sub

    Private Sub cmbFilterStatus_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cmbFilterStatus.SelectedIndexChanged

        If _loadingFilters Then Exit Sub

        LoadTraceability()

    End Sub

    ''' <summary>
    ''' Each change of the from or to date reloads immediately. A date picked step by step can cause
    ''' several queries.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) _
    Handles dtFrom.ValueChanged

        If _loadingFilters Then Exit Sub

        LoadTraceability()

    End Sub

    Private Sub dtTo_ValueChanged(sender As Object, e As EventArgs) _
    Handles dtTo.ValueChanged

        If _loadingFilters Then Exit Sub

        LoadTraceability()

    End Sub

    ''' <summary>
    ''' Opens the panel for a new record: the form is cleared first, so _editId returns to 0 and
    ''' Save inserts.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        ClearTraceabilityForm()
        insert_panel.Visible = True
        insert_panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Puts the panel back into insert mode: clears _editId and the picked file, restores default
    ''' dates and first combo items, zeroes the quantity and relabels the save button.
    ''' </summary>
    Private Sub ClearTraceabilityForm()
        _editId = 0
        _selectedFilePath = ""

        dtpRecordDate.Value = DateTime.Now
        dtpExpiryDate.Value = DateTime.Today

        cmbTraceabilityType.SelectedIndex = 0

        txtProduct.Clear()
        txtLotNumber.Clear()
        txtSupplier.Clear()
        txtDestination.Clear()

        numQuantity.Value = 0

        cmbUnit.SelectedIndex = 0

        txtDocumentNo.Clear()

        cmbStatus.SelectedIndex = 0

        txtNotes.Clear()
        txtFileName.Clear()

        btnSave.Text = "Insert data"
    End Sub

    ''' <summary>
    ''' Opens the double-clicked row in the panel for editing. The record is fetched again from the
    ''' database by its id, not copied from the grid cells.
    ''' </summary>
    Private Sub Guna2DataGridView1_CellDoubleClick(
    sender As Object,
    e As DataGridViewCellEventArgs
) Handles Guna2DataGridView1.CellDoubleClick

        ' A row index of -1 means the column header was double-clicked.
        If e.RowIndex < 0 Then Exit Sub

        Try

            ' Depends on the grid having a column named "id", which the SELECT in LoadTraceability
            ' supplies.
            Dim recordValue As Object =
            Guna2DataGridView1.Rows(
                e.RowIndex
            ).Cells("id").Value

            ' Rows without an id are ignored.
            If recordValue Is Nothing OrElse
           recordValue Is DBNull.Value Then
                Exit Sub
            End If

            Dim recordId As Integer =
            Convert.ToInt32(recordValue)

            insert_panel.Visible = True
            insert_panel.BringToFront()

            LoadTraceabilityForEdit(recordId)

        Catch ex As Exception

            MessageBox.Show(
            "Error opening traceability record:" &
            Environment.NewLine &
            ex.Message,
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Reads one record, applying the same scope rules as the list, and copies its fields into the
    ''' panel. _editId and the button caption change only when the record was found. If it is
    ''' missing or out of the user's scope, a warning is shown and the form is left as it was.
    ''' </summary>
    Private Sub LoadTraceabilityForEdit(
    recordId As Integer
)

        Try

            Using conn As New MySql.Data.MySqlClient.MySqlConnection(
            GetConnectionString()
        )

                conn.Open()

                Dim sql As String

                If IsLocalDatabase Then

                    ' In local mode only records with user_id 0 can be opened.
                    sql =
                "SELECT *
                     FROM haccp_traceability
                     WHERE id = @id
                       AND user_id = 0
                     LIMIT 1"

                Else

                    ' The owner-or-group check repeats the list query's rule, so an id outside the
                    ' user's scope reads as not found.
                    sql =
                "SELECT t.*
                     FROM haccp_traceability t

                     INNER JOIN users u
                        ON u.id = t.user_id

                     WHERE t.id = @id
                       AND (
                            t.user_id = @uid
                            OR u.group_id = @gid
                       )

                     LIMIT 1"

                End If

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(
                sql,
                conn
            )

                    cmd.Parameters.AddWithValue(
                    "@id",
                    recordId
                )

                    If Not IsLocalDatabase Then

                        cmd.Parameters.AddWithValue(
                        "@uid",
                        LoggedInUserID
                    )

                        cmd.Parameters.AddWithValue(
                        "@gid",
                        LoggedInGroupID
                    )

                    End If

                    Using dr As MySql.Data.MySqlClient.MySqlDataReader =
                      cmd.ExecuteReader()

                        ' Exit Sub here also skips the "Update data" caption below, so the button
                        ' keeps its previous text.
                        If Not dr.Read() Then

                            MessageBox.Show(
                            "Traceability record was not found.",
                            "Traceability",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning
                        )

                            Exit Sub

                        End If

                        ' Set only once the row is confirmed, so a following save updates exactly
                        ' this id.
                        _editId = recordId

                        ' A NULL date leaves the picker on its current value.
                        If Not IsDBNull(dr("record_date")) Then

                            dtpRecordDate.Value =
                            Convert.ToDateTime(
                                dr("record_date")
                            )

                        End If

                        cmbTraceabilityType.Text =
                        If(IsDBNull(dr("traceability_type")),
                           "",
                           dr("traceability_type").ToString())

                        txtProduct.Text =
                        If(IsDBNull(dr("product_material")),
                           "",
                           dr("product_material").ToString())

                        txtLotNumber.Text =
                        If(IsDBNull(dr("lot_batch_no")),
                           "",
                           dr("lot_batch_no").ToString())

                        txtSupplier.Text =
                        If(IsDBNull(dr("supplier_source")),
                           "",
                           dr("supplier_source").ToString())

                        txtDestination.Text =
                        If(IsDBNull(dr("customer_destination")),
                           "",
                           dr("customer_destination").ToString())

                        ' A stored quantity outside the control's Minimum and Maximum is not
                        ' assigned, because the control would reject it. The control then keeps
                        ' its previous value.
                        If Not IsDBNull(dr("quantity")) Then

                            Dim quantityValue As Decimal =
                            Convert.ToDecimal(
                                dr("quantity")
                            )

                            If quantityValue >= numQuantity.Minimum AndAlso
                           quantityValue <= numQuantity.Maximum Then

                                numQuantity.Value = quantityValue

                            End If

                        Else

                            numQuantity.Value = 0

                        End If

                        cmbUnit.Text =
                        If(IsDBNull(dr("unit")),
                           "",
                           dr("unit").ToString())

                        If Not IsDBNull(dr("expiry_date")) Then

                            dtpExpiryDate.Value =
                            Convert.ToDateTime(
                                dr("expiry_date")
                            )

                        End If

                        txtDocumentNo.Text =
                        If(IsDBNull(dr("document_no")),
                           "",
                           dr("document_no").ToString())

                        ' A NULL status is shown as "Active", the same default btnSave_Click uses.
                        cmbStatus.Text =
                        If(IsDBNull(dr("status")),
                           "Active",
                           dr("status").ToString())

                        txtNotes.Text =
                        If(IsDBNull(dr("notes")),
                           "",
                           dr("notes").ToString())

                        ' Only the stored file name is shown; the file bytes are not read here.
                        txtFileName.Text =
                        If(IsDBNull(dr("file_name")),
                           "",
                           dr("file_name").ToString())

                        ' No new file is selected, so saving sends NULL file parameters and the
                        ' UPDATE keeps the stored attachment.
                        _selectedFilePath = ""

                    End Using

                End Using

            End Using

            btnSave.Text = "Update data"

        Catch ex As Exception

            MessageBox.Show(
            "Error loading traceability record:" &
            Environment.NewLine &
            ex.Message,
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Index of the next grid row to print. It persists between PrintPage calls so that each page
    ''' continues where the last one stopped.
    ''' </summary>
    Private _printRowIndex As Integer = 0
    Private WithEvents pdTraceability As New Printing.PrintDocument()
    ''' <summary>
    ''' The preview dialog renders pdTraceability, and its print button prints the same document
    ''' through the same events.
    ''' </summary>
    Private ppdTraceability As New PrintPreviewDialog()

    ''' <summary>
    ''' Every print run, preview or real printing, restarts from the first row.
    ''' </summary>
    Private Sub pdTraceability_BeginPrint(sender As Object,
                                          e As Printing.PrintEventArgs) Handles pdTraceability.BeginPrint

        _printRowIndex = 0

    End Sub

    ''' <summary>
    ''' Refuses to open the preview when the grid has no data rows; the placeholder new-row is not
    ''' counted.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        If Guna2DataGridView1.Rows.Cast(Of DataGridViewRow).
        Count(Function(r) Not r.IsNewRow) = 0 Then

            MessageBox.Show(
            "There are no traceability records to print.",
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            Exit Sub

        End If

        ' Margins are in hundredths of an inch, so 20 is 0.2 inch on each side.
        pdTraceability.DefaultPageSettings.Landscape = True
        pdTraceability.DefaultPageSettings.Margins =
        New Printing.Margins(20, 20, 20, 20)

        ppdTraceability.Document = pdTraceability
        ppdTraceability.ShowDialog()

    End Sub

    ''' <summary>
    ''' Draws one page per call: title, print time and column headers repeated on every page, then
    ''' as many whole rows as fit. It sets HasMorePages and leaves _printRowIndex on the first
    ''' unprinted row.
    ''' </summary>
    Private Sub pdTraceability_PrintPage(sender As Object,
                                         e As Printing.PrintPageEventArgs) _
                                         Handles pdTraceability.PrintPage

        Dim g As Graphics = e.Graphics

        ' Only visible grid columns are printed, in the grid's column order.
        Dim columns =
        Guna2DataGridView1.Columns.Cast(Of DataGridViewColumn).
        Where(Function(c) c.Visible).
        ToList()

        If columns.Count = 0 Then

            ' With no visible columns nothing is drawn and printing ends.
            e.HasMorePages = False
            Exit Sub

        End If

        ' Spelled out as System.Drawing.Font so it is not confused with the PDF library's Font
        ' imported at the top. The font family follows the grid's font.
        Using titleFont As New System.Drawing.Font(
        Guna2DataGridView1.Font.FontFamily,
        14,
        FontStyle.Bold
    )

            Using headerFont As New System.Drawing.Font(
            Guna2DataGridView1.Font.FontFamily,
            7.5F,
            FontStyle.Bold
        )

                Using cellFont As New System.Drawing.Font(
                Guna2DataGridView1.Font.FontFamily,
                7.0F,
                FontStyle.Regular
            )

                    Using smallFont As New System.Drawing.Font(
                    Guna2DataGridView1.Font.FontFamily,
                    7.0F,
                    FontStyle.Regular
                )

                        Dim leftMargin As Single = e.MarginBounds.Left
                        Dim topMargin As Single = e.MarginBounds.Top
                        Dim bottomMargin As Single = e.MarginBounds.Bottom
                        Dim printableWidth As Single = e.MarginBounds.Width

                        ' Each column gets the same share of the printable width that it has of
                        ' the grid's width. Columns 100, 50 and 50 px wide on a 1000-unit page
                        ' print 500, 250 and 250 wide. Columns narrower than 20 px count as 20 in
                        ' the total.
                        Dim totalRelativeWidth =
                        columns.Sum(
                            Function(c) CSng(Math.Max(c.Width, 20))
                        )

                        Dim columnWidths As New Dictionary(Of DataGridViewColumn, Single)()

                        For Each col In columns
                            columnWidths(col) =
                            printableWidth *
                            (col.Width / totalRelativeWidth)
                        Next

                        Dim y As Single = topMargin

                        g.DrawString(
                        "HACCP Traceability Records",
                        titleFont,
                        Brushes.Black,
                        leftMargin,
                        y
                    )

                        ' Advances by the measured line height plus a small gap, so the layout
                        ' follows the font size.
                        y += titleFont.GetHeight(g) + 3

                        g.DrawString(
                        "Printed: " &
                        DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                        smallFont,
                        Brushes.DimGray,
                        leftMargin,
                        y
                    )

                        y += smallFont.GetHeight(g) + 8

                        ' Header cells have a fixed height; longer header text is cut with an
                        ' ellipsis by the format below.
                        Dim headerHeight As Single = 30
                        Dim x As Single = leftMargin

                        Dim headerFormat As New StringFormat()
                        headerFormat.Alignment = StringAlignment.Near
                        headerFormat.LineAlignment = StringAlignment.Center
                        headerFormat.Trimming = StringTrimming.EllipsisWord

                        For Each col In columns

                            Dim w As Single = columnWidths(col)

                            Dim rect As New RectangleF(
                            x,
                            y,
                            w,
                            headerHeight
                        )

                            g.FillRectangle(
                            Brushes.Gainsboro,
                            rect
                        )

                            g.DrawRectangle(
                            Pens.Gray,
                            rect.X,
                            rect.Y,
                            rect.Width,
                            rect.Height
                        )

                            Dim textRect As New RectangleF(
                            rect.X + 2,
                            rect.Y + 2,
                            rect.Width - 4,
                            rect.Height - 4
                        )

                            g.DrawString(
                            col.HeaderText,
                            headerFont,
                            Brushes.Black,
                            textRect,
                            headerFormat
                        )

                            x += w

                        Next

                        y += headerHeight

                        Dim cellFormat As New StringFormat()
                        cellFormat.Alignment = StringAlignment.Near
                        cellFormat.LineAlignment = StringAlignment.Near
                        cellFormat.Trimming = StringTrimming.EllipsisWord

                        ' Walks the grid's rows from where the previous page stopped.
                        While _printRowIndex < Guna2DataGridView1.Rows.Count

                            Dim r As DataGridViewRow =
                            Guna2DataGridView1.Rows(_printRowIndex)

                            ' The placeholder new-row is skipped but still advances the index.
                            If r.IsNewRow Then

                                _printRowIndex += 1
                                Continue While

                            End If

                            ' First pass: measure every cell of the row at its column width, so
                            ' the row height fits the tallest wrapped cell before anything is
                            ' drawn.
                            Dim rowHeight As Single = 22

                            For Each col In columns

                                Dim value = r.Cells(col.Index).Value

                                Dim text = GetTraceabilityCellText(value)

                                ' The measuring width matches the 3-unit padding on each side
                                ' applied when drawing, with a floor of 10.
                                Dim width As Single = Math.Max(
                                columnWidths(col) - 6,
                                10
                            )

                                Dim textSize =
                                g.MeasureString(
                                    text,
                                    cellFont,
                                    CInt(Math.Max(width, 10))
                                )

                                ' The height starts at 22 and grows to the tallest cell plus 7.
                                ' Text measuring 40 high makes the row 47.
                                rowHeight =
                                Math.Max(
                                    rowHeight,
                                    textSize.Height + 7
                                )

                            Next

                            ' Capped at 70, so a very long cell is cut with an ellipsis rather
                            ' than filling the page.
                            rowHeight = Math.Min(
                            rowHeight,
                            70
                        )

                            ' A row that does not fit is not drawn and the index is not advanced,
                            ' so it becomes the first row on the next page.
                            If y + rowHeight > bottomMargin Then

                                e.HasMorePages = True
                                Exit Sub

                            End If

                            ' Second pass: draw each cell's border and text with the height
                            ' computed above.
                            x = leftMargin

                            For Each col In columns

                                Dim value = r.Cells(col.Index).Value

                                Dim w As Single =
                                columnWidths(col)

                                Dim cellRect As New RectangleF(
                                x,
                                y,
                                w,
                                rowHeight
                            )

                                g.DrawRectangle(
                                Pens.LightGray,
                                cellRect.X,
                                cellRect.Y,
                                cellRect.Width,
                                cellRect.Height
                            )

                                Dim text As String =
                                GetTraceabilityCellText(value)

                                ' Text is inset 3 units from each cell edge, matching the width
                                ' used when measuring.
                                Dim certTextRect As New RectangleF(
                                cellRect.X + 3,
                                cellRect.Y + 3,
                                cellRect.Width - 6,
                                cellRect.Height - 6
                            )

                                g.DrawString(
                                text,
                                cellFont,
                                Brushes.Black,
                                certTextRect,
                                cellFormat
                            )

                                x += w

                            Next

                            y += rowHeight

                            _printRowIndex += 1

                        End While

                        ' All rows are printed, so printing ends and the index is reset for the
                        ' next run.
                        e.HasMorePages = False
                        _printRowIndex = 0

                    End Using

                End Using

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Turns a grid cell value into the text used in both the printout and the PDF. NULL becomes an
    ''' empty string, dates use a fixed day.month.year format, and everything else uses its own
    ''' ToString.
    ''' </summary>
    Private Function GetTraceabilityCellText(
    value As Object
) As String

        If value Is Nothing OrElse
       value Is DBNull.Value Then

            Return ""

        End If

        ' A date at exact midnight, such as a stored expiry date, prints as "dd.MM.yyyy". Any
        ' other time, such as a record date saved at 14:30, also prints "HH:mm".
        If TypeOf value Is DateTime Then

            Dim d As DateTime =
            CDate(value)

            If d.TimeOfDay = TimeSpan.Zero Then
                Return d.ToString("dd.MM.yyyy")
            Else
                Return d.ToString("dd.MM.yyyy HH:mm")
            End If

        End If

        Return value.ToString()

    End Function

    ''' <summary>
    ''' Checks that there are rows, asks for a target file, then writes the grid's current rows to a
    ''' PDF. Export errors are reported in a message box.
    ''' </summary>
    Private Sub btnPdf_Click(sender As Object, e As EventArgs) Handles btnPdf.Click

        'PDF - STEP 1 - START

        If Guna2DataGridView1.Rows.Cast(Of DataGridViewRow).
        Count(Function(r) Not r.IsNewRow) = 0 Then

            MessageBox.Show(
            "There are no traceability records to export.",
            "Traceability",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information)

            Exit Sub

        End If

        'PDF - STEP 2 - START

        Using sfd As New SaveFileDialog()
            sfd.Filter = "PDF file (*.pdf)|*.pdf"
            ' Suggests a name stamped with the current date and time to the minute, for example
            ' HACCP_Traceability_yyyyMMdd_HHmm.pdf filled with today's values.
            sfd.FileName =
                "HACCP_Traceability_" &
                DateTime.Now.ToString("yyyyMMdd_HHmm") &
                ".pdf"

            If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

            'PDF - STEP 3

            Try

                ' Exports exactly the rows and visible columns the grid shows now, with the
                ' current filters applied.
                ExportTraceabilityToPdf(
                    Guna2DataGridView1,
                    sfd.FileName
                )

                'PDF - STEP 4

                MessageBox.Show(
                    "PDF exported successfully.",
                    "Traceability",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information)

            Catch ex As Exception

                MessageBox.Show(
                    "PDF export failed:" &
                    Environment.NewLine &
                    ex.Message,
                    "Traceability",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error)

            End Try

        End Using


    End Sub

    ''' <summary>
    ''' Writes the grid to a landscape A4 PDF. A title and generation time come first, then one
    ''' table with a header row and one table row per grid row. The table holds the visible columns
    ''' in grid order, sized in proportion to their grid widths.
    ''' </summary>
    Private Sub ExportTraceabilityToPdf(
        dgv As DataGridView,
        pdfPath As String
    )

        'PDF - STEP 5 - START

        Dim columns =
        dgv.Columns.Cast(Of DataGridViewColumn).
        Where(Function(c) c.Visible).
        ToList()

        If columns.Count = 0 Then
            ' The caller's Catch turns this into the "PDF export failed" message.
            Throw New Exception(
            "There are no visible columns.")
        End If


        'PDF - STEP 6 - START

        Dim fontSize As Single

        ' More columns get a smaller font so the table still fits the page width. A grid with 11
        ' or more visible columns uses 6 pt, with 9 or 10 uses 6.5 pt, and with fewer uses 7.5 pt.
        If columns.Count >= 11 Then

            fontSize = 6.0F

        ElseIf columns.Count >= 9 Then

            fontSize = 6.5F

        Else

            fontSize = 7.5F

        End If

        Dim titleFont As Font =
        FontFactory.GetFont(
        "Helvetica-Bold",
        14
    )

        Dim headerFont As Font =
        FontFactory.GetFont(
        "Helvetica-Bold",
        fontSize
    )

        Dim cellFont As Font =
        FontFactory.GetFont(
        "Helvetica",
        fontSize
    )


        ' This Font is the PDF library's type, not System.Drawing.Font.
        Dim smallFont As Font =
        FontFactory.GetFont(
        "Helvetica",
        7
    )

        'PDF - STEP 7 - START

        Using fs As New IO.FileStream(
        pdfPath,
        IO.FileMode.Create,
        IO.FileAccess.Write,
        IO.FileShare.None
    )

            ' Rotate turns A4 to landscape; the four margins are 18 points each.
            Dim doc As New Document(
            PageSize.A4.Rotate(),
            18,
            18,
            18,
            18
        )

            ' The writer must be attached before doc.Open so that the content goes into fs.
            Dim writer =
            pdf.PdfWriter.GetInstance(
                doc,
                fs
            )

            doc.Open()

            Dim title As New Paragraph(
            "HACCP Traceability Records",
            titleFont
        )

            title.SpacingAfter = 3

            doc.Add(title)

            Dim subtitle As New Paragraph(
            "Generated: " &
            DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
            smallFont
        )

            subtitle.SpacingAfter = 10

            doc.Add(subtitle)

            'PDF - STEP 8 - START

            Dim table As New pdf.PdfPTable(
            columns.Count
        )

            ' The table spans the full width between the margins.
            table.WidthPercentage = 100
            ' The first row is a header and is repeated at the top of every page the table runs
            ' onto.
            table.HeaderRows = 1
            ' With SplitLate off, a row that does not fit the rest of a page is split there rather
            ' than first being pushed to the next page.
            table.SplitRows = True
            table.SplitLate = False

            'PDF - STEP 9 - START

            Dim widths(columns.Count - 1) As Single

            ' Widths are relative: the table divides the page width in proportion to these
            ' numbers. Columns narrower than 25 px are widened to 25 so they stay readable.
            For i = 0 To columns.Count - 1

                widths(i) =
                Math.Max(
                    columns(i).Width,
                    25
                )

            Next

            table.SetWidths(widths)

            'PDF - STEP 10 - START

            For Each col In columns

                ' Header cells use the grid's header texts on a light grey background.
                Dim cell As New pdf.PdfPCell(
                New Phrase(
                    col.HeaderText,
                    headerFont
                )
            )

                cell.BackgroundColor =
                New BaseColor(
                    235,
                    235,
                    235
                )

                cell.Padding = 4

                cell.HorizontalAlignment =
                Element.ALIGN_LEFT

                cell.VerticalAlignment =
                Element.ALIGN_MIDDLE

                cell.NoWrap = False

                table.AddCell(cell)

            Next

            'PDF - STEP 11 - START

            For Each row As DataGridViewRow In dgv.Rows

                ' The grid's placeholder new-row has no data and is left out.
                If row.IsNewRow Then Continue For

                For Each col In columns

                    ' Cells are formatted the same way as in the printout.
                    Dim text As String =
                    GetTraceabilityCellText(
                        row.Cells(col.Index).Value
                    )

                    Dim cell As New pdf.PdfPCell(
                    New Phrase(
                        text,
                        cellFont
                    )
                )

                    cell.Padding = 3

                    cell.HorizontalAlignment =
                    Element.ALIGN_LEFT

                    cell.VerticalAlignment =
                    Element.ALIGN_TOP

                    cell.NoWrap = False

                    table.AddCell(cell)

                Next

            Next

            ' The whole table is added at once; the library breaks it across pages.
            doc.Add(table)

            ' Closing the document finishes the PDF before the Using block closes the file stream.
            doc.Close()

        End Using


    End Sub


End Class
