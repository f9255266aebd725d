Imports System.Globalization
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient

''' <summary>
''' Shows the end-of-trial screen, from which the user can export their own health_books rows to a
''' CSV file during a 15-day grace period, open Activation, or quit the application. The constructor
''' stores the user id and the expiry date with its time removed. On Load, the form enables or
''' disables the download button depending on whether the grace period has passed. The download
''' click checks the same window again, then queries MySQL and asks for a file path. It writes one
''' header line and one quoted, semicolon-separated line per row.
''' </summary>
Public Class TrialOver

    Private ReadOnly _userId As Integer
    Private ReadOnly _expiresOn As Date
    ''' <summary>
    ''' The field initializer runs before either constructor body, so each form instance reads the
    ''' connection string once.
    ''' </summary>
    Private ReadOnly cs As String = GetConnectionString()
    Public Sub New(userId As Integer, expiresOn As DateTime)
        ' The UI culture is set before InitializeComponent so that localized resources load in
        ' that culture; any setting other than "en" falls back to "sr".
        Dim cult As String = My.Settings.Language

        If cult = "en" Then
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("sr")
        End If

        InitializeComponent()
        _userId = userId
        ' Keeping only the date part makes comparisons with Date.Today count whole days.
        _expiresOn = expiresOn.Date
    End Sub
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles downloadalldata.Click

        Try
            ' Validate logged-in user
            If _userId <= 0 Then
                MessageBox.Show(
                    "Invalid logged-in user.",
                    "Data Export",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )
                Return
            End If

            ' 15-day window validation (defense in depth)
            If Date.Today > _expiresOn.AddDays(15) Then
                ' The check is repeated here because the date can change while the form stays
                ' open. For example, with expiry on day 10 the last allowed day is day 25: export
                ' works through day 25 and is refused from day 26.
                MessageBox.Show(
                    "The 15-day data download period has expired.",
                    "Data Export",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                Return
            End If

            ' The Using blocks close the reader and the connection on every early Return below as
            ' well as on exceptions.
            Using conn As New MySqlConnection(cs)
                conn.Open()

                Dim sql As String =
                "SELECT
                    id,
                    first_name,
                    last_name,
                    start_date,
                    end_date,
                    user_email,
                    phone_number,
                    status,
                    comment,
                    date_history,
                    total_failure
                 FROM health_books
                 WHERE user_id = @uid
                 ORDER BY id"

                Using cmd As New MySqlCommand(sql, conn)
                    ' Only rows owned by this user are read, and the id is passed as a parameter
                    ' rather than concatenated into the SQL.
                    cmd.Parameters.AddWithValue("@uid", _userId)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        ' Checking for rows first means the user is never asked for a file path
                        ' when there is nothing to write.
                        If Not reader.HasRows Then
                            MessageBox.Show(
                            "No data was found for your account.",
                            "Data Export",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information
                        )
                            Return
                        End If

                        ' The save dialog opens while the reader is still open, so the connection
                        ' stays busy until the file is written or the dialog is cancelled.
                        Using sfd As New SaveFileDialog()
                            sfd.Filter = "CSV file (*.csv)|*.csv"
                            sfd.FileName = "SBM_health_books_" _
                            & DateTime.Now.ToString("yyyyMMdd_HHmmss") _
                            & ".csv"

                            If sfd.ShowDialog() <> DialogResult.OK Then
                                Return
                            End If

                            ' Passing False overwrites an existing file. UTF8Encoding(True) writes
                            ' a byte-order mark so spreadsheet programs recognise the file as
                            ' UTF-8.
                            Using writer As New StreamWriter(
                            sfd.FileName,
                            False,
                            New UTF8Encoding(True)
                        )
                                ' CSV header
                                writer.WriteLine(
                                "id;first_name;last_name;start_date;end_date;user_email;phone_number;status;comment;date_history;total_failure"
                            )

                                While reader.Read()
                                    ' The field order must match the header line above. The two
                                    ' date columns go through CsvDate, and every other column goes
                                    ' through CsvValue.
                                    Dim line As String =
                                    String.Join(";", {
                                        CsvValue(reader("id")),
                                        CsvValue(reader("first_name")),
                                        CsvValue(reader("last_name")),
                                        CsvDate(reader("start_date")),
                                        CsvDate(reader("end_date")),
                                        CsvValue(reader("user_email")),
                                        CsvValue(reader("phone_number")),
                                        CsvValue(reader("status")),
                                        CsvValue(reader("comment")),
                                        CsvValue(reader("date_history")),
                                        CsvValue(reader("total_failure"))
                                    })
                                    writer.WriteLine(line)
                                End While
                            End Using

                            ' This runs after the writer has been disposed, so the file is flushed
                            ' by the time success is reported.
                            MessageBox.Show(
                            "Your data has been downloaded successfully.",
                            "Data Export",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information
                        )
                        End Using
                    End Using
                End Using
            End Using

        Catch ex As Exception
            ' Failures in connecting, reading, converting dates or writing all end here. They are
            ' shown to the user and not rethrown.
            MessageBox.Show(
            "Data export failed:" & Environment.NewLine &
            Environment.NewLine &
            ex.Message,
            "Data Export",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try

    End Sub
    ''' <summary>
    ''' Nulls and DBNull become an empty quoted field. Embedded quotes are doubled, so a value of
    ''' a"b becomes "a""b". Semicolons inside a value stay intact because the field is quoted.
    ''' </summary>
    Private Function CsvValue(value As Object) As String
        If value Is Nothing OrElse value Is DBNull.Value Then Return """"""
        Dim s As String = value.ToString().Replace("""", """""")
        Return """" & s & """"
    End Function

    ''' <summary>
    ''' The time part is dropped. Convert.ToDateTime throws on a value it cannot convert, and the
    ''' click handler's Catch reports that.
    ''' </summary>
    Private Function CsvDate(value As Object) As String
        If value Is Nothing OrElse value Is DBNull.Value Then Return """"""
        Dim d As Date = Convert.ToDateTime(value)
        Return """" & d.ToString("yyyy-MM-dd") & """"
    End Function
    ''' <summary>
    ''' Writes column names as the header, then each row's values unquoted, with every semicolon
    ''' replaced by a comma so values cannot split fields.
    ''' </summary>
    Private Sub ExportToCsv(table As DataTable, filePath As String)
        Using writer As New StreamWriter(filePath, False, Encoding.UTF8)

            Dim headers = table.Columns.Cast(Of DataColumn)().
                      Select(Function(c) c.ColumnName)
            writer.WriteLine(String.Join(";", headers))

            For Each row As DataRow In table.Rows
                Dim values = row.ItemArray.Select(Function(f) f.ToString().
                          Replace(";"c, ","c))
                writer.WriteLine(String.Join(";", values))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' UserId is assigned before Show so Activation has it when it opens. Activation's control box
    ''' is then disabled and its Guna2Button2 made visible.
    ''' </summary>
    Private Sub create_account_btn_Click(sender As Object, e As EventArgs) Handles create_account_btntr.Click
        Activation.UserId = _userId
        Activation.Show(Me)
        Activation.guna2ControlBox1.Enabled = False
        Activation.Guna2Button2.Visible = True
    End Sub

    ''' <summary>
    ''' The download window ends 15 days after expiry. Once today is past that day, the button is
    ''' disabled and a message is shown.
    ''' </summary>
    Private Sub TrialOver_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Calculate expiration info
        Dim lastDate As Date = _expiresOn.AddDays(15)
        Dim daysLeft As Integer = CInt((lastDate - Date.Today).TotalDays)
        ' If 15 days passed → lock download button
        If Date.Today > lastDate Then
            downloadalldata.Enabled = False
            MessageBox.Show("The 15-day data download period has expired.", "Data Export", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            downloadalldata.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' With this constructor, _userId stays 0 and _expiresOn is the minimum date. Load therefore
    ''' disables the download button, and a click would fail the user check.
    ''' </summary>
    Public Sub New()
        Dim cult As String = My.Settings.Language

        If cult = "en" Then
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("sr")
        End If

        InitializeComponent()
    End Sub

    Private Sub Guna2Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel1.Paint

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, whether the user clicks this button or the control
    ''' box.
    ''' </summary>
    Private Sub Guna2Button1tr_Click(sender As Object, e As EventArgs) Handles Guna2Button1tr.Click, Guna2ControlBox1.Click
        End
    End Sub
End Class
