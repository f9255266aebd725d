' Lists `water_analysis` documents of one document type as a column of `UCHACCP_control` rows in
' `flpRows`, one row per `doc_name` at its highest version. The list is built either from active
' rows (not archived, not disabled) or from disabled rows. `CurrentDocumentType` feeds the `@dt`
' parameter of every list query, and `IsLocalDatabase` picks whether rows are those with `user_id`
' 0 or those of users in `LoggedInGroupID`. The caption of `Guna2Button3` holds the view state,
' and `RefreshData`, the toggle handlers and the `btnrefresh` state follow it. Each row opens an
' `Archive` dialog whose `DocumentDeleted` event reloads the list, and the add button opens
' `WaterAnalisisNew`, whose `ImportFinished` event reloads through `btnrefresh`.
Imports Guna.UI2.WinForms
Imports MySql.Data.MySqlClient

Public Class HACCPfrm

    ''' <summary>
    ''' Matched against `water_analysis.document_type`; `Load` quietly skips loading when it is
    ''' blank, while `LoadData` shows a message instead.
    ''' </summary>
    Public Property CurrentDocumentType As String
    Public Property DocType As String
    ''' <summary>
    ''' Copied into `lbltitle` at `Load`; the add-document handlers pick `WaterAnalisisNew` panels
    ''' by comparing that label text.
    ''' </summary>
    Public Property TitleText As String
    Private ucImport As WaterAnalisisNew
    Private _groupKey As String
    Private _showDisabledOnly As Boolean = False

    'Metoda za ažuriranje naziva dokumenta bez dupliciranja subtitles
    Public Sub SetDocumentType(title As String)
        ' Sets the label now and also `TitleText`, so a later `Load` shows this title rather than
        ' an older one.
        lbltitle.Text = title
        TitleText = title
    End Sub

    Private Sub HACCPfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title is applied even when no type is set; the return below then leaves the list
        ' empty without the message `LoadData` would show.
        lbltitle.Text = TitleText

        If String.IsNullOrWhiteSpace(CurrentDocumentType) Then
            Return
        End If

        LoadData()
    End Sub

    Public Sub RefreshData()
        ' Reloads the list on show: the disabled list in the disabled view, else the active list. It
        ' calls LoadData itself, since a click on the refresh button does nothing while Archive's modal
        ' dialog has this form disabled (Mono).
        If Guna2Button3.Text = "Show active document" Then novi_test(CurrentDocumentType, True) Else LoadData()
    End Sub

    Public Sub LoadData()
        ' The only blank-type guard that tells the user; `LoadDataInternal` and `novi_test` take
        ' the type as given.
        If String.IsNullOrWhiteSpace(CurrentDocumentType) Then
            MessageBox.Show("CurrentDocumentType not set!")
            Return
        End If

        LoadDataInternal(CurrentDocumentType)
    End Sub

    ''' <summary>
    ''' Handler for each row's `OpenArchive` event: builds a new `Archive` for the row's group and
    ''' type, owned by this form, and shows it modally.
    ''' </summary>
    Private Sub Row_OpenArchive(groupKey As String, docType As String)
        Dim frm As New Archive(Me, groupKey, docType)

        ' Subscribed on each new `Archive`, so one dialog has one subscription; the type it passes
        ' is ignored and the view currently shown is reloaded.
        AddHandler frm.DocumentDeleted, Sub(dt As String)
                                            RefreshData()
                                        End Sub

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds `flpRows` with the active list: for each `doc_name` of this type, the row at the
    ''' highest `doc_version` among rows neither archived nor disabled. The two branches differ only
    ''' in how ownership is filtered.
    ''' </summary>
    Private Sub LoadDataInternal(docType As String)
        ' Local database: rows are those with `user_id` 0, and the group id is not used.
        If IsLocalDatabase Then
            ' Postavke FlowLayoutPanel
            flpRows.FlowDirection = FlowDirection.TopDown
            flpRows.WrapContents = False
            flpRows.AutoScroll = True
            ' Layout is suspended while rows are added so the panel lays out once at
            ' `ResumeLayout`; if a query throws, `ResumeLayout` is not reached.
            flpRows.SuspendLayout()
            ' Old rows are removed before any query runs, so an empty result leaves an empty
            ' panel.
            flpRows.Controls.Clear()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                ' Provjera postojanja zapisa
                Dim skipPresenceCheck = IsLocalDatabase ' u Local WH, skip group_id
                ' Counts rows of this owner and type, comparing the type trimmed and lowercased on
                ' both sides.
                Using countCmd As New MySqlCommand("SELECT COUNT(*) 
     FROM water_analysis wa
     LEFT JOIN users u ON u.id = wa.user_id
     WHERE " & If(skipPresenceCheck, "wa.user_id = 0", "u.group_id = @gid") & "
       AND TRIM(LOWER(wa.document_type)) = TRIM(LOWER(@dt))", con)
                    If Not skipPresenceCheck Then
                        countCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If
                    countCmd.Parameters.AddWithValue("@dt", docType)
                    Dim RecordExistPresence As Integer = Convert.ToInt32(countCmd.ExecuteScalar())
                End Using

                ' Dohvat glavnog select qury
                Dim query As String = "
SELECT wa.id, wa.doc_name, wa.sample_date, wa.priority, wa.file_name, wa.notes, wa.operator,
       wa.status, wa.doc_version, wa.created_at
FROM water_analysis wa
LEFT JOIN users u ON u.id = wa.user_id
JOIN (
    SELECT wa2.doc_name, MAX(wa2.doc_version) AS maxver
    FROM water_analysis wa2
    LEFT JOIN users u2 ON u2.id = wa2.user_id
    WHERE " & If(skipPresenceCheck, "wa2.user_id = 0", "u2.group_id = @gid") & "
      AND wa2.document_type = @dt
      AND IFNULL(wa2.is_archived,0)=0
      AND IFNULL(wa2.is_disabled,0)=0
    GROUP BY wa2.doc_name
) x ON x.doc_name = wa.doc_name AND x.maxver = wa.doc_version
WHERE " & If(skipPresenceCheck, "wa.user_id = 0", "u.group_id = @gid") & "
  AND wa.document_type = @dt
  AND IFNULL(wa.is_archived,0)=0
  AND IFNULL(wa.is_disabled,0)=0
ORDER BY wa.created_at DESC, wa.id DESC
"
                ' The derived table `x` finds, per `doc_name`, the highest `doc_version` among
                ' this owner's active rows of this type, and joining it back keeps only rows at
                ' that version. Example: versions 1, 2 and 3 of one name with 3 archived give
                ' `maxver` 2, so version 2 is listed. Two rows sharing a name and its top version
                ' would both be listed. Newest `created_at` comes first, with the higher id first
                ' on a tie.
                Using cmd As New MySqlCommand(query, con)
                    If Not skipPresenceCheck Then
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If
                    cmd.Parameters.AddWithValue("@dt", docType)

                    Using reader = cmd.ExecuteReader()
                        While reader.Read()
                            ' One control per result row: fixed 60-pixel height, width 25 pixels
                            ' less than the panel's client width at load time, and a 10-pixel gap
                            ' below.
                            Dim uc As New UCHACCP_control()

                            uc.AutoSize = False
                            uc.Height = 60
                            uc.Width = flpRows.ClientSize.Width - 25
                            uc.Margin = New Padding(0, 0, 0, 10)

                            uc.RecordId = CType(reader("id"), Integer)
                            uc.DocumentType = docType
                            ' `GroupKey` is the `doc_name`, the same key the query groups versions
                            ' by.
                            uc.GroupKey = reader("doc_name").ToString()

                            uc.lblDocName.Text = reader("doc_name").ToString()
                            ' Shown as day.month.year and 24-hour time; a NULL `created_at` would
                            ' make `Convert.ToDateTime` throw.
                            uc.lblRecordDate.Text = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")
                            uc.lblStatus.Text = reader("status").ToString()
                            uc.lblPriority.Text = reader("priority").ToString()
                            uc.lblOperater.Text = reader("operator").ToString()
                            ' NULL and empty file names both display as "No file".
                            uc.lblFile.Text = If(IsDBNull(reader("file_name")) OrElse reader("file_name").ToString() = "", "No file", reader("file_name").ToString())

                            ' Handlers go onto freshly built controls on every rebuild, so each
                            ' row carries one subscription.
                            AddHandler uc.OpenArchive, AddressOf Row_OpenArchive

                            flpRows.Controls.Add(uc)
                            ' Set inside the loop, so the button is re-enabled only when at least
                            ' one row was read; an empty result leaves its state as it was.
                            btnrefresh.Enabled = True
                        End While
                    End Using
                End Using
            End Using

            flpRows.ResumeLayout(True)
        Else ' Local DB ended
            ' Postavke FlowLayoutPanel
            flpRows.FlowDirection = FlowDirection.TopDown
            flpRows.WrapContents = False
            flpRows.AutoScroll = True
            flpRows.SuspendLayout()
            flpRows.Controls.Clear()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                ' Provjera postojanja zapisa
                Using countCmd As New MySqlCommand("SELECT COUNT(*) 
             FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id = @gid
               AND TRIM(LOWER(wa.document_type)) = TRIM(LOWER(@dt))", con)
                    countCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    countCmd.Parameters.AddWithValue("@dt", docType)
                    Dim RecordExistPresence As Integer = Convert.ToInt32(countCmd.ExecuteScalar())
                End Using

                ' Dohvat glavnog select qury
                Dim query As String = "
SELECT wa.id, wa.doc_name, wa.sample_date, wa.priority, wa.file_name, wa.notes, wa.operator,
       wa.status, wa.doc_version, wa.created_at
FROM water_analysis wa
JOIN users u ON u.id = wa.user_id
JOIN (
    SELECT wa2.doc_name, MAX(wa2.doc_version) AS maxver
    FROM water_analysis wa2
    JOIN users u2 ON u2.id = wa2.user_id
    WHERE u2.group_id = @gid
      AND wa2.document_type = @dt
      AND IFNULL(wa2.is_archived,0)=0
      AND IFNULL(wa2.is_disabled,0)=0
    GROUP BY wa2.doc_name
) x ON x.doc_name = wa.doc_name AND x.maxver = wa.doc_version
WHERE u.group_id = @gid
  AND wa.document_type = @dt
  AND IFNULL(wa.is_archived,0)=0
  AND IFNULL(wa.is_disabled,0)=0
ORDER BY wa.created_at DESC, wa.id DESC
"
                ' Same latest-version selection as the local branch, with the group filter in both
                ' the derived table and the outer query, so versions from other groups cannot
                ' raise `maxver`.
                Using cmd As New MySqlCommand(query, con)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dt", docType)

                    Using reader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim uc As New UCHACCP_control()

                            uc.AutoSize = False
                            uc.Height = 60
                            uc.Width = flpRows.ClientSize.Width - 25
                            uc.Margin = New Padding(0, 0, 0, 10)

                            uc.RecordId = CType(reader("id"), Integer)
                            uc.DocumentType = docType
                            uc.GroupKey = reader("doc_name").ToString()

                            uc.lblDocName.Text = reader("doc_name").ToString()
                            uc.lblRecordDate.Text = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")
                            uc.lblStatus.Text = reader("status").ToString()
                            uc.lblPriority.Text = reader("priority").ToString()
                            uc.lblOperater.Text = reader("operator").ToString()
                            uc.lblFile.Text = If(IsDBNull(reader("file_name")) OrElse reader("file_name").ToString() = "", "No file", reader("file_name").ToString())

                            AddHandler uc.OpenArchive, AddressOf Row_OpenArchive

                            flpRows.Controls.Add(uc)
                            btnrefresh.Enabled = True
                        End While
                    End Using
                End Using
            End Using

            flpRows.ResumeLayout(True)
        End If
    End Sub

    'Enable manual refresh
    Private Sub UC_ImportFinished(sender As Object, e As EventArgs)
        ' The reload goes through `btnrefresh`'s `Click` handler, which disables the button around
        ' `LoadData` and rebuilds the active list.
        btnrefresh.PerformClick()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Picks `WaterAnalisisNew` panels by the exact title text; a title matching none of the four
    ''' leaves the form unopened. Unlike `Guna2Button2_Click_2`, it does not subscribe to
    ''' `ImportFinished`, so an import started here does not reload this list.
    ''' </summary>
    Private Sub AddNewAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If lbltitle.Text = "HACCP Plan" Then
            ' `WaterAnalisisNew` is used through its default instance, which is shown before its
            ' panel visibility is set.
            WaterAnalisisNew.Show()
            WaterAnalisisNew.haccp_plan_panel.Visible = True
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            WaterAnalisisNew.hacpp_record_panel.Visible = False
            Exit Sub
        ElseIf lbltitle.Text = "HACCP Records" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = True
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            Exit Sub
        ElseIf lbltitle.Text = "Operating License" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = True
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = True
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            MsgBox("ok")
            Exit Sub
        ElseIf lbltitle.Text = "Health Permit" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = False
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = True
            MsgBox("ok")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' `True` when the highest `is_disabled` among the logged-in user's rows with this type and
    ''' `doc_name` is 1; no matching rows gives NULL, which `IFNULL` turns into 0 and so `False`.
    ''' </summary>
    Private Function IsGroupDisabled() As Boolean
        Using con As New MySqlConnection(GetConnectionString())
            con.Open()
            Using cmd As New MySqlCommand("SELECT IFNULL(MAX(is_disabled),0)
             FROM water_analysis
             WHERE user_id=@uid AND document_type=@dt AND doc_name=@dn", con)

                cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                cmd.Parameters.AddWithValue("@dt", _DocType)
                cmd.Parameters.AddWithValue("@dn", _groupKey)
                Return Convert.ToInt32(cmd.ExecuteScalar()) = 1
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same view toggle as `Guna2Button3_Click`, but this method has no `Handles` clause.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs)
        If Guna2Button3.Text = "Show disabled document" Then
            novi_test(CurrentDocumentType, True)
            Guna2Button3.Text = "Show active document"
            btnrefresh.Enabled = False
        ElseIf Guna2Button3.Text = "Show active document" Then 'ukini show disabled
            LoadDataInternal(CurrentDocumentType)
            btnrefresh.Enabled = True
            Guna2Button3.Text = "Show disabled document"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds `flpRows` with the disabled list: per `doc_name`, the highest `doc_version` among
    ''' disabled rows of this type, with no archive filter. Example: a name with version 1 disabled
    ''' and version 2 active appears here at version 1 and in the active list at version 2.
    ''' </summary>
    Private Sub novi_test(docType As String, showDisabled As Boolean)
        If IsLocalDatabase Then
            flpRows.FlowDirection = FlowDirection.TopDown
            flpRows.WrapContents = False
            flpRows.AutoScroll = True
            flpRows.SuspendLayout()
            flpRows.Controls.Clear()

            ' Trimmed and lowercased before binding, so a `Nothing` `docType` throws here; the
            ' count query compares this value as bound, while the main query wraps it in
            ' `TRIM(LOWER())` again.
            Dim typeTrimmed = docType.Trim().ToLower()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                ' Provjera postojanja zapisa
                Using countCmd As New MySqlCommand("SELECT COUNT(*) 
     FROM water_analysis
     WHERE user_id = 0
       AND TRIM(LOWER(document_type))=@dt", con)
                    countCmd.Parameters.AddWithValue("@dt", typeTrimmed)
                    Dim recordExists = Convert.ToInt32(countCmd.ExecuteScalar())
                End Using

                ' Dohvat glavnog select qury
                Dim query As String = "
SELECT wa.id, wa.doc_name, wa.sample_date, wa.priority, wa.file_name, wa.notes, wa.operator,
       wa.status, wa.doc_version, wa.created_at
FROM water_analysis wa
JOIN (
    SELECT wa2.doc_name, MAX(wa2.doc_version) AS maxver
    FROM water_analysis wa2
    WHERE wa2.user_id = 0
      AND TRIM(LOWER(wa2.document_type)) = TRIM(LOWER(@dt))
      AND IFNULL(wa2.is_disabled,0)=1
    GROUP BY wa2.doc_name
) x ON x.doc_name = wa.doc_name AND x.maxver = wa.doc_version
WHERE wa.user_id = 0
  AND TRIM(LOWER(wa.document_type)) = TRIM(LOWER(@dt))
  AND IFNULL(wa.is_disabled,0)=1
ORDER BY wa.created_at DESC, wa.id DESC
"

                ' Both the derived table and the outer query ignore case and surrounding spaces in
                ' the type and treat NULL `is_disabled` as 0, so only rows with `is_disabled` = 1
                ' count toward `maxver`.
                Using cmd As New MySqlCommand(query, con)
                    cmd.Parameters.AddWithValue("@dt", typeTrimmed)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim uc As New UCHACCP_control()
                            uc.AutoSize = False
                            uc.Height = 60
                            uc.Width = flpRows.ClientSize.Width - 25
                            uc.Margin = New Padding(0, 0, 0, 10)

                            uc.RecordId = Convert.ToInt32(reader("id"))
                            uc.DocumentType = docType
                            uc.GroupKey = reader("doc_name").ToString()
                            uc.lblDocName.Text = reader("doc_name").ToString()
                            uc.lblRecordDate.Text = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")

                            Dim ver = If(IsDBNull(reader("doc_version")), 0, Convert.ToInt32(reader("doc_version")))

                            ' With `showDisabled`, the stored status is replaced by "Disabled" and
                            ' the row panel is filled PeachPuff; otherwise the stored status is
                            ' shown.
                            If showDisabled Then
                                uc.lblStatus.Text = "Disabled"
                                uc.Guna2Panel1.FillColor = Color.PeachPuff
                            Else
                                uc.lblStatus.Text = reader("status").ToString()
                            End If
                            uc.lblPriority.Text = reader("priority").ToString()
                            uc.lblOperater.Text = reader("operator").ToString()
                            uc.lblFile.Text = If(IsDBNull(reader("file_name")) OrElse reader("file_name").ToString() = "", "No file", reader("file_name").ToString())

                            AddHandler uc.OpenArchive, AddressOf Row_OpenArchive

                            ' Unlike `LoadDataInternal`, this loop leaves `btnrefresh` alone; the
                            ' toggle handlers set it.
                            flpRows.Controls.Add(uc)
                        End While
                    End Using
                End Using

            End Using
            flpRows.ResumeLayout(True)
        Else

            ' Shared database: the same disabled-list query, limited to users of `LoggedInGroupID`
            ' through the `users` join.
            flpRows.FlowDirection = FlowDirection.TopDown
            flpRows.WrapContents = False
            flpRows.AutoScroll = True
            flpRows.SuspendLayout()
            flpRows.Controls.Clear()

            Dim typeTrimmed = docType.Trim().ToLower()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                ' Provjera postojanja zapisa
                Using countCmd As New MySqlCommand("SELECT COUNT(*) 
             FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id=@gid
               AND TRIM(LOWER(wa.document_type))=@dt", con)
                    countCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    countCmd.Parameters.AddWithValue("@dt", typeTrimmed)
                    Dim recordExists = Convert.ToInt32(countCmd.ExecuteScalar())
                End Using

                ' Dohvat glavnog select qury
                Dim query As String = "
SELECT wa.id, wa.doc_name, wa.sample_date, wa.priority, wa.file_name, wa.notes, wa.operator,
       wa.status, wa.doc_version, wa.created_at
FROM water_analysis wa
JOIN users u ON u.id = wa.user_id
JOIN (
    SELECT wa2.doc_name, MAX(wa2.doc_version) AS maxver
    FROM water_analysis wa2
    JOIN users u2 ON u2.id = wa2.user_id
    WHERE u2.group_id=@gid
      AND TRIM(LOWER(wa2.document_type)) = TRIM(LOWER(@dt))
      AND IFNULL(wa2.is_disabled,0)=1
    GROUP BY wa2.doc_name
) x ON x.doc_name = wa.doc_name AND x.maxver = wa.doc_version
WHERE u.group_id=@gid
  AND TRIM(LOWER(wa.document_type)) = TRIM(LOWER(@dt))
  AND IFNULL(wa.is_disabled,0)=1
ORDER BY wa.created_at DESC, wa.id DESC
"
                Using cmd As New MySqlCommand(query, con)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dt", typeTrimmed)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim uc As New UCHACCP_control()
                            uc.AutoSize = False
                            uc.Height = 60
                            uc.Width = flpRows.ClientSize.Width - 25
                            uc.Margin = New Padding(0, 0, 0, 10)

                            uc.RecordId = Convert.ToInt32(reader("id"))
                            uc.DocumentType = docType
                            uc.GroupKey = reader("doc_name").ToString()
                            uc.lblDocName.Text = reader("doc_name").ToString()
                            uc.lblRecordDate.Text = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")

                            Dim ver = If(IsDBNull(reader("doc_version")), 0, Convert.ToInt32(reader("doc_version")))

                            If showDisabled Then
                                uc.lblStatus.Text = "Disabled"
                                uc.Guna2Panel1.FillColor = Color.PeachPuff
                            Else
                                uc.lblStatus.Text = reader("status").ToString()
                            End If

                            uc.lblPriority.Text = reader("priority").ToString()
                            uc.lblOperater.Text = reader("operator").ToString()
                            uc.lblFile.Text = If(IsDBNull(reader("file_name")) OrElse reader("file_name").ToString() = "", "No file", reader("file_name").ToString())

                            AddHandler uc.OpenArchive, AddressOf Row_OpenArchive

                            flpRows.Controls.Add(uc)
                        End While
                    End Using
                End Using
            End Using
            flpRows.ResumeLayout(True)
        End If
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Surrounding spaces are dropped, so text of only spaces shows every row.
        Dim searchText As String = txtSearch.Text.Trim()
        ApplySearch(searchText)
    End Sub

    ''' <summary>
    ''' Filters the rows already in `flpRows` without querying, using a case-insensitive substring
    ''' match on the document name. Rows built by a later reload start visible and unhighlighted
    ''' until the search text changes again.
    ''' </summary>
    Private Sub ApplySearch(searchText As String)
        For Each ctrl As Control In flpRows.Controls
            Dim ucControl As UCHACCP_control = TryCast(ctrl, UCHACCP_control)
            ' Controls that are not row controls are left as they are.
            If ucControl Is Nothing Then
                Continue For
            End If

            ' The highlight is cleared first, so a row matched by an earlier search loses its
            ' colour when it no longer matches or the box is emptied.
            ucControl.BackColor = Color.White
            If searchText = "" Then
                ucControl.Visible = True
                Continue For
            End If

            If ucControl.lblDocName.Text.ToLower().Contains(searchText.ToLower()) Then
                ucControl.Visible = True
                ' Matching rows stay visible and get a pale yellow background.
                ucControl.BackColor = Color.FromArgb(255, 255, 200)
            Else
                ucControl.Visible = False
            End If
        Next
    End Sub

    Private Sub lbltitle_Click(sender As Object, e As EventArgs) Handles lbltitle.Click
    End Sub

    Private Sub Guna2Button2_Click_1(sender As Object, e As EventArgs)
    End Sub

    Private Sub Guna2Button2_Click_2(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        ' Each finished import goes through the refresh button. The default instance is a new one
        ' after every Close, so the subscription is made on the instance about to be shown.
        RemoveHandler WaterAnalisisNew.ImportFinished, AddressOf UC_ImportFinished
        AddHandler WaterAnalisisNew.ImportFinished, AddressOf UC_ImportFinished
        ' The exact title text picks the panels; any other title opens nothing, though the
        ' subscription made above stays in place.
        If lbltitle.Text = "HACCP Plan" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.haccp_plan_panel.Visible = True
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            WaterAnalisisNew.hacpp_record_panel.Visible = False
            Exit Sub
        ElseIf lbltitle.Text = "HACCP Records" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = True
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            Exit Sub
        ElseIf lbltitle.Text = "Operating License" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = True
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = True
            WaterAnalisisNew.haccp_health_permin_panel.Visible = False
            MsgBox("ok")
            Exit Sub
        ElseIf lbltitle.Text = "Health Permit" Then
            WaterAnalisisNew.Show()
            WaterAnalisisNew.hacpp_record_panel.Visible = False
            WaterAnalisisNew.haccp_plan_panel.Visible = False
            WaterAnalisisNew.haccp_operating_license_panel.Visible = False
            WaterAnalisisNew.haccp_health_permin_panel.Visible = True
            MsgBox("ok")
            Exit Sub
        End If
    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        ' From the active view, it builds the disabled list, flips the caption and disables
        ' `btnrefresh`, so a manual refresh cannot put the active list back under a "Show active
        ' document" caption. From the disabled view, it does the reverse.
        If Guna2Button3.Text = "Show disabled document" Then
            novi_test(CurrentDocumentType, True)
            Guna2Button3.Text = "Show active document"
            btnrefresh.Enabled = False
        ElseIf Guna2Button3.Text = "Show active document" Then 'ukini show disabled
            ' Calls `LoadDataInternal` directly, skipping the blank-type message in `LoadData`.
            LoadDataInternal(CurrentDocumentType)
            btnrefresh.Enabled = True
            Guna2Button3.Text = "Show disabled document"
        End If
    End Sub

    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles btnrefresh.Click
        ' The button stays disabled for the whole synchronous reload; if `LoadData` throws, the
        ' line that re-enables it is not reached.
        btnrefresh.Enabled = False
        LoadData()
        btnrefresh.Enabled = True
    End Sub
End Class
