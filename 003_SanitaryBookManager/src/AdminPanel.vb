Imports MySql.Data.MySqlClient

''' <summary>
''' Workgroup window opened from the dashboards and SettingsNew. It lists the group's helper accounts
''' (users with is_admin_helper = 1) as adminUserControl rows and adds one in the signed-in user's
''' group, with the same licence and expiry. A licensed account gives each member one of the free seats
''' of licenses.max_users. In organization database mode adding is locked, as DashboardNew sets it.
''' </summary>
Public Class AdminPanel

    Private Sub AdminPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A closed window is made anew by its next Show, so the organization lock is set here as well.
        If IsLocalDatabase Then
            Guna2Button1.Enabled = False
            PictureBox3.Visible = True
            Label2.Visible = True
        End If
        LoadMembers()
    End Sub

    Private Sub LoadMembers()
        flpMembers.Controls.Clear()
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("SELECT id, full_name, email FROM users WHERE group_id = @gid AND is_admin_helper = 1 ORDER BY full_name, email", conn)
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim row As New adminUserControl With {.DatabaseId = Convert.ToInt32(reader("id"))}
                            row.lblFullName.Text = Convert.ToString(reader("full_name"))
                            row.lblEmail.Text = Convert.ToString(reader("email"))
                            row.inicijali_btn.Text = String.Concat(row.lblFullName.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Take(2).Select(Function(w) Char.ToUpper(w(0))))
                            AddHandler row.Deleted, Sub() LoadMembers()
                            flpMembers.Controls.Add(row)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Dim email As String = txtEmail.Text.Trim()
        If txtFullName.Text.Trim() = "" OrElse email = "" OrElse txtPassword.Text = "" Then
            MessageBox.Show("Please fill in all fields.", "Workgroup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If Not AdminMain.IsValidEmailAddress(email) Then
            MessageBox.Show("Email address is not valid.", "Workgroup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtEmail.Focus()
            Return
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("SELECT COUNT(*) FROM users WHERE email = @email", conn)
                    cmd.Parameters.AddWithValue("@email", email)
                    If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("An account with this email already exists.", "Workgroup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return
                    End If
                End Using

                Dim licenseKey As String
                Using cmd As New MySqlCommand("SELECT license_key FROM users WHERE id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    licenseKey = Convert.ToString(cmd.ExecuteScalar())
                End Using

                ' The seat and the member are saved together, so a failed insert takes no seat.
                Using tx As MySqlTransaction = conn.BeginTransaction()
                    ' A trial account has no licence key and so no seats to take.
                    If licenseKey <> "" Then
                        Using cmd As New MySqlCommand("UPDATE licenses SET used_users = used_users + 1 WHERE license_key = @key AND used_users < max_users", conn, tx)
                            cmd.Parameters.AddWithValue("@key", licenseKey)
                            If cmd.ExecuteNonQuery() = 0 Then
                                MessageBox.Show("Your licence has no free seat for another member.", "Workgroup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Return
                            End If
                        End Using
                    End If

                    Using cmd As New MySqlCommand("INSERT INTO users (email, password, full_name, group_id, license_key, expires_on, is_admin_helper)
                                                   SELECT @email, @password, @name, group_id, license_key, expires_on, 1 FROM users WHERE id = @uid", conn, tx)
                        cmd.Parameters.AddWithValue("@email", email)
                        cmd.Parameters.AddWithValue("@password", HashPassword(txtPassword.Text))
                        cmd.Parameters.AddWithValue("@name", txtFullName.Text.Trim())
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.ExecuteNonQuery()
                    End Using
                    tx.Commit()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        txtFullName.Clear()
        txtEmail.Clear()
        txtPassword.Clear()
        LoadMembers()
        MessageBox.Show("The member has been added to your workgroup.", "Workgroup", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
