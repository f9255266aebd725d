' Manages allergen records for products and materials through a form panel for inserting or
' editing one record, a filtered and searchable grid of visible records, and print and PDF output
' of that grid. Each record is one row in haccp_allergen_products plus one row per checked
' allergen in haccp_allergen_product_items, and every save writes both inside one transaction.
' _allergenEditId decides whether the save button inserts or updates: LoadAllergenForEdit sets it
' and ClearAllergenForm resets it to zero. Module1.IsLocalDatabase switches every query between
' rows with user_id 0 and rows owned by the logged-in user or that user's group. Printing and PDF
' export read whatever the grid currently holds, so the active filters shape the output.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

Public Class UC_AllergenManagement

    ''' <summary>
    ''' Id of the record open in the form. 0 means the next save inserts a new record, and any
    ''' positive value makes btnSaveAllergen_Click update that id instead. It is set to a real id
    ''' only after LoadAllergenForEdit has found the row.
    ''' </summary>
    Private _allergenEditId As Integer = 0

    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers can attach with Handles. The
    ''' same document instance is reused for every preview.
    ''' </summary>
    Private WithEvents pdAllergens As New PrintDocument

    ''' <summary>
    ''' Index of the next grid row to draw. It survives between PrintPage calls so each page resumes
    ''' where the previous one stopped, and it is reset to 0 before every print run.
    ''' </summary>
    Private _allergenPrintRow As Integer = 0

    Private Sub UC_AllergenManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' =========================
        ' ADD DATA COMBOS
        ' =========================

        cmbAllergenItemType.Items.Clear()
        ' Index 0 of each form combo is the default that ClearAllergenForm restores, so the first
        ' entry in each list is the value a new record starts with.
        cmbAllergenItemType.Items.AddRange(New Object() {
        "Raw Material",
        "Ingredient",
        "Finished Product",
        "Menu Item",
        "Other"
        })
        cmbAllergenItemType.SelectedIndex = 0

        cmbCrossContactRisk.Items.Clear()
        cmbCrossContactRisk.Items.AddRange(New Object() {
        "None",
        "Possible",
        "Confirmed"
        })
        cmbCrossContactRisk.SelectedIndex = 0

        cmbAllergenStatus.Items.Clear()
        cmbAllergenStatus.Items.AddRange(New Object() {
        "Active",
        "Inactive"
        })
        cmbAllergenStatus.SelectedIndex = 0

        ' =========================
        ' ADD ALLERGEN OPTIONS
        ' =========================

        clbAllergens.Items.Clear()
        ' These exact strings are written to allergen_name when saving and compared
        ' case-insensitively when a record is loaded for editing. A record saved under text that
        ' is not in this list shows no checked entry for it.
        clbAllergens.Items.AddRange(New Object() {
        "Gluten / Cereals",
        "Crustaceans",
        "Eggs",
        "Fish",
        "Peanuts",
        "Soy",
        "Milk",
        "Nuts",
        "Celery",
        "Mustard",
        "Sesame",
        "Sulphites",
        "Lupin",
        "Molluscs"
        })

        ' =========================
        ' ADD DATA FOR FILTERS
        ' =========================

        cmbAllergenTypeFilter.Items.Clear()
        ' Each filter starts with All, which LoadAllergenProducts turns into an empty string
        ' meaning no filter. Clearing the items resets SelectedIndex to -1, so setting it to 0
        ' raises SelectedIndexChanged and the handler reloads the grid after each of the three
        ' assignments.
        cmbAllergenTypeFilter.Items.AddRange(New Object() {
        "All",
        "Raw Material",
        "Ingredient",
        "Finished Product",
        "Menu Item",
        "Other"
        })
        cmbAllergenTypeFilter.SelectedIndex = 0

        cmbAllergenRiskFilter.Items.Clear()
        cmbAllergenRiskFilter.Items.AddRange(New Object() {
        "All",
        "None",
        "Possible",
        "Confirmed"
        })
        cmbAllergenRiskFilter.SelectedIndex = 0

        cmbAllergenStatusFilter.Items.Clear()
        cmbAllergenStatusFilter.Items.AddRange(New Object() {
        "All",
        "Active",
        "Inactive"
        })
        cmbAllergenStatusFilter.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Saves the form. With a record loaded for editing it hands off to UpdateAllergenRecord.
    ''' Otherwise it validates the input, inserts the main row, then inserts one item row per
    ''' checked allergen inside one transaction, and on success refreshes the grid and clears the
    ''' form.
    ''' </summary>
    Private Sub btnSaveAllergen_Click(sender As Object, e As EventArgs) Handles btnSaveAllergen.Click

        If _allergenEditId > 0 Then
            UpdateAllergenRecord()
            Exit Sub
        End If

        Try

            Dim productName As String =
            txtAllergenProduct.Text.Trim()

            Dim itemType As String =
            cmbAllergenItemType.Text.Trim()

            Dim supplier As String =
            txtAllergenSupplier.Text.Trim()

            Dim risk As String =
            cmbCrossContactRisk.Text.Trim()

            Dim controlMeasures As String =
            txtAllergenControlMeasures.Text.Trim()

            Dim notes As String =
            txtAllergenNotes.Text.Trim()

            Dim status As String =
            cmbAllergenStatus.Text.Trim()

            ' Only product name and item type are required. Empty supplier, control measures and
            ' notes are stored as NULL further down.
            If productName = "" Then

                MessageBox.Show(
                "Product / Material is required.",
                "Allergen Management",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)

                txtAllergenProduct.Focus()

                Exit Sub

            End If

            If itemType = "" Then

                MessageBox.Show(
                "Item Type is required.",
                "Allergen Management",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)

                cmbAllergenItemType.Focus()

                Exit Sub

            End If

            ' An empty risk or status falls back to the first entry of its combo, so these columns
            ' never receive an empty string from this path.
            If risk = "" Then
                risk = "None"
            End If

            If status = "" Then
                status = "Active"
            End If

            ' In local mode every record belongs to user_id 0, the only owner the local queries
            ' select. Otherwise the record is stamped with the logged-in user so the user-or-group
            ' filters can find it.
            Dim ownerId As Integer

            If Module1.IsLocalDatabase Then
                ownerId = 0
            Else
                ownerId = Module1.LoggedInUserID
            End If

            Using conn As New MySqlConnection(
        Module1.GetConnectionString())

                conn.Open()

                ' The main row and its item rows commit together. If any insert fails, the Catch
                ' rolls back so no product row is left without its allergens, then rethrows so the
                ' outer Catch reports the error and the success message is skipped.
                Using tx = conn.BeginTransaction()

                    Try

                        ' =====================================
                        ' INSERT MAIN ALLERGEN RECORD
                        ' =====================================

                        Dim sqlMain As String =
                    "INSERT INTO haccp_allergen_products
                        (
                            user_id,
                            product_material,
                            item_type,
                            supplier_source,
                            cross_contact_risk,
                            control_measures,
                            notes,
                            status
                        )
                        VALUES
                        (
                            @uid,
                            @product,
                            @type,
                            @supplier,
                            @risk,
                            @measures,
                            @notes,
                            @status
                        )"

                        Dim newId As Integer

                        Using cmd As New MySqlCommand(
                    sqlMain,
                    conn,
                    tx)

                            cmd.Parameters.AddWithValue(
                        "@uid",
                        ownerId)

                            cmd.Parameters.AddWithValue(
                        "@product",
                        productName)

                            cmd.Parameters.AddWithValue(
                        "@type",
                        itemType)

                            ' DBNull instead of an empty string stores NULL. The list query wraps
                            ' these columns in IFNULL for searching, and LoadAllergenForEdit maps
                            ' NULL back to an empty box.
                            cmd.Parameters.AddWithValue(
                        "@supplier",
                        If(supplier = "",
                        CType(DBNull.Value, Object),
                        supplier))

                            cmd.Parameters.AddWithValue(
                        "@risk",
                        risk)

                            cmd.Parameters.AddWithValue(
                        "@measures",
                        If(controlMeasures = "",
                        CType(DBNull.Value, Object),
                        controlMeasures))

                            cmd.Parameters.AddWithValue(
                        "@notes",
                        If(notes = "",
                        CType(DBNull.Value, Object),
                        notes))

                            cmd.Parameters.AddWithValue(
                        "@status",
                        status)

                            cmd.ExecuteNonQuery()

                            ' LastInsertedId is the auto-increment id of the row just inserted on
                            ' this connection. It is narrowed to Integer and becomes the foreign
                            ' key of every item row below.
                            newId =
                        CInt(cmd.LastInsertedId)

                        End Using

                        ' =====================================
                        ' INSERT SELECTED ALLERGENS
                        ' =====================================

                        Dim sqlItem As String =
                        "INSERT INTO haccp_allergen_product_items
                        (
                            allergen_product_id,
                            allergen_name
                        )
                        VALUES
                        (
                            @productId,
                            @allergen
                        )"

                        ' One row is inserted per checked allergen. With none checked, no item
                        ' rows are written and the grid shows None for this record through the
                        ' IFNULL in the list query.
                        For Each allergen In clbAllergens.CheckedItems

                            Using cmd2 As New MySqlCommand(
                        sqlItem,
                        conn,
                        tx)

                                cmd2.Parameters.AddWithValue(
                            "@productId",
                            newId)

                                cmd2.Parameters.AddWithValue(
                            "@allergen",
                            allergen.ToString())

                                cmd2.ExecuteNonQuery()

                            End Using

                        Next

                        tx.Commit()

                    Catch

                        tx.Rollback()
                        Throw

                    End Try

                End Using

            End Using

            MessageBox.Show(
            "Allergen record saved successfully.",
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information)

            ' The grid reloads with the current filters, and the new record sorts first because
            ' the list is ordered by id descending, unless a filter excludes it. The panel stays
            ' open, cleared for another entry.
            LoadAllergenProducts()

            ClearAllergenForm()

        Catch ex As Exception

            MessageBox.Show(
            "Error saving allergen record:" & Environment.NewLine &
            ex.Message,
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Returns the form to insert mode: it resets _allergenEditId, relabels and re-shows the save
    ''' button, empties the text boxes, selects each combo's first entry and unchecks every
    ''' allergen. It leaves the ReadOnly and disabled states from SetAllergenReadOnly in place, so a
    ''' caller that needs an editable form also calls SetAllergenEditMode.
    ''' </summary>
    Private Sub ClearAllergenForm()

        _allergenEditId = 0

        btnSaveAllergen.Text = "Insert data"
        btnSaveAllergen.Visible = True

        txtAllergenProduct.Clear()
        txtAllergenSupplier.Clear()
        txtAllergenControlMeasures.Clear()
        txtAllergenNotes.Clear()

        ' The Count guards keep the SelectedIndex = 0 assignments from throwing when a list is
        ' empty.
        If cmbAllergenItemType.Items.Count > 0 Then
            cmbAllergenItemType.SelectedIndex = 0
        End If

        If cmbCrossContactRisk.Items.Count > 0 Then
            cmbCrossContactRisk.SelectedIndex = 0
        End If

        If cmbAllergenStatus.Items.Count > 0 Then
            cmbAllergenStatus.SelectedIndex = 0
        End If

        For index As Integer = 0 To clbAllergens.Items.Count - 1
            clbAllergens.SetItemChecked(index, False)
        Next

        txtAllergenProduct.Focus()

    End Sub


    ''' <summary>
    ''' Closing discards any unsaved input and leaves insert mode as the state for the next time the
    ''' panel opens.
    ''' </summary>
    Private Sub btnCloseAllergen_Click(sender As Object, e As EventArgs) Handles btnCloseAllergen.Click

        ClearAllergenForm()

        allergen_product_panel.Visible = False

    End Sub
    Private Sub LoadAllergenProducts()

        Try

            Dim typeFilter As String =
            cmbAllergenTypeFilter.Text.Trim()

            Dim riskFilter As String =
            cmbAllergenRiskFilter.Text.Trim()

            Dim statusFilter As String =
            cmbAllergenStatusFilter.Text.Trim()

            Dim searchText As String =
            txtAllergenSearch.Text.Trim()

            If typeFilter = "All" Then typeFilter = ""
            If riskFilter = "All" Then riskFilter = ""
            If statusFilter = "All" Then statusFilter = ""

            Using conn As New MySqlConnection(
        Module1.GetConnectionString())

                conn.Open()

                ' The text search uses an EXISTS subquery on a second alias rather than a
                ' condition on i. A match on one allergen therefore still leaves the full allergen
                ' list in the concatenated column.
                Dim sql As String

                If Module1.IsLocalDatabase Then

                    ' Local mode lists only rows with user_id 0. The LEFT JOIN keeps products that
                    ' have no item rows. GROUP_CONCAT joins the allergen names alphabetically, for
                    ' example Eggs, Milk, Soy, and IFNULL turns the NULL of a product with no
                    ' items into None.
                    sql =
                "SELECT
                        p.id,
                        p.product_material,
                        p.item_type,
                        p.supplier_source,

                        IFNULL(
                            GROUP_CONCAT(
                                i.allergen_name
                                ORDER BY i.allergen_name
                                SEPARATOR ', '
                            ),
                            'None'
                        ) AS allergens,

                        p.cross_contact_risk,
                        p.control_measures,
                        p.notes,
                        p.status,
                        p.created_at

                     FROM haccp_allergen_products p

                     LEFT JOIN haccp_allergen_product_items i
                        ON i.allergen_product_id = p.id

                     WHERE p.user_id = 0

                       AND (
                            @type = ''
                            OR p.item_type = @type
                       )

                       AND (
                            @risk = ''
                            OR p.cross_contact_risk = @risk
                       )

                       AND (
                            @status = ''
                            OR p.status = @status
                       )

                       AND (
                            @search = ''
                            OR p.product_material LIKE @like
                            OR IFNULL(p.supplier_source,'') LIKE @like
                            OR IFNULL(p.control_measures,'') LIKE @like
                            OR IFNULL(p.notes,'') LIKE @like
                            OR EXISTS
                            (
                                SELECT 1
                                FROM haccp_allergen_product_items ai
                                WHERE ai.allergen_product_id = p.id
                                  AND ai.allergen_name LIKE @like
                            )
                       )

                     GROUP BY
                        p.id,
                        p.product_material,
                        p.item_type,
                        p.supplier_source,
                        p.cross_contact_risk,
                        p.control_measures,
                        p.notes,
                        p.status,
                        p.created_at

                     ORDER BY p.id DESC"

                Else

                    ' Shared mode lists rows owned by the logged-in user or by any user in the
                    ' same group. The INNER JOIN to users drops rows whose user_id has no users
                    ' row, including rows with user_id 0.
                    sql =
                "SELECT
                        p.id,
                        p.product_material,
                        p.item_type,
                        p.supplier_source,

                        IFNULL(
                            GROUP_CONCAT(
                                i.allergen_name
                                ORDER BY i.allergen_name
                                SEPARATOR ', '
                            ),
                            'None'
                        ) AS allergens,

                        p.cross_contact_risk,
                        p.control_measures,
                        p.notes,
                        p.status,
                        p.created_at

                     FROM haccp_allergen_products p

                     INNER JOIN users u
                        ON u.id = p.user_id

                     LEFT JOIN haccp_allergen_product_items i
                        ON i.allergen_product_id = p.id

                     WHERE
                        (
                            p.user_id = @uid
                            OR u.group_id = @gid
                        )

                       AND (
                            @type = ''
                            OR p.item_type = @type
                       )

                       AND (
                            @risk = ''
                            OR p.cross_contact_risk = @risk
                       )

                       AND (
                            @status = ''
                            OR p.status = @status
                       )

                       AND (
                            @search = ''
                            OR p.product_material LIKE @like
                            OR IFNULL(p.supplier_source,'') LIKE @like
                            OR IFNULL(p.control_measures,'') LIKE @like
                            OR IFNULL(p.notes,'') LIKE @like
                            OR EXISTS
                            (
                                SELECT 1
                                FROM haccp_allergen_product_items ai
                                WHERE ai.allergen_product_id = p.id
                                  AND ai.allergen_name LIKE @like
                            )
                       )

                     GROUP BY
                        p.id,
                        p.product_material,
                        p.item_type,
                        p.supplier_source,
                        p.cross_contact_risk,
                        p.control_measures,
                        p.notes,
                        p.status,
                        p.created_at

                     ORDER BY p.id DESC"

                End If

                ' @uid and @gid appear only in the shared-mode statement, so they are added only
                ' there. The filter and search parameters appear in both statements.
                Using cmd As New MySqlCommand(sql, conn)

                    If Not Module1.IsLocalDatabase Then

                        cmd.Parameters.AddWithValue(
                    "@uid",
                    Module1.LoggedInUserID)

                        cmd.Parameters.AddWithValue(
                    "@gid",
                    Module1.LoggedInGroupID)

                    End If

                    cmd.Parameters.AddWithValue(
                "@type",
                typeFilter)

                    cmd.Parameters.AddWithValue(
                "@risk",
                riskFilter)

                    cmd.Parameters.AddWithValue(
                "@status",
                statusFilter)

                    cmd.Parameters.AddWithValue(
                "@search",
                searchText)

                    ' @search decides whether text search applies at all, and @like is the
                    ' pattern. Typing mil gives '%mil%', which matches anywhere in the product,
                    ' supplier, control measures, notes or any allergen name. Percent and
                    ' underscore typed by the user keep their LIKE wildcard meaning.
                    cmd.Parameters.AddWithValue(
                "@like",
                "%" & searchText & "%")

                    Dim dt As New DataTable()

                    Using da As New MySqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using

                    ' Binding a new DataTable replaces the grid's rows and columns. The print
                    ' routine, the PDF export and the double-click handler all read from the grid,
                    ' and the double-click relies on the id column from this query.
                    Guna2DataGridViewAllergens.DataSource = dt

                End Using

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error loading allergen records:" &
            Environment.NewLine &
            ex.Message,
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Each filter change reruns the full query with all current filter values, not just the one
    ''' that changed.
    ''' </summary>
    Private Sub cmbAllergenTypeFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAllergenTypeFilter.SelectedIndexChanged
        LoadAllergenProducts()
    End Sub

    Private Sub cmbAllergenRiskFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAllergenRiskFilter.SelectedIndexChanged
        LoadAllergenProducts()
    End Sub

    Private Sub cmbAllergenStatusFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAllergenStatusFilter.SelectedIndexChanged
        LoadAllergenProducts()
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so each character typed or deleted causes one database query.
    ''' </summary>
    Private Sub txtAllergenSearch_TextChanged(sender As Object, e As EventArgs) Handles txtAllergenSearch.TextChanged
        LoadAllergenProducts()
    End Sub

    ''' <summary>
    ''' Double-clicks on the header row have RowIndex -1 and are ignored. Any data row opens its
    ''' record in the form through the value of its id column.
    ''' </summary>
    Private Sub Guna2DataGridViewAllergens_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Guna2DataGridViewAllergens.CellDoubleClick

        If e.RowIndex < 0 Then Exit Sub

        Dim productId As Integer =
        CInt(
            Guna2DataGridViewAllergens.Rows(e.RowIndex).Cells("id").Value
        )

        LoadAllergenForEdit(productId)

    End Sub

    ''' <summary>
    ''' Loads one record into the form for viewing or editing. The form is cleared first, so if the
    ''' record is not found or lies outside the current user's or group's scope, the method returns
    ''' in insert mode without showing the panel. The main row fills the fields, the item rows then
    ''' check the matching allergens, and finally Inactive records open read-only while others open
    ''' editable.
    ''' </summary>
    Private Sub LoadAllergenForEdit(productId As Integer)

        Try

            ClearAllergenForm()

            Using conn As New MySqlConnection(
        Module1.GetConnectionString())

                conn.Open()

                Dim sqlMain As String

                If Module1.IsLocalDatabase Then

                    sqlMain =
                "SELECT p.*
                     FROM haccp_allergen_products p
                     WHERE p.id = @id
                       AND p.user_id = 0
                     LIMIT 1"

                Else

                    sqlMain =
                "SELECT p.*
                     FROM haccp_allergen_products p
                     INNER JOIN users u
                        ON u.id = p.user_id
                     WHERE p.id = @id
                       AND (
                            p.user_id = @uid
                            OR u.group_id = @gid
                       )
                     LIMIT 1"

                End If

                Using cmd As New MySqlCommand(sqlMain, conn)

                    cmd.Parameters.AddWithValue(
                "@id",
                productId)

                    If Not Module1.IsLocalDatabase Then

                        cmd.Parameters.AddWithValue(
                    "@uid",
                    Module1.LoggedInUserID)

                        cmd.Parameters.AddWithValue(
                    "@gid",
                    Module1.LoggedInGroupID)

                    End If

                    ' The early exit on no row happens before _allergenEditId is set, so a failed
                    ' lookup cannot turn the next save into an update.
                    Using dr As MySqlDataReader =
                cmd.ExecuteReader()

                        If dr.Read() = False Then
                            Exit Sub
                        End If

                        _allergenEditId = productId

                        txtAllergenProduct.Text =
                    dr("product_material").ToString()

                        cmbAllergenItemType.Text =
                    dr("item_type").ToString()

                        txtAllergenSupplier.Text =
                    If(IsDBNull(dr("supplier_source")),
                    "",
                    dr("supplier_source").ToString())

                        cmbCrossContactRisk.Text =
                    dr("cross_contact_risk").ToString()

                        txtAllergenControlMeasures.Text =
                    If(IsDBNull(dr("control_measures")),
                    "",
                    dr("control_measures").ToString())

                        txtAllergenNotes.Text =
                    If(IsDBNull(dr("notes")),
                    "",
                    dr("notes").ToString())

                        cmbAllergenStatus.Text =
                    dr("status").ToString()

                    End Using

                End Using

                ' Allergen rows are read only after the first reader has been disposed, because a
                ' MySqlConnection allows one open reader at a time.
                Dim sqlItems As String =
            "SELECT allergen_name
                 FROM haccp_allergen_product_items
                 WHERE allergen_product_id = @id"

                Using cmd As New MySqlCommand(sqlItems, conn)

                    cmd.Parameters.AddWithValue(
                "@id",
                productId)

                    Using dr As MySqlDataReader =
                cmd.ExecuteReader()

                        While dr.Read()

                            Dim allergen As String =
                        dr("allergen_name").ToString()

                            ' Linear search of the fixed list with a case-insensitive match, and
                            ' Exit For stops at the first hit. A stored name that matches no entry
                            ' checks nothing.
                            For i As Integer = 0 To clbAllergens.Items.Count - 1

                                If clbAllergens.Items(i).ToString().Equals(
                            allergen, StringComparison.OrdinalIgnoreCase) Then

                                    clbAllergens.SetItemChecked(i, True)
                                    Exit For

                                End If

                            Next

                        End While

                    End Using

                End Using

            End Using

            ' The button label changes here, but the save handler goes by _allergenEditId, not by
            ' this text.
            btnSaveAllergen.Text = "Update data"

            ' Inactive records are shown with every input locked and the save button hidden, so
            ' they cannot be saved from this panel. Other records open with every field editable.
            If cmbAllergenStatus.Text.Equals("Inactive", StringComparison.OrdinalIgnoreCase) Then

                SetAllergenReadOnly()

            Else

                SetAllergenEditMode()

            End If

            allergen_product_panel.Visible = True
            allergen_product_panel.BringToFront()

        Catch ex As Exception

            MessageBox.Show(
            "Error loading allergen record:" & Environment.NewLine &
            ex.Message,
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Undoes SetAllergenReadOnly control by control. Both methods touch the same set of controls,
    ''' so a control added to one needs the matching line in the other.
    ''' </summary>
    Private Sub SetAllergenEditMode()

        txtAllergenProduct.ReadOnly = False
        cmbAllergenItemType.Enabled = True

        txtAllergenSupplier.ReadOnly = False
        clbAllergens.Enabled = True

        cmbCrossContactRisk.Enabled = True

        txtAllergenControlMeasures.ReadOnly = False
        txtAllergenNotes.ReadOnly = False

        cmbAllergenStatus.Enabled = True

        btnSaveAllergen.Visible = True
        btnSaveAllergen.Enabled = True

    End Sub
    ''' <summary>
    ''' Writes the form back to the record in _allergenEditId. The main row update, the delete of
    ''' all its old allergen rows and the insert of the currently checked ones run in one
    ''' transaction, so either the stored allergen set becomes what was checked at save time or
    ''' nothing changes. On success the grid reloads and the panel closes.
    ''' </summary>
    Private Sub UpdateAllergenRecord()

        ' Guards against a call with no loaded record. btnSaveAllergen_Click calls this only when
        ' the id is positive.
        If _allergenEditId <= 0 Then Exit Sub

        Try

            Dim productName As String =
            txtAllergenProduct.Text.Trim()

            Dim itemType As String =
            cmbAllergenItemType.Text.Trim()

            Dim supplier As String =
            txtAllergenSupplier.Text.Trim()

            Dim risk As String =
            cmbCrossContactRisk.Text.Trim()

            Dim controlMeasures As String =
            txtAllergenControlMeasures.Text.Trim()

            Dim notes As String =
            txtAllergenNotes.Text.Trim()

            Dim status As String =
            cmbAllergenStatus.Text.Trim()

            If productName = "" Then

                MessageBox.Show(
                "Product / Material is required.",
                "Allergen Management",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)

                Exit Sub

            End If

            Using conn As New MySqlConnection(
        Module1.GetConnectionString())

                conn.Open()

                Using tx = conn.BeginTransaction()

                    Try

                        Dim sqlMain As String

                        ' Local mode limits the update to rows with user_id 0. Shared mode uses
                        ' MySQL's multi-table UPDATE so the users join applies the same
                        ' user-or-group rule as the list query. updated_at takes the database
                        ' server's clock.
                        If Module1.IsLocalDatabase Then

                            sqlMain =
                        "UPDATE haccp_allergen_products
                             SET
                                product_material = @product,
                                item_type = @type,
                                supplier_source = @supplier,
                                cross_contact_risk = @risk,
                                control_measures = @measures,
                                notes = @notes,
                                status = @status,
                                updated_at = NOW()
                             WHERE id = @id
                               AND user_id = 0"

                        Else

                            sqlMain =
                        "UPDATE haccp_allergen_products p
                             INNER JOIN users u
                                ON u.id = p.user_id
                             SET
                                p.product_material = @product,
                                p.item_type = @type,
                                p.supplier_source = @supplier,
                                p.cross_contact_risk = @risk,
                                p.control_measures = @measures,
                                p.notes = @notes,
                                p.status = @status,
                                p.updated_at = NOW()
                             WHERE p.id = @id
                               AND (
                                    p.user_id = @uid
                                    OR u.group_id = @gid
                               )"

                        End If

                        Using cmd As New MySqlCommand(sqlMain, conn, tx)

                            cmd.Parameters.AddWithValue("@product", productName)
                            cmd.Parameters.AddWithValue("@type", itemType)

                            cmd.Parameters.AddWithValue(
                        "@supplier",
                        If(supplier = "", CType(DBNull.Value, Object), supplier))

                            cmd.Parameters.AddWithValue("@risk", risk)

                            cmd.Parameters.AddWithValue(
                        "@measures",
                        If(controlMeasures = "", CType(DBNull.Value, Object), controlMeasures))

                            cmd.Parameters.AddWithValue(
                        "@notes",
                        If(notes = "", CType(DBNull.Value, Object), notes))

                            cmd.Parameters.AddWithValue("@status", status)
                            ' @id comes from the field, not from the grid, so the row updated is
                            ' the one LoadAllergenForEdit loaded even if the grid has been
                            ' reloaded since.
                            cmd.Parameters.AddWithValue("@id", _allergenEditId)

                            If Not Module1.IsLocalDatabase Then
                                cmd.Parameters.AddWithValue("@uid", Module1.LoggedInUserID)
                                cmd.Parameters.AddWithValue("@gid", Module1.LoggedInGroupID)
                            End If

                            cmd.ExecuteNonQuery()

                        End Using

                        ' DELETE OLD ALLERGENS
                        Dim sqlDelete As String =
                        "DELETE FROM haccp_allergen_product_items
                         WHERE allergen_product_id = @id"

                        ' Deleting every item row and then reinserting the checked ones replaces
                        ' the set as a whole. A record that had Eggs and Milk and is saved with
                        ' Milk and Soy checked ends with exactly those two rows.
                        Using cmd As New MySqlCommand(sqlDelete, conn, tx)

                            cmd.Parameters.AddWithValue("@id", _allergenEditId)
                            cmd.ExecuteNonQuery()

                        End Using

                        ' INSERT NEW ALLERGENS
                        Dim sqlItem As String =
                        "INSERT INTO haccp_allergen_product_items
                        (
                            allergen_product_id,
                            allergen_name
                        )
                        VALUES
                        (
                            @id,
                            @allergen
                        )"

                        For Each allergen In clbAllergens.CheckedItems

                            Using cmdItem As New MySqlCommand(sqlItem, conn, tx)

                                cmdItem.Parameters.AddWithValue("@id", _allergenEditId)
                                cmdItem.Parameters.AddWithValue("@allergen", allergen.ToString())

                                cmdItem.ExecuteNonQuery()

                            End Using

                        Next

                        tx.Commit()

                    Catch

                        tx.Rollback()
                        Throw

                    End Try

                End Using

            End Using

            MessageBox.Show(
            "Allergen record updated successfully.",
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information)

            ' The panel is hidden after an update, whereas after an insert it stays open and
            ' cleared for the next entry.
            LoadAllergenProducts()

            ClearAllergenForm()

            allergen_product_panel.Visible = False

        Catch ex As Exception

            MessageBox.Show(
            "Error updating allergen record:" & Environment.NewLine &
            ex.Message,
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Locks every input and hides the save button, for records whose status is Inactive.
    ''' ClearAllergenForm restores the button's visibility and SetAllergenEditMode restores
    ''' editability.
    ''' </summary>
    Private Sub SetAllergenReadOnly()

        txtAllergenProduct.ReadOnly = True
        cmbAllergenItemType.Enabled = False

        txtAllergenSupplier.ReadOnly = True
        clbAllergens.Enabled = False

        cmbCrossContactRisk.Enabled = False

        txtAllergenControlMeasures.ReadOnly = True
        txtAllergenNotes.ReadOnly = True

        cmbAllergenStatus.Enabled = False

        btnSaveAllergen.Visible = False

    End Sub
    ''' <summary>
    ''' Opens an empty form for a new record. SetAllergenEditMode is needed because
    ''' ClearAllergenForm does not re-enable fields that were locked when an Inactive record was
    ''' last viewed.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click

        SetAllergenEditMode()

        ClearAllergenForm()

        allergen_product_panel.Visible = True
        allergen_product_panel.BringToFront()

    End Sub

    ''' <summary>
    ''' Opens a maximised print preview of the grid's current rows. The Rows.Count check stops on an
    ''' empty grid, and PrintPage draws the pages starting at _allergenPrintRow.
    ''' </summary>
    Private Sub btnPrintAllergens_Click(sender As Object, e As EventArgs) Handles btnPrintAllergens.Click

        Try

            If Guna2DataGridViewAllergens.Rows.Count = 0 Then

                MessageBox.Show(
                "There is no data to print.",
                "Allergen Management",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

                Exit Sub

            End If

            _allergenPrintRow = 0

            ' Landscape orientation and the margins, given in hundredths of an inch as left,
            ' right, top, bottom, define the MarginBounds that PrintPage lays everything out
            ' within.
            pdAllergens.DefaultPageSettings.Landscape = True

            pdAllergens.DefaultPageSettings.Margins =
            New Printing.Margins(30, 30, 35, 35)

            Using ppvAllergens As New PrintPreviewDialog()

                ppvAllergens.Document = pdAllergens
                ppvAllergens.WindowState = FormWindowState.Maximized

                ' ShowDialog makes the preview render the document, which raises BeginPrint and
                ' then PrintPage once per page.
                ppvAllergens.ShowDialog()

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Print error:" & Environment.NewLine &
            ex.Message,
            "Allergen Management",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Runs at the start of every rendering, including the preview and a print sent from the
    ''' preview window, so each run starts from the first row rather than where the previous run
    ''' ended.
    ''' </summary>
    Private Sub pdAllergens_BeginPrint(sender As Object, e As PrintEventArgs) Handles pdAllergens.BeginPrint
        _allergenPrintRow = 0
    End Sub

    ''' <summary>
    ''' Draws one page: the title, the print time, a gray header row of the visible grid columns,
    ''' then as many whole data rows as fit. Setting e.HasMorePages to True and returning makes the
    ''' print system call this again for another page, which resumes at _allergenPrintRow and
    ''' repeats the title and header.
    ''' </summary>
    Private Sub pdAllergens_PrintPage(sender As Object, e As PrintPageEventArgs) Handles pdAllergens.PrintPage

        Dim dgv As DataGridView = Guna2DataGridViewAllergens
        Dim g As Graphics = e.Graphics

        ' Fonts and the StringFormat are created for each page and disposed in the Finally block,
        ' which also runs on the early returns.
        Dim titleFont As New System.Drawing.Font("Arial", 16, FontStyle.Bold)
        Dim textFont As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim headerFont As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim cellFont As New System.Drawing.Font("Arial", 7, FontStyle.Regular)

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        ' EllipsisWord cuts text that overflows its cell box at a word boundary and adds an
        ' ellipsis.
        sf.Trimming = StringTrimming.EllipsisWord

        Try

            Dim x As Single = e.MarginBounds.Left
            Dim y As Single = e.MarginBounds.Top
            Dim w As Single = e.MarginBounds.Width
            Dim bottom As Single = e.MarginBounds.Bottom

            ' TITLE
            g.DrawString("Allergen Management", titleFont, Brushes.Black, x, y)
            y += 30

            g.DrawString(
            "Printed: " & DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
            textFont,
            Brushes.Black,
            x,
            y)

            y += 25

            ' Only visible grid columns are printed, in column index order.
            Dim columns As New List(Of DataGridViewColumn)

            For Each col As DataGridViewColumn In dgv.Columns
                If col.Visible Then
                    columns.Add(col)
                End If
            Next

            ' With no visible columns nothing more is drawn, and the page ends after the title and
            ' time.
            If columns.Count = 0 Then
                e.HasMorePages = False
                Exit Sub
            End If

            Dim totalVisibleWidth As Single = 0

            For Each col As DataGridViewColumn In columns
                totalVisibleWidth += col.Width
            Next

            ' Page width is shared out in proportion to on-screen widths. For example, visible
            ' columns of 100, 200 and 100 pixels with a margin width of 1000 get 250, 500 and 250.
            ' The dictionary is keyed by column index so the header and row loops can look widths
            ' up by col.Index.
            Dim colWidths As New Dictionary(Of Integer, Single)

            For Each col As DataGridViewColumn In columns
                colWidths(col.Index) =
                w * (col.Width / totalVisibleWidth)
            Next

            ' The header row has a fixed height of 35, while data rows use dynamicHeight instead.
            Dim rowHeight As Single = 35
            Dim colX As Single
            Dim cellWidth As Single
            Dim r As RectangleF

            colX = x

            For Each col As DataGridViewColumn In columns

                cellWidth = colWidths(col.Index)

                r = New RectangleF(colX, y, cellWidth, rowHeight)

                g.FillRectangle(Brushes.LightGray, r)

                g.DrawRectangle(
                Pens.Black,
                r.X,
                r.Y,
                r.Width,
                r.Height)

                g.DrawString(
                col.HeaderText.Replace("_", " "),
                headerFont,
                Brushes.Black,
                New RectangleF(
                    r.X + 3,
                    r.Y + 3,
                    r.Width - 6,
                    r.Height - 6
                ),
                sf)

                colX += cellWidth

            Next

            y += rowHeight

            Dim rowsTop As Single = y

            ' The loop continues through the grid's rows across PrintPage calls. IsNewRow skips
            ' the blank entry row a grid shows when adding rows is allowed.
            While _allergenPrintRow < dgv.Rows.Count

                Dim row As DataGridViewRow =
                dgv.Rows(_allergenPrintRow)

                If row.IsNewRow Then

                    _allergenPrintRow += 1
                    Continue While

                End If

                ' Rows are at least 24 high. Each cell is measured at its column width minus 8,
                ' never below 20, and the tallest result plus 8 sets the row height, so a cell
                ' measuring 31 high makes the row 39.
                Dim dynamicHeight As Single = 24

                For Each col As DataGridViewColumn In columns

                    ' Null and DBNull print as empty, and DateTime values print as day.month.year
                    ' without the time. The drawing loop below repeats the same conversion.
                    Dim txt As String = ""
                    Dim val As Object = row.Cells(col.Index).Value

                    If val IsNot Nothing AndAlso
                   val IsNot DBNull.Value Then

                        If TypeOf val Is DateTime Then
                            txt = CDate(val).ToString("dd.MM.yyyy")
                        Else
                            txt = val.ToString()
                        End If

                    End If

                    Dim size As SizeF =
                    g.MeasureString(
                        txt,
                        cellFont,
                        CInt(
                            Math.Max(
                                20,
                                colWidths(col.Index) - 8
                            )
                        )
                    )

                    If size.Height + 8 > dynamicHeight Then
                        dynamicHeight = size.Height + 8
                    End If

                Next

                ' The fit test uses the height of the tallest cell in the row. A row is drawn whole on
                ' this page or moved whole to the next, never split across pages. A row taller than
                ' the space below the header is drawn cut off at the bottom margin.
                If y + dynamicHeight > bottom AndAlso y > rowsTop Then

                    e.HasMorePages = True
                    Return

                End If

                If y + dynamicHeight > bottom Then
                    dynamicHeight = bottom - y
                End If

                colX = x

                For Each col As DataGridViewColumn In columns

                    cellWidth = colWidths(col.Index)

                    r = New RectangleF(
                    colX,
                    y,
                    cellWidth,
                    dynamicHeight)

                    g.DrawRectangle(
                    Pens.Black,
                    r.X,
                    r.Y,
                    r.Width,
                    r.Height)

                    Dim txt As String = ""
                    Dim val As Object = row.Cells(col.Index).Value

                    If val IsNot Nothing AndAlso
                   val IsNot DBNull.Value Then

                        If TypeOf val Is DateTime Then
                            txt = CDate(val).ToString("dd.MM.yyyy")
                        Else
                            txt = val.ToString()
                        End If

                    End If

                    g.DrawString(
                    txt,
                    cellFont,
                    Brushes.Black,
                    New RectangleF(
                        r.X + 3,
                        r.Y + 3,
                        r.Width - 6,
                        r.Height - 6
                    ),
                    sf)

                    colX += cellWidth

                Next

                ' The counter advances only after a row is drawn, so a row deferred by the fit
                ' test is the first one drawn on the next page.
                y += dynamicHeight
                _allergenPrintRow += 1

            End While

            ' Every remaining row has been drawn, so this is the last page.
            e.HasMorePages = False

        Finally
            titleFont.Dispose()
            textFont.Dispose()
            headerFont.Dispose()
            cellFont.Dispose()
            sf.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid's current rows to a landscape A4 PDF chosen through a save dialog, using
    ''' the same visible-column, null and date rules as the print routine. The table lets iTextSharp
    ''' lay out rows across as many pages as needed, so no paging logic is kept here.
    ''' </summary>
    Private Sub btnExportAllergensPDF_Click(sender As Object, e As EventArgs) Handles btnExportAllergensPDF.Click

        Try

            Dim dgv As DataGridView = Guna2DataGridViewAllergens

            If dgv Is Nothing OrElse dgv.Rows.Count = 0 Then

                MessageBox.Show(
                "There is no data to export.",
                "Export PDF",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

                Exit Sub

            End If

            Using sfd As New SaveFileDialog()

                sfd.Filter = "PDF files (*.pdf)|*.pdf"
                ' The default name carries the export time with hyphens and an underscore instead
                ' of colons, which are not valid in Windows file names.
                sfd.FileName =
                "Allergen_Management_" &
                DateTime.Now.ToString("yyyy-MM-dd_HH-mm") &
                ".pdf"

                If sfd.ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If

                ' Margins are 25 points on each side of an A4 page rotated to landscape.
                Dim pdfDoc As New iTextSharp.text.Document(
                iTextSharp.text.PageSize.A4.Rotate(),
                25, 25, 25, 25)

                Using fs As New FileStream(
                sfd.FileName,
                FileMode.Create,
                FileAccess.Write,
                FileShare.None)

                    ' GetInstance binds the document to the file stream. Content is added between
                    ' Open and Close, and Close finishes the file before the Using disposes the
                    ' stream.
                    PdfWriter.GetInstance(pdfDoc, fs)
                    pdfDoc.Open()

                    Dim titleFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    16,
                    iTextSharp.text.Font.BOLD)

                    Dim textFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    8,
                    iTextSharp.text.Font.NORMAL)

                    Dim headerFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    8,
                    iTextSharp.text.Font.BOLD)

                    Dim cellFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    7,
                    iTextSharp.text.Font.NORMAL)

                    Dim title As New Paragraph(
                    "Allergen Management",
                    titleFont)

                    title.Alignment = Element.ALIGN_CENTER
                    title.SpacingAfter = 8
                    pdfDoc.Add(title)

                    Dim info As New Paragraph(
                    "Exported: " &
                    DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                    textFont)

                    info.SpacingAfter = 10
                    pdfDoc.Add(info)

                    Dim columns As New List(Of DataGridViewColumn)

                    For Each col As DataGridViewColumn In dgv.Columns
                        If col.Visible Then
                            columns.Add(col)
                        End If
                    Next

                    ' With no visible columns, the file keeps only the title and export time, and
                    ' no success message is shown.
                    If columns.Count = 0 Then

                        pdfDoc.Close()
                        Exit Sub

                    End If

                    Dim pdfTable As New PdfPTable(columns.Count)
                    pdfTable.WidthPercentage = 100
                    ' HeaderRows = 1 marks the first table row as a header that iTextSharp repeats
                    ' at the top of each page.
                    pdfTable.HeaderRows = 1

                    ' SetWidths takes relative widths, so on-screen pixel widths carry over as
                    ' proportions of the full table width. The floor of 20 keeps a very narrow
                    ' column from collapsing.
                    Dim widths(columns.Count - 1) As Single

                    For i As Integer = 0 To columns.Count - 1
                        widths(i) = Math.Max(
                        20,
                        columns(i).Width)
                    Next

                    pdfTable.SetWidths(widths)

                    For Each col As DataGridViewColumn In columns

                        Dim cell As New PdfPCell(
                        New Phrase(
                            col.HeaderText.Replace("_", " "),
                            headerFont))

                        cell.BackgroundColor =
                        New BaseColor(230, 230, 230)

                        cell.HorizontalAlignment =
                        Element.ALIGN_LEFT

                        cell.VerticalAlignment =
                        Element.ALIGN_MIDDLE

                        cell.Padding = 5

                        pdfTable.AddCell(cell)

                    Next

                    ' Every grid row except the new-row placeholder becomes one table row, with
                    ' one cell per visible column in the same order as the header cells.
                    For Each row As DataGridViewRow In dgv.Rows

                        If row.IsNewRow Then
                            Continue For
                        End If

                        For Each col As DataGridViewColumn In columns

                            Dim cellTextValue As String = ""

                            Dim cellValue As Object =
                            row.Cells(col.Index).Value

                            If cellValue IsNot Nothing AndAlso
                           cellValue IsNot DBNull.Value Then

                                If TypeOf cellValue Is DateTime Then
                                    cellTextValue =
                                    CDate(cellValue).ToString("dd.MM.yyyy")
                                Else
                                    cellTextValue =
                                    cellValue.ToString()
                                End If

                            End If

                            Dim cell As New PdfPCell(
                            New Phrase(
                                cellTextValue,
                                cellFont))

                            cell.HorizontalAlignment =
                            Element.ALIGN_LEFT

                            cell.VerticalAlignment =
                            Element.ALIGN_TOP

                            cell.Padding = 4

                            pdfTable.AddCell(cell)

                        Next

                    Next

                    pdfDoc.Add(pdfTable)
                    pdfDoc.Close()

                End Using

                ' Reached only after the document has been closed and the stream released, so the
                ' file named in the message is complete.
                MessageBox.Show(
                "PDF exported successfully." &
                Environment.NewLine &
                Environment.NewLine &
                sfd.FileName,
                "Export PDF",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error exporting PDF:" &
            Environment.NewLine &
            ex.Message,
            "Export PDF",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

End Class
