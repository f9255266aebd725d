Imports MySql.Data.MySqlClient

''' <summary>
''' Licence renewal window opened from the dashboards and from TrialOver: the organization licence
''' form (key entry checked through LicenseService) with its own close switches. A valid key renews
''' the user's licence; the old dashboard, hidden while this window is open, comes back when it closes.
''' </summary>
Public Class Activation

    ''' <summary>
    ''' The account to renew: the signed-in user, or the expired one TrialOver sets.
    ''' </summary>
    Friend Property UserId As Integer = LoggedInUserID

    Private Sub Activation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The inherited controls are already scaled to the screen's font; these two follow them.
        guna2ControlBox1.Left = ClientSize.Width - guna2ControlBox1.Width - 12
        Guna2Button2.Bounds = btnCance.Bounds
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Close()
    End Sub

    Private Sub Activation_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormLicenseActivation sets DialogResult.OK and ResultStatus only for a valid licence.
        If DialogResult = DialogResult.OK Then
            Try
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()
                    Using cmd As New MySqlCommand("UPDATE users SET license_key = @key, expires_on = @exp WHERE id = @uid", conn)
                        cmd.Parameters.AddWithValue("@key", ResultStatus.LicenseKey)
                        cmd.Parameters.AddWithValue("@exp", ResultStatus.ExpiresAt)
                        cmd.Parameters.AddWithValue("@uid", UserId)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                MessageBox.Show("Your licence is valid until " & ResultStatus.ExpiresAt.ToString("dd.MM.yyyy") & ".",
                                "Licence", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Licence could not be saved:" & Environment.NewLine & ex.Message,
                                "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        For Each board As Dashboard In Application.OpenForms.OfType(Of Dashboard)()
            board.Opacity = 1
            board.WindowState = FormWindowState.Normal
        Next
    End Sub
End Class
