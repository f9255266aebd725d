' Manages the admin email recipients stored in health_book_admin_recipients for the current owner.
' On load, the list view gets its columns and is filled with active rows. The save and disable
' handlers change the table and then reload the list, so the view mirrors the database. Rows are
' scoped by owner_user_id, which is 0 when IsLocalDatabase is set and LoggedInUserID otherwise.
' Saving checks the address, rejects an active duplicate and caps active rows at five, then
' reactivates a disabled row for the same address before falling back to an insert. Each list
' item's Tag carries the row id that disabling targets.
Imports MySql.Data.MySqlClient

Public Class AdminMain

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click, Label3.Click, Label5.Click, Label6.Click

    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        Me.Close()
    End Sub

    Private Sub AdminMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Columns must exist before LoadAdminEmails adds items with two sub-items, so setup runs
        ' first.
        SetupAdminEmailList()
        LoadAdminEmails()
    End Sub

    ''' <summary>
    ''' Column order fixes the sub-item indexes the handlers read back: index 1 is the email shown
    ''' in the disable prompt. The Count guard keeps a repeated call, or columns that already exist,
    ''' from adding a second set of headers.
    ''' </summary>
    Private Sub SetupAdminEmailList()
        With lvAdminEmails
            .View = View.Details
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False

            If .Columns.Count = 0 Then
                .Columns.Add("Name", 180)
                .Columns.Add("Email address", 280)
                .Columns.Add("Status", 90)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lists the active recipients of the owner that Add and Save and Disable mail use. A NULL
    ''' is_active counts as active here, the same as in the add checks, so both sides agree on which
    ''' rows are live.
    ''' </summary>
    Private Sub LoadAdminEmails()
        ' BeginUpdate suspends repainting while rows are added. The matching EndUpdate sits in
        ' Finally, so the list repaints even when the connection or query throws.
        lvAdminEmails.BeginUpdate()

        Try
            ' Clearing first means a failed query leaves an empty or partly filled list rather
            ' than stale rows.
            lvAdminEmails.Items.Clear()

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String =
                    "SELECT id, full_name, email " &
                    "FROM health_book_admin_recipients " &
                    "WHERE owner_user_id=@ownerUserId " &
                    "AND IFNULL(is_active, 1)=1 " &
                    "ORDER BY full_name ASC, email ASC"

                Using cmd As New MySqlCommand(sql, conn)
                    ' Owner id 0 in local mode matches the value the save and disable handlers
                    ' use, so the list shows the same rows they change.
                    cmd.Parameters.AddWithValue("@ownerUserId", If(IsLocalDatabase, 0, LoggedInUserID))

                    Using rdr As MySqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            Dim fullName As String = rdr("full_name").ToString().Trim()
                            Dim email As String = rdr("email").ToString().Trim()

                            ' A blank name is shown as a dash, the same placeholder the save
                            ' handler stores.
                            If String.IsNullOrWhiteSpace(fullName) Then
                                fullName = "-"
                            End If

                            Dim item As New ListViewItem(fullName)
                            item.SubItems.Add(email)
                            ' Status is fixed text because the query returns only active rows.
                            item.SubItems.Add("Active")
                            ' The row id travels in Tag as an Integer, and the disable handler
                            ' converts it back to target the row by id rather than by the shown
                            ' email text.
                            item.Tag = Convert.ToInt32(rdr("id"))

                            lvAdminEmails.Items.Add(item)
                        End While
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Could not load admin email recipients:" & vbCrLf & ex.Message)
        Finally
            lvAdminEmails.EndUpdate()
        End Try
    End Sub

    Friend Shared Function IsValidEmailAddress(email As String) As Boolean
        Try
            Dim addr As New System.Net.Mail.MailAddress(email)
            Return String.Equals(addr.Address, email.Trim(), StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs)
        Dim fullName As String = txtAdminName.Text.Trim()
        Dim email As String = txtAdminEmail.Text.Trim()

        If LoggedInUserID <= 0 Then
            MessageBox.Show("Logged in user ID is missing.")
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(email) Then
            MessageBox.Show("Please enter an email address.")
            txtAdminEmail.Focus()
            Exit Sub
        End If

        If Not IsValidEmailAddress(email) Then
            MessageBox.Show("Email address is not valid.")
            txtAdminEmail.Focus()
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(fullName) Then
            fullName = "-"
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim checkDuplicateSql As String =
                "SELECT COUNT(*) FROM health_book_admin_recipients " &
                "WHERE owner_user_id = @ownerUserId AND LOWER(email) = LOWER(@email) AND IFNULL(is_active, 1) = 1"

                Using checkCmd As New MySqlCommand(checkDuplicateSql, conn)
                    checkCmd.Parameters.AddWithValue("@ownerUserId", LoggedInUserID)
                    checkCmd.Parameters.AddWithValue("@email", email)

                    Dim count As Integer = Convert.ToInt32(checkCmd.ExecuteScalar())

                    If count > 0 Then
                        MessageBox.Show("This email address is already on the admin recipient list.")
                        Exit Sub
                    End If
                End Using

                Dim countSql As String =
                "SELECT COUNT(*) FROM health_book_admin_recipients " &
                "WHERE owner_user_id = @ownerUserId AND IFNULL(is_active, 1) = 1"

                Using countCmd As New MySqlCommand(countSql, conn)
                    countCmd.Parameters.AddWithValue("@ownerUserId", LoggedInUserID)

                    Dim activeCount As Integer = Convert.ToInt32(countCmd.ExecuteScalar())

                    If activeCount >= 5 Then
                        MessageBox.Show("You can add a maximum of 5 admin email recipients.")
                        Exit Sub
                    End If
                End Using

                'First try to reactivate a previously disabled email.
                Dim reactivateSql As String =
                "UPDATE health_book_admin_recipients " &
                "SET full_name = @name, " &
                "is_active = 1, " &
                "deactivated_at = NULL " &
                "WHERE owner_user_id = @ownerUserId " &
                "AND LOWER(email) = LOWER(@email) " &
                "AND IFNULL(is_active, 1) = 0"

                Using reactivateCmd As New MySqlCommand(reactivateSql, conn)
                    reactivateCmd.Parameters.AddWithValue("@ownerUserId", LoggedInUserID)
                    reactivateCmd.Parameters.AddWithValue("@name", fullName)
                    reactivateCmd.Parameters.AddWithValue("@email", email)

                    Dim reactivatedRows As Integer = reactivateCmd.ExecuteNonQuery()

                    If reactivatedRows > 0 Then
                        txtAdminName.Clear()
                        txtAdminEmail.Clear()
                        LoadAdminEmails()
                        MessageBox.Show("Admin email recipient was saved successfully.")
                        Exit Sub
                    End If
                End Using

                Dim sql As String =
                "INSERT INTO health_book_admin_recipients " &
                "(owner_user_id, group_id, full_name, email, is_active, created_at) " &
                "VALUES " &
                "(@ownerUserId, @gid, @name, @email, 1, NOW())"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@ownerUserId", LoggedInUserID)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.Parameters.AddWithValue("@name", fullName)
                    cmd.Parameters.AddWithValue("@email", email)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            txtAdminName.Clear()
            txtAdminEmail.Clear()
            LoadAdminEmails()

            MessageBox.Show("Admin email recipient was saved successfully.")

        Catch ex As Exception
            MessageBox.Show("Could not save admin email recipient:" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs)
        If lvAdminEmails.SelectedItems.Count = 0 Then
            MessageBox.Show("Please select an email address first.")
            Exit Sub
        End If

        Dim selectedItem As ListViewItem = lvAdminEmails.SelectedItems(0)
        Dim recipientId As Integer = Convert.ToInt32(selectedItem.Tag)
        Dim recipientEmail As String = selectedItem.SubItems(1).Text

        Dim result As DialogResult =
            MessageBox.Show(
                "Disable this admin email?" & vbCrLf & vbCrLf &
                recipientEmail & vbCrLf & vbCrLf &
                "It will no longer receive reports.",
                "Disable admin email",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question)

        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String =
                    "UPDATE health_book_admin_recipients " &
                    "SET is_active=0, " &
                    "deactivated_at=NOW() " &
                    "WHERE id=@id " &
                    "AND group_id=@gid"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@id", recipientId)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            LoadAdminEmails()
            MessageBox.Show("Admin email has been disabled.")

        Catch ex As Exception
            MessageBox.Show("Could not disable admin email:" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        Dim fullName As String = txtAdminName.Text.Trim()
        Dim email As String = txtAdminEmail.Text.Trim()

        Dim ownerUserId As Integer
        Dim groupId As Integer

        ' Local mode uses owner and group 0 and skips the logged-in check, matching the owner
        ' filter in LoadAdminEmails.
        If IsLocalDatabase Then
            ownerUserId = 0
            groupId = 0
        Else
            If LoggedInUserID <= 0 Then
                MessageBox.Show("Logged in user ID is missing.")
                Exit Sub
            End If

            ownerUserId = LoggedInUserID
            groupId = LoggedInGroupID
        End If

        If String.IsNullOrWhiteSpace(email) Then
            MessageBox.Show("Please enter an email address.")
            txtAdminEmail.Focus()
            Exit Sub
        End If

        ' Callers pass the already trimmed text, so surrounding spaces never fail validation.
        If Not IsValidEmailAddress(email) Then
            MessageBox.Show("Email address is not valid.")
            txtAdminEmail.Focus()
            Exit Sub
        End If

        ' The name is optional; a blank one is stored as a dash so full_name is never empty.
        If String.IsNullOrWhiteSpace(fullName) Then
            fullName = "-"
        End If

        Try
            ' The steps run in a fixed order on one connection: duplicate check, limit check,
            ' reactivate, then insert. Each early Exit Sub leaves the table unchanged.
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                ' Prevent duplicate active email
                Dim duplicateSql As String =
                    "SELECT COUNT(*) FROM health_book_admin_recipients " &
                    "WHERE owner_user_id = @ownerUserId " &
                    "AND LOWER(email) = LOWER(@email) " &
                    "AND IFNULL(is_active, 1) = 1"

                Using cmd As New MySqlCommand(duplicateSql, conn)
                    cmd.Parameters.AddWithValue("@ownerUserId", ownerUserId)
                    cmd.Parameters.AddWithValue("@email", email)

                    Dim count As Integer = Convert.ToInt32(cmd.ExecuteScalar())

                    If count > 0 Then
                        MessageBox.Show("This email address is already on the admin recipient list.")
                        Exit Sub
                    End If
                End Using

                ' Maximum 5 active recipients
                Dim countSql As String =
                    "SELECT COUNT(*) FROM health_book_admin_recipients " &
                    "WHERE owner_user_id = @ownerUserId AND IFNULL(is_active, 1) = 1"

                ' With 4 active rows the save goes on and makes a fifth; with 5 it stops. Because
                ' the duplicate check runs first, re-entering an active address at the limit
                ' reports a duplicate, not the limit.
                Using cmd As New MySqlCommand(countSql, conn)
                    cmd.Parameters.AddWithValue("@ownerUserId", ownerUserId)

                    Dim activeCount As Integer = Convert.ToInt32(cmd.ExecuteScalar())

                    If activeCount >= 5 Then
                        MessageBox.Show("You can add a maximum of 5 admin email recipients.")
                        Exit Sub
                    End If
                End Using

                ' Try reactivate inactive item
                Dim reactivateSql As String =
                    "UPDATE health_book_admin_recipients " &
                    "SET full_name = @name, " &
                    "group_id = @gid, " &
                    "is_active = 1, " &
                    "deactivated_at = NULL " &
                    "WHERE owner_user_id = @ownerUserId " &
                    "AND LOWER(email) = LOWER(@email) " &
                    "AND IFNULL(is_active, 1) = 0"

                Using cmd As New MySqlCommand(reactivateSql, conn)
                    cmd.Parameters.AddWithValue("@ownerUserId", ownerUserId)
                    cmd.Parameters.AddWithValue("@gid", groupId)
                    cmd.Parameters.AddWithValue("@name", fullName)
                    cmd.Parameters.AddWithValue("@email", email)

                    Dim updated As Integer = cmd.ExecuteNonQuery()

                    ' Any updated row means the address is live again, so the insert is skipped.
                    ' The form is cleared and reloaded here because Exit Sub bypasses the shared
                    ' tail below.
                    If updated > 0 Then
                        txtAdminName.Clear()
                        txtAdminEmail.Clear()
                        LoadAdminEmails()

                        MessageBox.Show("Admin email recipient was saved successfully.")
                        Exit Sub
                    End If
                End Using

                ' Insert new
                Dim insertSql As String =
                    "INSERT INTO health_book_admin_recipients " &
                    "(owner_user_id, group_id, full_name, email, is_active, created_at) " &
                    "VALUES (@ownerUserId, @gid, @name, @email, 1, NOW())"

                ' Reached only when no disabled row matched; created_at comes from the server
                ' clock via NOW().
                Using cmd As New MySqlCommand(insertSql, conn)
                    cmd.Parameters.AddWithValue("@ownerUserId", ownerUserId)
                    cmd.Parameters.AddWithValue("@gid", groupId)
                    cmd.Parameters.AddWithValue("@name", fullName)
                    cmd.Parameters.AddWithValue("@email", email)

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            ' Clearing and reloading happen after the Using block has closed this connection;
            ' LoadAdminEmails opens its own.
            txtAdminName.Clear()
            txtAdminEmail.Clear()
            LoadAdminEmails()

            MessageBox.Show("Admin email recipient was saved successfully.")

        Catch ex As Exception
            ' An error from any step, including a failed open, shows one message and leaves the
            ' text boxes filled so the entry can be retried.
            MessageBox.Show("Could not save admin email recipient:" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables the selected recipient after confirmation. The row is not deleted: is_active
    ''' becomes 0 and deactivated_at is stamped, which is what lets the save handler reactivate it
    ''' later.
    ''' </summary>
    Private Sub Guna2Button3_Click_1(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        If lvAdminEmails.SelectedItems.Count = 0 Then
            MessageBox.Show("Please select an email address first.")
            Exit Sub
        End If

        Dim ownerUserId As Integer

        ' Owner resolution follows the same rule as the save handler and the list query.
        If IsLocalDatabase Then
            ownerUserId = 0
        Else
            If LoggedInUserID <= 0 Then
                MessageBox.Show("Logged in user ID is missing.")
                Exit Sub
            End If

            ownerUserId = LoggedInUserID
        End If

        Dim selectedItem As ListViewItem = lvAdminEmails.SelectedItems(0)
        ' Tag holds the id set by LoadAdminEmails; the email from SubItems(1) is used only in the
        ' prompt text.
        Dim recipientId As Integer = Convert.ToInt32(selectedItem.Tag)
        Dim recipientEmail As String = selectedItem.SubItems(1).Text

        Dim result As DialogResult =
            MessageBox.Show(
                "Disable this admin email?" & vbCrLf & vbCrLf &
                recipientEmail & vbCrLf & vbCrLf &
                "It will no longer receive reports.",
                "Disable admin email",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question)

        ' Any answer other than Yes, including closing the box, cancels without touching the
        ' database.
        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String =
                    "UPDATE health_book_admin_recipients " &
                    "SET is_active = 0, " &
                    "deactivated_at = NOW() " &
                    "WHERE id = @id " &
                    "AND owner_user_id = @ownerUserId"

                ' The owner filter limits the update to rows of the current owner, so an id that
                ' belongs to another owner updates nothing.
                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@id", recipientId)
                    cmd.Parameters.AddWithValue("@ownerUserId", ownerUserId)

                    Dim updatedRows As Integer = cmd.ExecuteNonQuery()

                    ' Zero rows means no row with that id exists for this owner; the list is not
                    ' reloaded in that case.
                    If updatedRows = 0 Then
                        MessageBox.Show("Admin email could not be found or does not belong to this account.")
                        Exit Sub
                    End If
                End Using
            End Using

            ' The reload drops the disabled row from view because LoadAdminEmails selects active
            ' rows only.
            LoadAdminEmails()
            MessageBox.Show("Admin email has been disabled.")

        Catch ex As Exception
            MessageBox.Show("Could not disable admin email:" & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
