' Adds or edits one row of haccp_internal_audits through a single form whose mode is fixed by the
' constructor used. On Load the three combo lists are filled, and then the form either sets
' defaults for a new audit or reads the existing row with LoadAudit, which makes the form
' read-only if the stored status is Closed or Cancelled. The save button calls InsertAudit or
' UpdateAudit according to the mode, and UpdateAudit first reads the stored status again through
' IsAuditLocked. Every query branches on IsLocalDatabase: local rows are scoped to user_id 0,
' while remote rows are visible when the logged-in user owns them or when the owner is in the same
' group. A successful save sets DialogResult to OK and closes the form.
Imports MySql.Data.MySqlClient

Public Class frmInternalAudit

    Private _auditId As Integer = 0

    ''' <summary>
    ''' Set only by the constructors. Load uses it to pick the button caption and whether to read a
    ''' row, and the save button uses it to choose between insert and update.
    ''' </summary>
    Private _mode As FormMode = FormMode.Add

    Private Enum FormMode
        Add = 0
        Edit = 1
    End Enum

    Public Sub New()

        InitializeComponent()

        _mode = FormMode.Add
        _auditId = 0

    End Sub

    ''' <summary>
    ''' The id is not checked here. An id that matches no visible row makes LoadAudit show "not
    ''' found" and close the form, and a value of 0 or less is rejected later by UpdateAudit.
    ''' </summary>
    Public Sub New(auditId As Integer)

        InitializeComponent()

        _mode = FormMode.Edit
        _auditId = auditId

    End Sub


    Private Sub frmInternalAudit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbResult.Items.Clear()
        cmbResult.Items.AddRange(New Object() {
        "OK",
        "Minor",
        "Major"
    })

        cmbType.Items.Clear()
        cmbType.Items.AddRange(New Object() {
        "Internal",
        "Follow-up",
        "Verification"
    })

        cbmStatus.Items.Clear()
        cbmStatus.Items.AddRange(New Object() {
        "Open",
        "In Progress",
        "Closed",
        "Cancelled"
    })

        ' New audits start with the current date and time and the first entry of each list, so the
        ' type and result checks in InsertAudit pass unless the user clears those combos.
        If _mode = FormMode.Add Then

            dtpAuditDate.Value = DateTime.Now

            cmbResult.SelectedIndex = 0
            cmbType.SelectedIndex = 0
            cbmStatus.SelectedIndex = 0

            Guna2Button3.Text = "Add Audit"

        Else

            Guna2Button3.Text = "Update Audit"

            ' Runs after the lists are filled, so the Text values set by LoadAudit can match
            ' entries that already exist.
            LoadAudit()

        End If
    End Sub


    Private Sub LoadAudit()

        Try

            Dim currentStatus As String

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim query As String

                ' Local rows always carry user_id 0, which is the owner value InsertAudit writes
                ' when IsLocalDatabase is set.
                If IsLocalDatabase Then

                    query =
                    "SELECT
                            a.id,
                            a.audit_date,
                            a.audit_type,
                            a.audit_area,
                            a.auditor,
                            a.overall_result,
                            a.status,
                            a.summary

                         FROM haccp_internal_audits a

                         WHERE a.id = @id
                           AND a.user_id = 0

                         LIMIT 1"

                Else

                    ' Because of the INNER JOIN, a row whose user_id has no matching users row is
                    ' never returned. Otherwise the row is visible if the current user owns it or
                    ' if the owner's group_id equals the current group.
                    query =
                    "SELECT
                            a.id,
                            a.audit_date,
                            a.audit_type,
                            a.audit_area,
                            a.auditor,
                            a.overall_result,
                            a.status,
                            a.summary

                         FROM haccp_internal_audits a

                         INNER JOIN users u
                            ON u.id = a.user_id

                         WHERE a.id = @id
                           AND (
                                a.user_id = @uid
                                OR u.group_id = @gid
                           )

                         LIMIT 1"

                End If

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@id", _auditId)

                    ' @uid and @gid are added only for the remote query, since the local query has
                    ' no such placeholders.
                    If Not IsLocalDatabase Then

                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                    End If

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        ' No row means the id is wrong or the row is outside the user's or group's
                        ' scope. The form closes, and Return also skips the read-only check below.
                        If reader.Read() = False Then

                            MessageBox.Show(
                            "Internal audit was not found.",
                            "Internal Audit",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation
                        )

                            Me.Close()
                            Return

                        End If

                        ' A NULL date leaves the picker at its current value and does not clear
                        ' it.
                        If Not IsDBNull(reader("audit_date")) Then

                            dtpAuditDate.Value =
                            Convert.ToDateTime(reader("audit_date"))

                        End If

                        cmbType.Text =
                        If(
                        IsDBNull(reader("audit_type")),
                        "",
                        reader("audit_type").ToString()
                    )

                        txtArea.Text =
                        If(
                        IsDBNull(reader("audit_area")),
                        "",
                        reader("audit_area").ToString()
                    )

                        txtAuditor.Text =
                        If(
                        IsDBNull(reader("auditor")),
                        "",
                        reader("auditor").ToString()
                    )

                        cmbResult.Text =
                        If(
                        IsDBNull(reader("overall_result")),
                        "",
                        reader("overall_result").ToString()
                    )

                        ' A NULL status shows as "Open", so such rows stay editable. This matches
                        ' IsAuditLocked, which treats NULL as unlocked.
                        cbmStatus.Text =
                        If(
                        IsDBNull(reader("status")),
                        "Open",
                        reader("status").ToString()
                    )

                        txtSummary.Text =
                        If(
                        IsDBNull(reader("summary")),
                        "",
                        reader("summary").ToString()
                    )

                    End Using

                End Using

            End Using

            ' READ-ONLY condition:
            ' LOAD first
            ' THEN CHECK STATUS

            currentStatus =
            cbmStatus.Text.Trim()

            ' Runs after the Using blocks have closed the connection. The test trims the text and
            ' ignores case, so a stored "closed " also locks the form.
            If currentStatus.Equals("Closed", StringComparison.OrdinalIgnoreCase) OrElse
           currentStatus.Equals("Cancelled", StringComparison.OrdinalIgnoreCase) Then

                SetAuditReadOnly()

            End If

        Catch ex As Exception

            ' Any failure, including a date value that cannot be converted, is only reported. The
            ' form stays open with whichever fields were filled before the error.
            MessageBox.Show(
            "Error loading internal audit:" & Environment.NewLine & ex.Message,
            "Internal Audit",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click

        ' The mode was fixed by the constructor, so a form opened for adding never updates, and
        ' one opened for editing never inserts.
        If _mode = FormMode.Add Then

            InsertAudit()

        Else

            UpdateAudit()

        End If

    End Sub

    Private Sub InsertAudit()

        Try

            ' Every value is trimmed, so input made only of spaces counts as empty in the checks
            ' below.
            Dim area = txtArea.Text.Trim()
            Dim auditor = txtAuditor.Text.Trim()
            Dim auditType = cmbType.Text.Trim()
            Dim result = cmbResult.Text.Trim()
            Dim status = cbmStatus.Text.Trim()
            Dim summary = txtSummary.Text.Trim()

            If area = "" Then

                MessageBox.Show("Audit area is required.")
                txtArea.Focus()
                Return

            End If

            If auditor = "" Then

                MessageBox.Show("Auditor is required.")
                txtAuditor.Focus()
                Return

            End If

            ' Unlike the text boxes, the combos get no focus when they are empty.
            If auditType = "" Then

                MessageBox.Show("Audit type is required.")
                Return

            End If

            If result = "" Then

                MessageBox.Show("Audit result is required.")
                Return

            End If

            ' On insert a blank status quietly becomes "Open". UpdateAudit instead rejects a blank
            ' status.
            If status = "" Then
                status = "Open"
            End If

            Dim saveUserID As Integer

            ' The owner is 0 locally and the logged-in user remotely, which matches the user_id
            ' filters in LoadAudit, UpdateAudit and IsAuditLocked.
            If IsLocalDatabase Then

                saveUserID = 0

            Else

                saveUserID = LoggedInUserID

            End If

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim query =
                "INSERT INTO haccp_internal_audits
                    (
                        user_id,
                        audit_date,
                        audit_type,
                        audit_area,
                        auditor,
                        overall_result,
                        status,
                        summary
                    )
                    VALUES
                    (
                        @uid,
                        @dt,
                        @type,
                        @area,
                        @auditor,
                        @result,
                        @status,
                        @summary
                    )"

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@uid", saveUserID)
                    cmd.Parameters.AddWithValue("@dt", dtpAuditDate.Value)
                    cmd.Parameters.AddWithValue("@type", auditType)
                    cmd.Parameters.AddWithValue("@area", area)
                    cmd.Parameters.AddWithValue("@auditor", auditor)
                    cmd.Parameters.AddWithValue("@result", result)
                    cmd.Parameters.AddWithValue("@status", status)

                    ' An empty summary is stored as NULL, and LoadAudit turns NULL back into "".
                    ' CType to Object gives both branches of If the common type Object.
                    cmd.Parameters.AddWithValue(
                    "@summary",
                    If(summary = "",
                       DBNull.Value,
                       CType(summary, Object))
                )

                    cmd.ExecuteNonQuery()

                End Using

            End Using

            MessageBox.Show(
            "Internal audit saved successfully.",
            "Internal Audit",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            ' Setting DialogResult to OK tells a caller that used ShowDialog that a row was saved.
            ' On error it is not set, and the form stays open.
            DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception

            MessageBox.Show(
            "Error saving internal audit:" & Environment.NewLine & ex.Message
        )

        End Try

    End Sub

    Private Sub UpdateAudit()

        Try

            ' This guards against reaching update with the default id 0, which no row can match.
            If _auditId <= 0 Then

                MessageBox.Show("Audit ID is missing.")
                Return

            End If

            ' The status is read again from the database, not from the form, so an audit that was
            ' closed or cancelled since loading cannot be written. Saving a status of Closed here
            ' is allowed, because the lock test uses the stored value, and every later edit is
            ' then refused.
            If IsAuditLocked() Then

                MessageBox.Show(
        "This audit is already Closed or Cancelled and can no longer be modified.",
        "Internal Audit",
        MessageBoxButtons.OK,
        MessageBoxIcon.Information
    )

                Return

            End If

            Dim area = txtArea.Text.Trim()
            Dim auditor = txtAuditor.Text.Trim()
            Dim auditType = cmbType.Text.Trim()
            Dim result = cmbResult.Text.Trim()
            Dim status = cbmStatus.Text.Trim()
            Dim summary = txtSummary.Text.Trim()

            If area = "" Then

                MessageBox.Show("Audit area is required.")
                txtArea.Focus()
                Return

            End If

            If auditor = "" Then

                MessageBox.Show("Auditor is required.")
                txtAuditor.Focus()
                Return

            End If

            If auditType = "" Then

                MessageBox.Show("Audit type is required.")
                Return

            End If

            If result = "" Then

                MessageBox.Show("Audit result is required.")
                Return

            End If

            ' Unlike the insert path, an empty status is an error here.
            If status = "" Then

                MessageBox.Show("Status is required.")
                Return

            End If

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim query As String

                If IsLocalDatabase Then

                    query = "UPDATE haccp_internal_audits

                         SET
                            audit_date = @dt,
                            audit_type = @type,
                            audit_area = @area,
                            auditor = @auditor,
                            overall_result = @result,
                            status = @status,
                            summary = @summary

                         WHERE id = @id
                           AND user_id = 0"

                Else

                    ' This uses MySQL's multi-table UPDATE with the same ownership and group scope
                    ' as the remote SELECT in LoadAudit, so only rows the user can load can be
                    ' updated.
                    query = "UPDATE haccp_internal_audits a

                         INNER JOIN users u
                            ON u.id = a.user_id

                         SET
                            a.audit_date = @dt,
                            a.audit_type = @type,
                            a.audit_area = @area,
                            a.auditor = @auditor,
                            a.overall_result = @result,
                            a.status = @status,
                            a.summary = @summary

                         WHERE a.id = @id
                           AND (
                                a.user_id = @uid
                                OR u.group_id = @gid
                           )"

                End If

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@dt", dtpAuditDate.Value)
                    cmd.Parameters.AddWithValue("@type", auditType)
                    cmd.Parameters.AddWithValue("@area", area)
                    cmd.Parameters.AddWithValue("@auditor", auditor)
                    cmd.Parameters.AddWithValue("@result", result)
                    cmd.Parameters.AddWithValue("@status", status)

                    cmd.Parameters.AddWithValue(
                    "@summary",
                    If(summary = "",
                       DBNull.Value,
                       CType(summary, Object))
                )

                    ' @id is set for both branches, and @uid and @gid are set only when remote,
                    ' matching the placeholders in each query.
                    cmd.Parameters.AddWithValue("@id", _auditId)

                    If Not IsLocalDatabase Then

                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                    End If

                    ' If no row matches the id and the scope, ExecuteNonQuery reports zero rows,
                    ' and the check below catches it.
                    Dim rows = cmd.ExecuteNonQuery()

                    ' The method returns before DialogResult is set or the form is closed, so the
                    ' user can retry or cancel.
                    If rows <= 0 Then

                        MessageBox.Show(
                    "Internal audit was not updated.",
                    "Internal Audit",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation
                )

                        Return

                    End If

                End Using

            End Using

            MessageBox.Show(
            "Internal audit updated successfully.",
            "Internal Audit",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception

            MessageBox.Show(
            "Error updating internal audit:" & Environment.NewLine & ex.Message,
            "Internal Audit",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult, so a caller does not see this as a save.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Locks every input and hides the save button, so the UI offers no path to UpdateAudit.
    ''' UpdateAudit still checks the lock on its own through IsAuditLocked.
    ''' </summary>
    Private Sub SetAuditReadOnly()

        dtpAuditDate.Enabled = False
        cmbType.Enabled = False
        txtArea.ReadOnly = True
        txtAuditor.ReadOnly = True
        cmbResult.Enabled = False
        cbmStatus.Enabled = False
        txtSummary.ReadOnly = True

        Guna2Button3.Visible = False

    End Sub

    ''' <summary>
    ''' Returns True only when the stored status, trimmed and compared without case, is Closed or
    ''' Cancelled. A missing row or a NULL status gives False, so the update runs and its row-count
    ''' check then handles a missing row. There is no Try here, so any database exception goes to
    ''' the Catch in UpdateAudit.
    ''' </summary>
    Private Function IsAuditLocked() As Boolean

        Using conn As New MySqlConnection(GetConnectionString())

            conn.Open()

            Dim query As String

            If IsLocalDatabase Then

                query =
            "SELECT status
                 FROM haccp_internal_audits
                 WHERE id = @id
                   AND user_id = 0
                 LIMIT 1"

            Else

                query =
            "SELECT a.status
                 FROM haccp_internal_audits a
                 INNER JOIN users u ON u.id = a.user_id
                 WHERE a.id = @id
                   AND (a.user_id = @uid OR u.group_id = @gid)
                 LIMIT 1"

            End If

            Using cmd As New MySqlCommand(query, conn)

                cmd.Parameters.AddWithValue("@id", _auditId)

                If Not IsLocalDatabase Then

                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                End If

                ' ExecuteScalar returns Nothing when no row matches and DBNull when the status
                ' column is NULL, and both cases are handled below.
                Dim value = cmd.ExecuteScalar()

                If value Is Nothing OrElse value Is DBNull.Value Then
                    Return False
                End If

                Dim status = value.ToString().Trim()

                Return status.Equals("Closed", StringComparison.OrdinalIgnoreCase) OrElse
               status.Equals("Cancelled", StringComparison.OrdinalIgnoreCase)

            End Using
        End Using

    End Function

End Class
