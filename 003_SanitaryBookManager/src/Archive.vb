' Manages the versions of one water-analysis document, chosen by a document name and a document
' type, in the water_analysis table. Every query runs in one of two scopes: rows with user_id 0
' when IsLocalDatabase is set, or rows whose owner belongs to LoggedInGroupID otherwise. On load,
' LoadActive and LoadArchived fill the header and the archive list. Upload, disable and delete
' each change rows and then call both loaders again so the screen matches the table.
' CheckIfDisabled, called from both loaders, locks the upload, disable and open buttons once any
' row of the document is flagged disabled.
Imports MySql.Data.MySqlClient

''' <summary>
''' Form bound to one (_groupKey, _docType) pair for its whole life; both values are fixed by the
''' constructor and feed every query's doc_name and document_type parameters.
''' </summary>
Public Class Archive
    ''' <summary>
    ''' Matched against water_analysis.doc_name in every query and used as the visible name in
    ''' titles and messages.
    ''' </summary>
    Private _groupKey As String
    ''' <summary>
    ''' Matched against water_analysis.document_type in every query.
    ''' </summary>
    Private _docType As String
    ''' <summary>
    ''' Id of the newest non-archived row, set by the server branch of LoadActive and by the open
    ''' handler; 0 means no active row was found.
    ''' </summary>
    Private _activeId As Integer = 0
    Private _activeTempPath As String = ""
    ''' <summary>
    ''' Raised after a successful delete with the document type, just before the form closes.
    ''' </summary>
    Public Event DocumentDeleted(docType As String)
    ''' <summary>
    ''' With this overload _parentForm stays Nothing, so the disable handler skips its parent
    ''' refresh.
    ''' </summary>
    Public Sub New(groupKey As String, docType As String)
        InitializeComponent()
        _groupKey = groupKey
        _docType = docType
    End Sub
    ''' <summary>
    ''' Optional owner whose RefreshData is called after the document is disabled.
    ''' </summary>
    Private _parentForm As HACCPfrm

    ''' <summary>
    ''' Overload used when the owning HACCPfrm must refresh its own view after a disable.
    ''' </summary>
    Public Sub New(parentForm As HACCPfrm,
                   groupKey As String,
                   docType As String)

        InitializeComponent()
        _parentForm = parentForm
        _groupKey = groupKey
        _docType = docType
    End Sub
    ''' <summary>
    ''' The header first gets a plain placeholder; in server mode LoadActive replaces it with the
    ''' version text, in local mode it keeps this text.
    ''' </summary>
    Private Sub Archive_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblActiveDocTitle.Text =
        $"Active document: {_groupKey}"

        ' LoadActive must come first because LoadArchived rebuilds the list that the search box
        ' later filters.
        LoadActive()
        LoadArchived()
    End Sub

    ''' <summary>
    ''' Fills the header from the newest non-archived row in server mode; in local mode it only
    ''' reads the disabled state and sets the panel and buttons.
    ''' </summary>
    Private Sub LoadActive()
        ' Local mode repeats the CheckIfDisabled logic inline: any row of this document with
        ' is_disabled 1 counts as disabled.
        If IsLocalDatabase Then
            Dim isDisabled As Boolean = False

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim sql =
                "SELECT COUNT(*)
                 FROM water_analysis
                 WHERE user_id = 0
                   AND document_type=@dt
                   AND doc_name=@dn
                   AND IFNULL(is_disabled,0)=1"

                Using cmd As New MySqlCommand(sql, con)

                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@dn", _groupKey)

                    isDisabled =
                    Convert.ToInt32(
                        cmd.ExecuteScalar()
                    ) > 0

                End Using

            End Using

            ' The disabled panel shows and the three action buttons turn off together, so a
            ' disabled document can't take new uploads, be disabled again or be opened as active.
            pnlDisabled.Visible = isDisabled

            Guna2Button4.Enabled = Not isDisabled
            Guna2Button3.Enabled = Not isDisabled
            Guna2Button1.Enabled = Not isDisabled


        Else


            ' Reset before the query so that when no row matches, _activeId is 0 rather than a
            ' stale id.
            _activeId = 0

            Using con As New MySqlConnection(GetConnectionString())

                con.Open()

                ' Picks one row: highest version first (NULL read as 0), then latest created_at,
                ' then highest id as the final tie-break, so the result is deterministic even for
                ' duplicate versions.
                Dim sql$ =
            "SELECT wa.id, wa.doc_name,
                    IFNULL(wa.doc_version, 0) AS ver,
                    wa.created_at,
                    wa.valid_until
             FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id=@gid
               AND wa.document_type=@dt
               AND wa.doc_name=@name
               AND wa.is_archived=0
             ORDER BY ver DESC, wa.created_at DESC, wa.id DESC
             LIMIT 1"

                Using cmd As New MySqlCommand(sql, con)

                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@name", _groupKey)

                    Using r As MySqlDataReader = cmd.ExecuteReader()

                        If r.Read() Then

                            ' Kept so other handlers can address the same row without a new
                            ' lookup.
                            _activeId = CInt(r("id"))

                            Dim ver As Integer =
                Convert.ToInt32(r("ver"))

                            Dim validAtText = ""

                            If Not IsDBNull(r("valid_until")) Then

                                Dim validAt As Date =
                    CDate(r("valid_until"))

                                ' Whole-day difference ignoring time of day; valid_until 10 days
                                ' after today gives 10, yesterday gives -1, so expired documents
                                ' show a negative count.
                                Dim days As Integer =
                    (validAt.Date - Date.Today).Days

                                validAtText =
                    $" | {days} days left"

                            End If

                            ' Example: name "Well A", version 3 and 12 days left gives "Well A
                            ' (v1.0.3) | 12 days left"; without valid_until the suffix is empty.
                            lblActiveDocTitle.Text =
                $"{_groupKey}  (v1.0.{ver}){validAtText}"

                        Else
                            lblActiveDocTitle.Text =
                $"{_groupKey}  (No active document)"
                        End If

                    End Using

                End Using

            End Using

            ' Re-reads the disabled flag so the buttons reflect it in server mode too.
            CheckIfDisabled()
            FlowLayoutArchive.ResumeLayout()

        End If


    End Sub
    ''' <summary>
    ''' Rebuilds the archive list with one UC_OldHaccpDoc per archived row of this document, in the
    ''' active scope.
    ''' </summary>
    Private Sub LoadArchived()
        If IsLocalDatabase Then

            ' Layout is suspended while the list is cleared and refilled so the panel lays out
            ' once at ResumeLayout rather than once per added control.
            FlowLayoutArchive.SuspendLayout()
            FlowLayoutArchive.Controls.Clear()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()
                ' Only rows with is_archived 1 are listed, so the current active version never
                ' appears here.
                Dim sql =
                "SELECT wa.id, wa.doc_version, wa.created_at
                 FROM water_analysis wa
                 WHERE wa.user_id = 0
                   AND wa.document_type=@dt 
                   AND wa.doc_name=@name 
                   AND wa.is_archived=1
                 ORDER BY wa.doc_version DESC, wa.created_at DESC, wa.id DESC"

                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@name", _groupKey)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        ' Rows arrive highest version first, but each control is moved to index 0,
                        ' which reverses the order: for versions 3, 2, 1 the list ends as 1, 2, 3,
                        ' oldest first.
                        While reader.Read()
                            Dim uc As New UC_OldHaccpDoc
                            Dim recordId As Integer = CInt(reader("id"))
                            uc.RecordId = recordId
                            Dim ver As Integer = CInt(reader("doc_version"))
                            ' Shown as day.month.year and 24-hour time, e.g. 07.03.2024 14:05.
                            Dim rawDate As String = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")
                            uc.lblTitle.Text = $"{_groupKey} (v1.0.{ver})"
                            uc.lblDate.Text = rawDate

                            ' Each card's open request comes back with its RecordId and opens that
                            ' exact row.
                            AddHandler uc.OpenRequested, AddressOf OpenSpecificVersion
                            FlowLayoutArchive.Controls.Add(uc)
                            FlowLayoutArchive.Controls.SetChildIndex(uc, 0)
                        End While
                    End Using
                End Using
            End Using
            ' Run after the list is built so the disabled panel and buttons match the current
            ' table state.
            CheckIfDisabled()

            FlowLayoutArchive.ResumeLayout(True)


        Else

            ' Same as the local branch, but rows are scoped to users of LoggedInGroupID through
            ' the users join.
            FlowLayoutArchive.SuspendLayout()
            FlowLayoutArchive.Controls.Clear()

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()
                Dim sql$ =
                "SELECT wa.id, wa.doc_version, wa.created_at
                 FROM water_analysis wa
                 JOIN users u ON u.id = wa.user_id
                 WHERE u.group_id=@gid 
                   AND wa.document_type=@dt 
                   AND wa.doc_name=@name 
                   AND wa.is_archived=1
                 ORDER BY wa.doc_version DESC, wa.created_at DESC, wa.id DESC"

                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@name", _groupKey)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        While reader.Read()
                            Dim uc As New UC_OldHaccpDoc
                            Dim recordId As Integer = CInt(reader("id"))
                            uc.RecordId = recordId
                            Dim ver As Integer = CInt(reader("doc_version"))
                            Dim rawDate As String = Convert.ToDateTime(reader("created_at")).ToString("dd.MM.yyyy HH:mm")
                            uc.lblTitle.Text = $"{_groupKey} (v1.0.{ver})"
                            uc.lblDate.Text = rawDate

                            AddHandler uc.OpenRequested, AddressOf OpenSpecificVersion
                            FlowLayoutArchive.Controls.Add(uc)
                            FlowLayoutArchive.Controls.SetChildIndex(uc, 0)
                        End While
                    End Using
                End Using
            End Using
            CheckIfDisabled()

            FlowLayoutArchive.ResumeLayout(True)

        End If

    End Sub
    ''' <summary>
    ''' Opens the given row of water_analysis modally; the archive list stays as it was while the
    ''' viewer is open.
    ''' </summary>
    Private Sub OpenSpecificVersion(recordId As Integer)
        Dim v As New frmResultViewer(recordId, "water_analysis")
        v.ShowDialog()
    End Sub

    ''' <summary>
    ''' Upload handler: stores the chosen file as a new active version, inside one transaction that
    ''' also archives every previous active row.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click

        Using ofd As New OpenFileDialog()
            ' Accepts PDF and JPEG/PNG images only; the extension later becomes file_type.
            ofd.Filter = "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png"

            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim fi As New IO.FileInfo(ofd.FileName)

            ' Limit is 15 × 1024 × 1024 = 15,728,640 bytes; larger files are refused before being
            ' read into memory.
            If fi.Length > 15 * 1024 * 1024 Then
                MessageBox.Show(
                "File must be max 15 MB",
                "File",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
                )
                Return
            End If

            Dim fileBytes =
            IO.File.ReadAllBytes(ofd.FileName)

            Dim fileName = fi.Name
            ' Extension without its dot, lower-cased: ".PDF" becomes "pdf".
            Dim fileType = fi.Extension.Replace(".", "").ToLower()
            ' CInt can't overflow here because the size check above caps the length at 15 MB.
            Dim fileSize = CInt(fi.Length)

            Try

                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()

                    ' Version lookup, archiving and insert share this transaction so a failure in
                    ' any step leaves the table unchanged.
                    Using tx = conn.BeginTransaction()

                        Try

                            ' Starts at 1 and is replaced by MAX+1 below; COALESCE makes an empty
                            ' document give 0 + 1 = 1.
                            Dim newVer As Integer = 1

                            If IsLocalDatabase Then

                                ' Counts every row of the document, archived and disabled
                                ' included, so a new upload never reuses an old version number.
                                Dim sqlVer =
                                "SELECT COALESCE(MAX(doc_version),0)
                                 FROM water_analysis
                                 WHERE user_id = 0
                                   AND document_type = @dt
                                   AND doc_name = @name"

                                Using cmd As New MySqlCommand(
                                    sqlVer, conn, tx)

                                    cmd.Parameters.AddWithValue("@dt", _docType)
                                    cmd.Parameters.AddWithValue("@name", _groupKey)

                                    ' Example: existing versions 1, 2 and 3 give MAX 3, so the new
                                    ' row gets version 4 and shows as v1.0.4.
                                    newVer =
                                    Convert.ToInt32(
                                        cmd.ExecuteScalar()
                                    ) + 1

                                End Using

                            Else

                                Dim sqlVer =
                                "SELECT COALESCE(MAX(wa.doc_version),0)
                                 FROM water_analysis wa
                                 INNER JOIN users u
                                    ON u.id = wa.user_id
                                 WHERE u.group_id = @gid
                                   AND wa.document_type = @dt
                                   AND wa.doc_name = @name"

                                Using cmd As New MySqlCommand(
                                    sqlVer, conn, tx)

                                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                                    cmd.Parameters.AddWithValue("@dt", _docType)
                                    cmd.Parameters.AddWithValue("@name", _groupKey)

                                    newVer =
                                    Convert.ToInt32(
                                        cmd.ExecuteScalar()
                                    ) + 1

                                End Using

                            End If

                            ' Archives the current active rows before the insert, so afterwards
                            ' exactly the new row has is_archived 0 and archived_at records when
                            ' the others were replaced.
                            If IsLocalDatabase Then

                                Dim sqlArchOld =
                                "UPDATE water_analysis
                                 SET is_archived = 1,
                                     archived_at = NOW()
                                 WHERE user_id = 0
                                   AND document_type = @dt
                                   AND doc_name = @name
                                   AND IFNULL(is_archived,0) = 0"

                                Using cmd As New MySqlCommand(
                                    sqlArchOld, conn, tx)

                                    cmd.Parameters.AddWithValue("@dt", _docType)
                                    cmd.Parameters.AddWithValue("@name", _groupKey)
                                    cmd.ExecuteNonQuery()
                                End Using

                            Else

                                ' MySQL multi-table UPDATE: the users join only narrows the rows
                                ' to the group; only water_analysis columns are set.
                                Dim sqlArchOld =
                                "UPDATE water_analysis wa
                                 INNER JOIN users u
                                    ON u.id = wa.user_id
                                 SET wa.is_archived = 1,
                                     wa.archived_at = NOW()
                                 WHERE u.group_id = @gid
                                   AND wa.document_type = @dt
                                   AND wa.doc_name = @name
                                   AND IFNULL(wa.is_archived,0) = 0"

                                Using cmd As New MySqlCommand(
                                    sqlArchOld, conn, tx)

                                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                                    cmd.Parameters.AddWithValue("@dt", _docType)
                                    cmd.Parameters.AddWithValue("@name", _groupKey)
                                    cmd.ExecuteNonQuery()
                                End Using

                            End If

                            ' Local rows are always owned by user 0, matching every local query's
                            ' user_id = 0 filter; server rows belong to the uploader.
                            Dim uid As Integer

                            If IsLocalDatabase Then
                                uid = 0
                            Else
                                uid = LoggedInUserID
                            End If

                            ' Inserted as active (is_archived 0), with the file bytes stored in
                            ' the row itself, so the viewer needs no file on disk.
                            Dim sqlIns As String =
                            "INSERT INTO water_analysis
                            (
                                user_id,
                                doc_name,
                                document_type,
                                sample_date,

                                status,
                                priority,

                                file_name,
                                file_type,
                                file_size,
                                file_blob,

                                notes,
                                operator,

                                is_archived,
                                doc_version
                            )
                            VALUES
                            (
                                @uid,
                                @doc,
                                @dt,
                                @sample,

                                @status,
                                @prio,

                                @fname,
                                @ftype,
                                @fsize,
                                @fblob,

                                @notes,
                                @op,

                                0,
                                @ver
                            )"

                            Using cmd As New MySqlCommand(
                                sqlIns, conn, tx)

                                cmd.Parameters.AddWithValue("@uid", uid)
                                cmd.Parameters.AddWithValue("@doc", _groupKey)
                                cmd.Parameters.AddWithValue("@dt", _docType)
                                ' Sample date is the upload day, not a date read from the file.
                                cmd.Parameters.AddWithValue(
                                    "@sample",
                                    Date.Today
                                )

                                cmd.Parameters.AddWithValue("@status", "Active")
                                cmd.Parameters.AddWithValue("@prio", "high")

                                cmd.Parameters.AddWithValue("@fname", fileName)
                                cmd.Parameters.AddWithValue("@ftype", fileType)
                                cmd.Parameters.AddWithValue("@fsize", fileSize)

                                ' Explicit LongBlob type so the byte array is sent as binary
                                ' rather than inferred.
                                cmd.Parameters.Add(
                                    "@fblob",
                                    MySqlDbType.LongBlob
                                ).Value = fileBytes

                                cmd.Parameters.AddWithValue("@notes", "")
                                cmd.Parameters.AddWithValue("@op", LoggedInDisplayName)
                                cmd.Parameters.AddWithValue("@ver", newVer)

                                cmd.ExecuteNonQuery()
                            End Using

                            ' Commit only after all three steps succeeded; nothing is visible to
                            ' other connections before this.
                            tx.Commit()

                        Catch
                            ' Any failure rolls back; a rollback error is swallowed so the
                            ' original exception is the one rethrown to the outer handler.
                            Try
                                tx.Rollback()
                            Catch
                            End Try
                            Throw
                        End Try

                    End Using
                End Using

                ' The view is refreshed only on success; after a failure the outer Catch shows the
                ' message and the list stays as it was.
                LoadActive()
                LoadArchived()

                MessageBox.Show(
                "Document updated successfully.",
                "Success",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
                )

            Catch ex As Exception

                MessageBox.Show(
                "Document update error:" &
                Environment.NewLine &
                ex.Message,
                "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
                )

            End Try

        End Using

    End Sub


    Private Sub lblActiveDocTitle_Click(sender As Object, e As EventArgs) Handles lblActiveDocTitle.Click

    End Sub

    ''' <summary>
    ''' Opens the newest row that is neither archived nor disabled, looked up fresh each time rather
    ''' than taken from the header.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click

        Try

            Dim activeId As Integer = 0

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String

                ' Same ordering as LoadActive (version, then created_at, then id), but disabled
                ' rows are also excluded and NULL flags count as 0.
                If IsLocalDatabase Then
                    sql =
                    "SELECT id
                 FROM water_analysis
                 WHERE user_id = 0
                   AND document_type = @dt
                   AND doc_name = @dn
                   AND IFNULL(is_archived,0) = 0
                   AND IFNULL(is_disabled,0) = 0
                 ORDER BY
                   IFNULL(doc_version,0) DESC,
                   created_at DESC,
                   id DESC
                 LIMIT 1"
                Else
                    sql =
                    "SELECT wa.id
                 FROM water_analysis wa
                 INNER JOIN users u
                    ON u.id = wa.user_id
                 WHERE u.group_id = @gid
                   AND wa.document_type = @dt
                   AND wa.doc_name = @dn
                   AND IFNULL(wa.is_archived,0) = 0
                   AND IFNULL(wa.is_disabled,0) = 0
                 ORDER BY
                   IFNULL(wa.doc_version,0) DESC,
                   wa.created_at DESC,
                   wa.id DESC
                 LIMIT 1"
                End If

                Using cmd As New MySqlCommand(sql, conn)

                    ' Only the server query has @gid; local mode is scoped by user_id 0 in the SQL
                    ' text itself.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@dn", _groupKey)

                    Dim result = cmd.ExecuteScalar()

                    ' ExecuteScalar returns Nothing when no row matches; both that and DBNull
                    ' leave activeId at 0.
                    If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                        activeId = Convert.ToInt32(result)
                    End If

                End Using

            End Using

            _activeId = activeId

            ' An id of 0 means no active row exists, e.g. after the document was disabled, which
            ' archives every row.
            If _activeId <= 0 Then

                MessageBox.Show(
                "No active document found." &
                Environment.NewLine &
                Environment.NewLine &
                "Document: " & _groupKey &
                Environment.NewLine &
                "Type: " & _docType,
                "HACCP",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )

                Exit Sub
            End If

            ' Opened with the table name so the viewer reads the row from water_analysis.
            Dim v As New frmResultViewer(
            _activeId,
            "water_analysis"
        )

            v.ShowDialog()

        Catch ex As Exception

            MessageBox.Show(
            "Error opening document:" &
            Environment.NewLine &
            ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    Private Sub Guna2Panel7_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel7.Paint

    End Sub

    ''' <summary>
    ''' Disable handler: archives every row of the document and flags them all disabled, in one
    ''' transaction, after a confirmation.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        If IsLocalDatabase Then

            ' Without both keys the UPDATE filters would have nothing to match on, so the handler
            ' does nothing.
            If String.IsNullOrWhiteSpace(_docType) OrElse
   String.IsNullOrWhiteSpace(_groupKey) Then Exit Sub

            Dim mb = MessageBox.Show(
    "Disable active document? This will archive all versions and remove active document.",
    "Confirm",
    MessageBoxButtons.YesNo,
    MessageBoxIcon.Question)

            If mb <> DialogResult.Yes Then Exit Sub

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Using tx = con.BeginTransaction()

                    ' Archives all rows, already archived ones included, which also refreshes
                    ' their archived_at to now.
                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis
             SET is_archived=1, archived_at=NOW()
             WHERE user_id = 0 AND document_type=@dt AND doc_name=@dn",
                con, tx)

                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    ' Flag set on every row, so CheckIfDisabled's COUNT is greater than 0 from now
                    ' on and the action buttons stay off.
                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis
             SET is_disabled=1
             WHERE user_id = 0 AND document_type=@dt AND doc_name=@dn",
                con, tx)

                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    ' Both updates land together; a failure before this line leaves the rows
                    ' neither archived nor disabled.
                    tx.Commit()
                End Using

            End Using

            ' Only set by the three-argument constructor; the two-argument one skips this refresh.
            If _parentForm IsNot Nothing Then
                _parentForm.RefreshData()
            End If

            ' Reloading shows "No active document" in server mode and locks the buttons through
            ' CheckIfDisabled.
            LoadActive()
            LoadArchived()
        Else
            If String.IsNullOrWhiteSpace(_docType) OrElse
   String.IsNullOrWhiteSpace(_groupKey) Then Exit Sub

            Dim mb = MessageBox.Show(
    "Disable active document? This will archive all versions and remove active document.",
    "Confirm",
    MessageBoxButtons.YesNo,
    MessageBoxIcon.Question)

            If mb <> DialogResult.Yes Then Exit Sub

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Using tx = con.BeginTransaction()

                    ' The users join limits the update to rows owned by members of
                    ' LoggedInGroupID.
                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis wa
                 JOIN users u ON u.id = wa.user_id
                 SET wa.is_archived=1, wa.archived_at=NOW()
                 WHERE u.group_id=@gid AND wa.document_type=@dt AND wa.doc_name=@dn",
                con, tx)

                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis wa
                 JOIN users u ON u.id = wa.user_id
                 SET wa.is_disabled=1
                 WHERE u.group_id=@gid AND wa.document_type=@dt AND wa.doc_name=@dn",
                con, tx)

                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    tx.Commit()
                End Using

            End Using

            If _parentForm IsNot Nothing Then
                _parentForm.RefreshData()
            End If

            LoadActive()
            LoadArchived()
        End If


    End Sub

    ''' <summary>
    ''' Server variant that archives and disables by LoggedInUserID instead of by group, so only the
    ''' current user's rows change.
    ''' </summary>
    Private Sub DisableDocumentGroup()
        If IsLocalDatabase Then

        Else
            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Using tx = con.BeginTransaction()

                    ' Only rows not yet archived are updated, and archived_at is left as it is.
                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis
                 SET is_archived=1
                 WHERE user_id=@uid AND document_type=@dt AND doc_name=@dn AND IFNULL(is_archived,0)=0",
                con, tx)

                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    ' The disabled flag goes on every row of this user for the document, archived
                    ' or not.
                    Using cmd As New MySqlCommand(
                "UPDATE water_analysis
                 SET is_disabled=1
                 WHERE user_id=@uid AND document_type=@dt AND doc_name=@dn",
                con, tx)

                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)

                        cmd.ExecuteNonQuery()
                    End Using

                    tx.Commit()
                End Using

            End Using

            ' Reload after commit so the header and list reflect the new flags.
            LoadActive()
            LoadArchived()
        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click

    End Sub
    ''' <summary>
    ''' Delete handler: after a warning dialog, removes every version of the document in the current
    ''' scope and closes the form.
    ''' </summary>
    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        If IsLocalDatabase Then
            If String.IsNullOrWhiteSpace(_docType) OrElse
   String.IsNullOrWhiteSpace(_groupKey) Then Exit Sub

            ' Example prompt for name "Well A" and type "water": "Well A (water) ?" under the
            ' heading line.
            Dim msg =
    "Do you want to PERMANENTLY delete ALL versions of:" & vbCrLf &
    $"{_groupKey} ({_docType}) ?" & vbCrLf & vbCrLf &
    "This cannot be undone."

            Dim mb = MessageBox.Show(
        msg,
        "Confirm delete",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning)

            If mb <> DialogResult.Yes Then Exit Sub

            Try

                Using con As New MySqlConnection(GetConnectionString())
                    con.Open()

                    ' A single DELETE, so all versions go at once; active, archived and disabled
                    ' rows alike.
                    Dim sql =
            "DELETE FROM water_analysis
             WHERE user_id= 0
               AND document_type=@dt
               AND doc_name=@dn"

                    Using cmd As New MySqlCommand(sql, con)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using

                ' The loaders run before Close, then DocumentDeleted lets the owner react to the
                ' removal of this document type.
                MessageBox.Show("All versions deleted.")
                LoadActive()
                LoadArchived()
                RaiseEvent DocumentDeleted(_docType)
                Me.Close()

            Catch ex As Exception
                ' Errors are shown and the form stays open, so the user can retry.
                MessageBox.Show("Delete error: " & ex.Message)
            End Try
        Else

            If String.IsNullOrWhiteSpace(_docType) OrElse
   String.IsNullOrWhiteSpace(_groupKey) Then Exit Sub

            Dim msg =
    "Do you want to PERMANENTLY delete ALL versions of:" & vbCrLf &
    $"{_groupKey} ({_docType}) ?" & vbCrLf & vbCrLf &
    "This cannot be undone."

            Dim mb = MessageBox.Show(
        msg,
        "Confirm delete",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning)

            If mb <> DialogResult.Yes Then Exit Sub

            Try

                Using con As New MySqlConnection(GetConnectionString())
                    con.Open()

                    ' MySQL multi-table DELETE: naming wa after DELETE removes only water_analysis
                    ' rows; the users rows are only used to match the group.
                    Dim sql =
            "DELETE wa FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id=@gid
               AND wa.document_type=@dt
               AND wa.doc_name=@dn"

                    Using cmd As New MySqlCommand(sql, con)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                        cmd.Parameters.AddWithValue("@dt", _docType)
                        cmd.Parameters.AddWithValue("@dn", _groupKey)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using

                MessageBox.Show("All versions deleted.")
                LoadActive()
                LoadArchived()
                ' Raised only after the DELETE succeeded; a failed delete lands in the Catch and
                ' never reaches this line.
                RaiseEvent DocumentDeleted(_docType)
                Me.Close()

            Catch ex As Exception
                MessageBox.Show("Delete error: " & ex.Message)
            End Try

        End If


    End Sub
    ''' <summary>
    ''' Sets the disabled panel and the upload, disable and open buttons from the table: disabled
    ''' means at least one row of this document in the current scope has is_disabled 1.
    ''' </summary>
    Private Sub CheckIfDisabled()
        ' Local mode counts rows owned by user 0 only.
        If IsLocalDatabase Then
            Dim isDisabled As Boolean = False

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim sql =
                "SELECT COUNT(*)
                 FROM water_analysis
                 WHERE user_id = 0
                   AND document_type=@dt
                   AND doc_name=@dn
                   AND IFNULL(is_disabled,0)=1"

                Using cmd As New MySqlCommand(sql, con)

                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@dn", _groupKey)

                    isDisabled =
                    Convert.ToInt32(
                        cmd.ExecuteScalar()
                    ) > 0

                End Using

            End Using

            pnlDisabled.Visible = isDisabled

            Guna2Button4.Enabled = Not isDisabled
            Guna2Button3.Enabled = Not isDisabled
            Guna2Button1.Enabled = Not isDisabled

        Else
            ' Server mode counts rows owned by any member of LoggedInGroupID.
            Dim isDisabled As Boolean = False

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim sql =
                "SELECT COUNT(*)
                 FROM water_analysis wa
                 JOIN users u ON u.id = wa.user_id
                 WHERE u.group_id=@gid
                   AND wa.document_type=@dt
                   AND wa.doc_name=@dn
                   AND IFNULL(wa.is_disabled,0)=1"

                Using cmd As New MySqlCommand(sql, con)

                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@dt", _docType)
                    cmd.Parameters.AddWithValue("@dn", _groupKey)

                    ' COUNT never returns NULL, so Convert always gets a number; 0 leaves the
                    ' buttons on.
                    isDisabled =
                    Convert.ToInt32(
                        cmd.ExecuteScalar()
                    ) > 0

                End Using

            End Using

            ' Same three buttons as the local branch, so both modes lock the same actions.
            pnlDisabled.Visible = isDisabled

            Guna2Button4.Enabled = Not isDisabled
            Guna2Button3.Enabled = Not isDisabled
            Guna2Button1.Enabled = Not isDisabled


        End If


    End Sub
    ''' <summary>
    ''' Filters the archive cards in place without a database query; cards are hidden, not removed,
    ''' so clearing the search restores them.
    ''' </summary>
    Private Sub ApplySearch(searchText As String)
        For Each ctrl As Control In FlowLayoutArchive.Controls
            Dim uc = TryCast(ctrl, UC_OldHaccpDoc)

            If uc Is Nothing Then Continue For

            ' Every card is first reset to white so the highlight from a previous search doesn't
            ' stay on.
            uc.BackColor = Color.White

            ' Empty text shows every card unhighlighted.
            If searchText = "" Then
                uc.Visible = True
            Else

                ' Case-insensitive substring match on the title; since every title starts with the
                ' same name, the version part decides: "1.0.2" matches v1.0.2 and also v1.0.20.
                If uc.lblTitle.Text.ToLower().Contains(searchText.ToLower()) Then
                    uc.Visible = True
                    ' Matching cards get a light yellow background (RGB 255, 255, 200).
                    uc.BackColor = Color.FromArgb(255, 255, 200)
                Else
                    uc.Visible = False
                End If

            End If

        Next
    End Sub


    ''' <summary>
    ''' The text is trimmed first, so a search of only spaces counts as empty and shows all cards.
    ''' </summary>
    Private Sub txtSearchVersion_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ApplySearch(txtSearch.Text.Trim())
    End Sub

    ''' <summary>
    ''' Closes without raising DocumentDeleted; that event comes only from a successful delete.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Explains why delete is meant for disabled documents: HACCP keeps active documents in the
    ''' database.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("According to HACCP standards, active documents cannot be deleted from the database. " &
               "Only documents that have been disabled can be removed, if the user chooses to do so.",
               MsgBoxStyle.Information, "Dravevex")

    End Sub
End Class
