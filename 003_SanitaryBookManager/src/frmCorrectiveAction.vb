' Adds or edits a single corrective-action row in the haccp_corrective_actions MySQL table. The
' constructor used picks the mode: the log-and-CCP constructor sets Add, and the Load handler then
' shows the insert button with the CCP name filled in; the action-id constructor sets Edit, shows
' the update button and fills the fields through LoadAction. Every query branches on
' IsLocalDatabase: in local mode rows are matched on user_id = 0, otherwise on the logged-in user
' or the group of the row's owner. Closed or Verified rows are locked twice: LoadAction disables
' the inputs, and the update handler checks the stored status again before writing. A successful
' insert or update closes the form with DialogResult.OK.
Imports MySql.Data.MySqlClient

Public Class frmCorrectiveAction

    ''' <summary>
    ''' CCP log row the new action is attached to, written to log_id on insert; only the Add
    ''' constructor sets it, and the insert handler refuses values of zero or below.
    ''' </summary>
    Public Property LogId As Integer
    ''' <summary>
    ''' Shown read-only in defName in Add mode and stored as ccp_name on insert; a blank or
    ''' whitespace value is refused at save time.
    ''' </summary>
    Public Property CcpName As String

    ''' <summary>
    ''' Primary key of the row being edited; it stays 0 in Add mode, and only the Edit paths read it
    ''' (LoadAction, the update handler and the lock check).
    ''' </summary>
    Private _actionId As Integer = 0
    ''' <summary>
    ''' Set by the constructor and read once in the Load handler to choose which button and which
    ''' field setup to use.
    ''' </summary>
    Private _mode As FormMode

    ''' <summary>
    ''' The row is not read here; LoadAction runs from the Load handler, so the fields fill only
    ''' when the form is shown.
    ''' </summary>
    Public Sub New(actionId As Integer)
        InitializeComponent()
        _actionId = actionId
        _mode = FormMode.Edit
    End Sub

    ''' <summary>
    ''' Used when a CCP log entry needs a new action; the log id and CCP name come from the caller
    ''' rather than from the database.
    ''' </summary>
    Public Sub New(logId As Integer, ccpName As String)
        InitializeComponent()
        Me.LogId = logId
        Me.CcpName = ccpName
        _mode = FormMode.Add
    End Sub

    ''' <summary>
    ''' Sets up the status list, then prepares the form for either Add or Edit. Only one of the two
    ''' save buttons is left visible, so each mode reaches exactly one save handler.
    ''' </summary>
    Private Sub frmCorrectiveAction_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Clearing first keeps the list from holding duplicates if Load runs again. These four
        ' values are the ones the save and lock logic compare against, and Closed or Verified make
        ' a row read-only.
        cmbStatus.Items.Clear()
        cmbStatus.Items.AddRange(New Object() {
            "Open",
            "Pending",
            "Closed",
            "Verified"
        })

        If _mode = FormMode.Add Then

            ' Guna2Button3 runs the INSERT handler and updatebtn runs the UPDATE handler.
            updatebtn.Visible = False
            Guna2Button3.Visible = True

            defName.Text = CcpName
            defName.ReadOnly = True

            ' A new action starts Open and is stamped with the current time unless the user
            ' changes it.
            cmbStatus.SelectedItem = "Open"
            dtpActionDate.Value = Date.Now
            txtVerifiedBy.Clear()

        Else

            updatebtn.Visible = True
            Guna2Button3.Visible = False

            ' The CCP name is read-only in both modes. The UPDATE statement does not include
            ' ccp_name, so an edit to it could not be saved anyway.
            defName.ReadOnly = True

            ' LoadAction may close the form itself when the row cannot be read.
            LoadAction()

        End If

    End Sub

    ''' <summary>
    ''' Reads one row visible to the current user into the controls. NULL text columns become empty
    ''' strings, a NULL status becomes Open, and a NULL action time becomes now. If the loaded
    ''' status is Closed or Verified, the form is then made read-only.
    ''' </summary>
    Private Sub LoadAction()

        Try

            Dim status As String

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim query As String

                ' The remote query joins users on the row's owner and accepts the row if the
                ' current user owns it or the owner is in the current group. With the inner join,
                ' a row whose user_id has no users entry is not found.
                If IsLocalDatabase Then

                    query =
"SELECT ca.*
                         FROM haccp_corrective_actions ca
                         WHERE ca.id = @id
                           AND ca.user_id = 0
                         LIMIT 1"

                Else

                    query =
"SELECT ca.*
                         FROM haccp_corrective_actions ca
                         INNER JOIN users u
                            ON u.id = ca.user_id
                         WHERE ca.id = @id
                           AND (
                                ca.user_id = @uid
                                OR u.group_id = @gid
                           )
                         LIMIT 1"

                End If

                Using cmd As New MySqlCommand(query, conn)

                    ' @uid and @gid are added only for the remote query, because the local query
                    ' does not reference them.
                    cmd.Parameters.AddWithValue("@id", _actionId)

                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Using dr = cmd.ExecuteReader()

                        ' A missing row or one outside the ownership filter gives the same
                        ' message. Exit Sub skips the lock check below, because the form is
                        ' already closing.
                        If Not dr.Read() Then

                            MessageBox.Show(
                            "Corrective action was not found.",
                            "Corrective Action",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation
                        )

                            Me.Close()
                            Exit Sub

                        End If

                        defName.Text = dr("ccp_name").ToString()

                        Guna2TextBox1.Text =
                        If(
                        IsDBNull(dr("deviation")),
                        "",
                        dr("deviation").ToString()
                    )

                        txtActionTaken.Text =
                        If(
                        IsDBNull(dr("action_taken")),
                        "",
                        dr("action_taken").ToString()
                    )

                        txtResponsible.Text =
                        If(
                        IsDBNull(dr("responsible")),
                        "",
                        dr("responsible").ToString()
                    )

                        ' Text is assigned rather than SelectedItem, so a stored status outside
                        ' the four list items still appears as typed text.
                        cmbStatus.Text =
                        If(
                        IsDBNull(dr("status")),
                        "Open",
                        dr("status").ToString()
                    )

                        txtVerifiedBy.Text =
                        If(
                        IsDBNull(dr("verified_by")),
                        "",
                        dr("verified_by").ToString()
                    )

                        ' If action_datetime is NULL, the picker shows the current time, and a
                        ' later update writes that time back.
                        If Not IsDBNull(dr("action_datetime")) Then

                            dtpActionDate.Value =
                            Convert.ToDateTime(
                            dr("action_datetime")
                        )

                        Else

                            dtpActionDate.Value = Date.Now

                        End If

                    End Using

                End Using

            End Using

            ' The status is read back from the combo after the reader is closed. The
            ' case-insensitive comparison means a stored "closed" also locks the form.
            status = cmbStatus.Text.Trim()

            If status.Equals("Closed", StringComparison.OrdinalIgnoreCase) _
            OrElse status.Equals("Verified", StringComparison.OrdinalIgnoreCase) Then

                SetActionReadOnly()

            End If

        Catch ex As Exception

            ' After a failure the form stays open with whatever fields were filled before the
            ' exception.
            MessageBox.Show(
            "Error loading corrective action:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub
    ''' <summary>
    ''' Insert handler for Add mode. It checks the CCP name, then the log id, then the three
    ''' required text fields. Each check stops at the first failure and moves focus to the field
    ''' that needs input.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click

        Try

            If String.IsNullOrWhiteSpace(CcpName) Then
                MessageBox.Show("CCP name is missing.")
                Exit Sub
            End If

            If LogId <= 0 Then
                MessageBox.Show("CCP Log ID is missing.")
                Exit Sub
            End If

            Dim deviation As String = Guna2TextBox1.Text.Trim()
            Dim action As String = txtActionTaken.Text.Trim()
            Dim responsible As String = txtResponsible.Text.Trim()
            Dim status As String = cmbStatus.Text.Trim()
            Dim verifiedBy As String = txtVerifiedBy.Text.Trim()

            If deviation = "" Then
                MessageBox.Show("Deviation description is required.")
                Guna2TextBox1.Focus()
                Exit Sub
            End If

            If action = "" Then
                MessageBox.Show("Action taken is required.")
                txtActionTaken.Focus()
                Exit Sub
            End If

            If responsible = "" Then
                MessageBox.Show("Responsible person is required.")
                txtResponsible.Focus()
                Exit Sub
            End If

            ' An empty status falls back to Open here, whereas the update handler refuses an empty
            ' status.
            If status = "" Then

                status = "Open"

            End If

            ' A Verified action must name who verified it before anything is written.
            If status = "Verified" AndAlso verifiedBy = "" Then

                MessageBox.Show("Verified by is required when status is Verified.")
                txtVerifiedBy.Focus()

                Exit Sub

            End If

            Dim userId As Integer

            ' Local rows are stored with user_id 0 so that the user_id = 0 filters in the load,
            ' update and lock queries find them again.
            If IsLocalDatabase Then

                userId = 0

            Else

                userId = LoggedInUserID

            End If

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                ' verified_at is stamped with NOW() only when the new status is Verified and is
                ' NULL otherwise. created_at and updated_at both receive the insert time.
                Dim query As String =
"INSERT INTO haccp_corrective_actions
                    (
                        user_id,
                        log_id,
                        ccp_name,
                        action_datetime,
                        deviation,
                        action_taken,
                        responsible,
                        status,
                        verified_by,
                        verified_at,
                        created_at,
                        updated_at
                    )
                    VALUES
                    (
                        @uid,
                        @logid,
                        @ccp,
                        @dt,
                        @dev,
                        @taken,
                        @resp,
                        @st,
                        @vby,
                        CASE
                            WHEN @st = 'Verified'
                            THEN NOW()
                            ELSE NULL
                        END,
                        NOW(),
                        NOW()
                    )"

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@uid", userId)
                    cmd.Parameters.AddWithValue("@logid", LogId)
                    cmd.Parameters.AddWithValue("@ccp", CcpName)
                    ' The action time comes from the picker as it stands. In Add mode this is the
                    ' Load-time default unless the user changed it.
                    cmd.Parameters.AddWithValue("@dt", dtpActionDate.Value)
                    cmd.Parameters.AddWithValue("@dev", deviation)
                    cmd.Parameters.AddWithValue("@taken", action)
                    cmd.Parameters.AddWithValue("@resp", responsible)
                    cmd.Parameters.AddWithValue("@st", status)
                    cmd.Parameters.AddWithValue("@vby", verifiedBy)

                    cmd.ExecuteNonQuery()

                End Using

            End Using

            MessageBox.Show(
                "Corrective action saved successfully.",
                "Corrective Action",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )

            ' Setting OK before Close lets a caller that used ShowDialog tell a saved action apart
            ' from a cancelled one.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception

            MessageBox.Show(
                "Error saving corrective action:" & Environment.NewLine & ex.Message,
                "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )

        End Try

    End Sub

    ''' <summary>
    ''' Update handler for Edit mode. The lock check queries the database again instead of trusting
    ''' the loaded state, so a row that was closed or verified after this form loaded is still
    ''' refused.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles updatebtn.Click

        Try

            If IsCorrectiveActionLocked() Then

                MessageBox.Show(
                "This corrective action is already Closed or Verified and can no longer be modified.",
                "Corrective Action",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )

                Exit Sub

            End If

            Dim deviation As String = Guna2TextBox1.Text.Trim()
            Dim action As String = txtActionTaken.Text.Trim()
            Dim responsible As String = txtResponsible.Text.Trim()
            Dim status As String = cmbStatus.Text.Trim()
            Dim verifiedBy As String = txtVerifiedBy.Text.Trim()

            If deviation = "" Then
                MessageBox.Show("Deviation description is required.")
                Guna2TextBox1.Focus()
                Exit Sub
            End If

            If action = "" Then
                MessageBox.Show("Action taken is required.")
                txtActionTaken.Focus()
                Exit Sub
            End If

            If responsible = "" Then
                MessageBox.Show("Responsible person is required.")
                txtResponsible.Focus()
                Exit Sub
            End If

            ' Unlike the insert handler, the update path requires an explicit status.
            If status = "" Then
                MessageBox.Show("Please select status.")
                Exit Sub
            End If

            If status = "Verified" AndAlso verifiedBy = "" Then

                MessageBox.Show("Verified by is required when status is Verified.")
                txtVerifiedBy.Focus()

                Exit Sub

            End If

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Dim query As String

                ' verified_at keeps its existing timestamp while the status stays Verified, is
                ' stamped with NOW() the first time the status becomes Verified, and is cleared
                ' for any other status. For example, a Pending row saved as Verified at 11:00 gets
                ' 11:00, and a later non-Verified save sets it back to NULL.
                If IsLocalDatabase Then

                    query =
"UPDATE haccp_corrective_actions
                         SET
                            action_datetime = @adt,
                            deviation = @dev,
                            action_taken = @act,
                            responsible = @resp,
                            status = @st,
                            verified_by = @vby,

                            verified_at =
                                CASE
                                    WHEN @st = 'Verified'
                                    THEN
                                        CASE
                                            WHEN verified_at IS NULL
                                            THEN NOW()
                                            ELSE verified_at
                                        END
                                    ELSE NULL
                                END,

                            updated_at = NOW()

                         WHERE id = @id
                           AND user_id = 0"

                Else

                    ' This multi-table UPDATE uses the same owner-or-group rule as LoadAction, so
                    ' a user can change only the rows they were able to load.
                    query =
"UPDATE haccp_corrective_actions ca

                         INNER JOIN users u
                            ON u.id = ca.user_id

                         SET
                            ca.action_datetime = @adt,
                            ca.deviation = @dev,
                            ca.action_taken = @act,
                            ca.responsible = @resp,
                            ca.status = @st,
                            ca.verified_by = @vby,

                            ca.verified_at =
                                CASE
                                    WHEN @st = 'Verified'
                                    THEN
                                        CASE
                                            WHEN ca.verified_at IS NULL
                                            THEN NOW()
                                            ELSE ca.verified_at
                                        END
                                    ELSE NULL
                                END,

                            ca.updated_at = NOW()

                         WHERE ca.id = @id
                           AND (
                                ca.user_id = @uid
                                OR u.group_id = @gid
                           )"

                End If

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@adt", dtpActionDate.Value)
                    cmd.Parameters.AddWithValue("@dev", deviation)
                    cmd.Parameters.AddWithValue("@act", action)
                    cmd.Parameters.AddWithValue("@resp", responsible)
                    cmd.Parameters.AddWithValue("@st", status)
                    cmd.Parameters.AddWithValue("@vby", verifiedBy)
                    cmd.Parameters.AddWithValue("@id", _actionId)

                    If Not IsLocalDatabase Then

                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                    End If

                    ' A count of zero means no row passed the id and ownership filter. The warning
                    ' is shown and the form stays open without setting a DialogResult.
                    Dim rows As Integer =
                    cmd.ExecuteNonQuery()

                    If rows <= 0 Then

                        MessageBox.Show(
                    "Corrective action was not updated.",
                    "Corrective Action",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )

                        Exit Sub

                    End If

                End Using

            End Using

            MessageBox.Show(
            "Corrective action updated successfully.",
            "Corrective Action",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception

            MessageBox.Show(
            "Error updating corrective action:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Locks every input and hides updatebtn. No code here unlocks them again, so the form remains
    ''' read-only until it is reopened.
    ''' </summary>
    Private Sub SetActionReadOnly()

        dtpActionDate.Enabled = False
        defName.ReadOnly = True
        Guna2TextBox1.ReadOnly = True
        txtActionTaken.ReadOnly = True
        txtResponsible.ReadOnly = True
        cmbStatus.Enabled = False
        txtVerifiedBy.ReadOnly = True
        updatebtn.Visible = False

    End Sub

    ''' <summary>
    ''' Queries the stored status with the same ownership filter as LoadAction. It returns False
    ''' when no row is found or the status is NULL, so the update then runs and its zero row count
    ''' produces the not-updated warning. Connection or query exceptions are not caught here; they
    ''' reach the update handler's Catch.
    ''' </summary>
    Private Function IsCorrectiveActionLocked() As Boolean

        Using conn As New MySqlConnection(
        GetConnectionString()
    )

            conn.Open()

            Dim query As String

            If IsLocalDatabase Then

                query =
"SELECT status
                 FROM haccp_corrective_actions
                 WHERE id = @id
                   AND user_id = 0
                 LIMIT 1"

            Else

                query =
"SELECT ca.status
                 FROM haccp_corrective_actions ca
                 INNER JOIN users u
                    ON u.id = ca.user_id
                 WHERE ca.id = @id
                   AND (
                        ca.user_id = @uid
                        OR u.group_id = @gid
                   )
                 LIMIT 1"

            End If

            Using cmd As New MySqlCommand(
            query,
            conn
        )

                cmd.Parameters.AddWithValue(
                "@id",
                _actionId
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

                Dim result As Object =
                cmd.ExecuteScalar()

                If result Is Nothing OrElse
                result Is DBNull.Value Then

                    Return False

                End If

                ' The status is trimmed and compared case-insensitively, so " verified " counts as
                ' locked, as in LoadAction.
                Dim currentStatus As String =
                result.ToString().Trim()

                Return currentStatus.Equals(
                "Closed",
                StringComparison.OrdinalIgnoreCase
            ) OrElse
            currentStatus.Equals(
                "Verified",
                StringComparison.OrdinalIgnoreCase
            )

            End Using

        End Using

    End Function
    ''' <summary>
    ''' Chosen by the constructor: Add inserts a new row for a given log and CCP, and Edit updates
    ''' an existing row by id.
    ''' </summary>
    Private Enum FormMode
        Add
        Edit
    End Enum
End Class
