Imports MySql.Data.MySqlClient

''' <summary>
''' Failure history of one health book, newest first, opened from a UserFailureReport row.
''' </summary>
Public Class frmFailureDetails
    Private ReadOnly _hbId As Integer

    Sub New(hbId As Integer)
        InitializeComponent()
        _hbId = hbId
    End Sub

    Private Sub frmFailureDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFailedSanitary()
    End Sub

    ''' <summary>
    ''' One Histroy row per health_book_history entry of the book. An empty history leaves the list
    ''' empty; any error is shown and the rows read so far stay.
    ''' </summary>
    Private Sub LoadFailedSanitary()
        flpFailures.Controls.Clear()
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("SELECT fail_date, comment
                 FROM health_book_history
                 WHERE health_book_id = @hb
                 ORDER BY fail_date DESC", conn)
                    cmd.Parameters.AddWithValue("@hb", _hbId)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim history As New Histroy()
                            history.lblDate.Text = Convert.ToDateTime(reader("fail_date")).ToString("yyyy-MM-dd")
                            history.komentari.Text = reader("comment").ToString()
                            ' Records are deleted only from the profile screen.
                            history.btnDelete.Visible = False
                            flpFailures.Controls.Add(history)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
