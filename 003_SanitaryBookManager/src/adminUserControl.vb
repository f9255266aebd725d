''' <summary>
''' A list item control for one group member, identified by DatabaseId. Its delete button asks for
''' confirmation. On one connection it then reads the member's license key, deletes the row only if
''' it is an admin helper, and lowers that license's used_users count when a key was found. Success
''' raises Deleted, and any exception shows an error box instead. The hover handlers tint the
''' background unless IsSelected is set, and this control only reads that flag, never sets it.
''' </summary>
Public Class adminUserControl
    Public Event Deleted(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Set from outside; while true, the hover handlers leave BackColor alone so the selected look
    ''' is kept.
    ''' </summary>
    Public Property IsSelected As Boolean = False
    ''' <summary>
    ''' Row id in users; both the license lookup and the delete filter on it.
    ''' </summary>
    Public Property DatabaseId As Integer
    Private Sub adminUserControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub guna2Button1_Click(sender As Object, e As EventArgs) Handles guna2Button1.Click
        Dim potvrda As DialogResult = MessageBox.Show("Are you sure you want to delete this group member?",
                                                   "Delete",
                                                   MessageBoxButtons.YesNo,
                                                   MessageBoxIcon.Question)

        ' Answering No closes the dialog with nothing read or changed.
        If potvrda = DialogResult.Yes Then
            Try
                ' --- Read connection settings from Registry ---
                Dim licensekey As String = ""

                Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
                Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
                Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "example_healty_book")
                Dim user As String = RegistrySecureSettings.ReadStringSecure("DbUser", "example_admin")
                Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
                Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

                Dim connStr As String = GetConnectionString()

                ' --- Query from database ---
                Using conn As New MySql.Data.MySqlClient.MySqlConnection(connStr)
                    conn.Open()
                    ' The key is read before the delete because afterwards the row, and its key,
                    ' no longer exist.
                    Dim sql2 As String = "SELECT license_key FROM users WHERE id = @id"
                    Using licencekeycmd As New MySql.Data.MySqlClient.MySqlCommand(sql2, conn)
                        licencekeycmd.Parameters.AddWithValue("@id", DatabaseId)

                        Dim result As Object = licencekeycmd.ExecuteScalar()
                        ' A missing row or a NULL key leaves licensekey empty, so no seat is
                        ' released later.
                        If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                            licensekey = result.ToString()
                        End If
                    End Using

                    ' --- Uradi DELETE ---
                    Dim sql As String = "DELETE FROM users WHERE id = @id AND is_admin_helper = 1"
                    ' With the is_admin_helper = 1 condition, a non-helper row with this id
                    ' matches nothing and stays in place, and the throw then stops before any
                    ' license update.
                    Using delete As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                        delete.Parameters.AddWithValue("@id", DatabaseId)
                        ' Nothing deleted gives no seat back (the Catch shows why).
                        If delete.ExecuteNonQuery() = 0 Then Throw New InvalidOperationException("This group member was not found.")
                    End Using
                    ' An empty key means there is nothing to release, and the delete still counts
                    ' as done.
                    If licensekey = "" Then

                    Else
                        ' The used_users > 0 guard stops the count at zero; at 0 the update
                        ' matches no row and changes nothing, without raising an error.
                        Dim sql3 As String = "UPDATE licenses SET used_users = used_users - 1 WHERE license_key = @key AND used_users > 0"
                        Using releasestatuscmd As New MySql.Data.MySqlClient.MySqlCommand(sql3, conn)
                            releasestatuscmd.Parameters.AddWithValue("@key", licensekey)
                            releasestatuscmd.ExecuteNonQuery()

                        End Using
                    End If


                End Using

                ' --- Notify ---
                MessageBox.Show("The user has been deleted and the license has been released..", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)


                ' The host reloads its list on this event.
                RaiseEvent Deleted(Me, EventArgs.Empty)
            Catch ex As Exception
                ' Any failure shows its message and skips the Deleted event.
                MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wired to the control and its child controls, so moving onto a child reapplies the tint that
    ''' the parent's MouseLeave has just cleared.
    ''' </summary>
    Private Sub guna2Button1_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, guna2Button1.MouseEnter, lblEmail.MouseEnter, lblFullName.MouseEnter, inicijali_btn.MouseEnter
        If Not IsSelected Then
            Me.BackColor = Color.LightBlue
        End If
    End Sub

    ''' <summary>
    ''' WhiteSmoke is the resting colour restored when the pointer leaves.
    ''' </summary>
    Private Sub guna2Button1_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, guna2Button1.MouseLeave, lblEmail.MouseLeave, lblFullName.MouseLeave, inicijali_btn.MouseLeave
        If Not IsSelected Then
            Me.BackColor = Color.WhiteSmoke
        End If
    End Sub
End Class
