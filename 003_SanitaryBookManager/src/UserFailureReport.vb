' Shows one health book's failure summary (full name, photo, last failure date and failure total)
' read from the MySQL health_books table. The constructor stores the ids and loads the row at
' once, so the labels are filled before the caller gets the instance. ShowMoreButton opens
' frmFailureDetails for the same health book id. Shared hover and leave handlers tint the card
' panel.
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class UserFailureReport
    Private _hbId As Integer
    Private _userId As Integer

    Public ReadOnly Property FullName As String
        Get
            Return LabelFullName.Text
        End Get
    End Property


    ''' <summary>
    ''' InitializeComponent must run before LoadUserData, because the load writes straight into the
    ''' designer-created labels and picture box.
    ''' </summary>
    Sub New(hbId As Integer, userId As Integer)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _hbId = hbId
        _userId = userId
        LoadUserData()
    End Sub

    ''' <summary>
    ''' Sets placeholder text for the date, total, name and picture labels before any data arrives.
    ''' </summary>
    Private Sub SetupControls()
        ' Initialize default values
        LabelStartDate.Text = "Data: " & DateTime.Now.ToString("dd.MM.yyyy.")
        LabelFailureCount.Text = "Total: 0"
        LabelFullName.Text = "Loading..."
        PictureData.Image = Nothing
    End Sub

    Public Sub LoadUserData()
        Try
            Dim connStr As String = GetConnectionString()
            Using conn As New MySqlConnection(connStr)
                conn.Open()
                ' Filtering on id returns at most one row. If no row matches, the labels keep
                ' their designer values.
                Using cmd As New MySqlCommand("
    SELECT first_name, last_name, picture, total_failure, date_history
    FROM health_books
    WHERE id = @hbId
    ORDER BY date_history DESC LIMIT 1", conn)

                    cmd.Parameters.AddWithValue("@hbId", _hbId)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        If reader.Read() Then
                            ' Load full name
                            LabelFullName.Text = reader("first_name").ToString() & " " & reader("last_name").ToString()

                            ' Load picture
                            If Not IsDBNull(reader("picture")) Then
                                ' DirectCast throws if the column is not a byte array. The outer
                                ' Catch then reports the error.
                                Dim img() As Byte = DirectCast(reader("picture"), Byte())
                                Using ms As New MemoryStream(img)
                                    ' The image is copied into a new Bitmap so the stream and
                                    ' temporary image can be disposed. An image from
                                    ' Image.FromStream needs its stream to stay open.
                                    Using tmp As Image = Image.FromStream(ms)
                                        PictureData.Image = New Bitmap(tmp)
                                    End Using
                                End Using
                            End If

                            ' Extract last date from date_history to show as last fail date
                            If Not IsDBNull(reader("date_history")) Then
                                Dim dateHistoryStr As String = reader("date_history").ToString()
                                ' date_history is a comma-separated list, and the last entry
                                ' counts as the latest failure. RemoveEmptyEntries drops a
                                ' trailing empty piece, so "a,b," gives ["a","b"] and "b" is used.
                                Dim dates As String() = dateHistoryStr.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                                If dates.Length > 0 Then
                                    Dim lastDateStr As String = dates(dates.Length - 1).Trim()
                                    Dim lastDate As DateTime
                                    ' Parsing uses the current culture. An entry that fails to
                                    ' parse shows "Never", the same as no history.
                                    If DateTime.TryParse(lastDateStr, lastDate) Then
                                        LabelStartDate.Text = "Last fail: " & lastDate.ToString("yyyy-MM-dd")
                                    Else
                                        LabelStartDate.Text = "Last fail: Never"
                                    End If
                                Else
                                    LabelStartDate.Text = "Last fail: Never"
                                End If
                            Else
                                LabelStartDate.Text = "Last fail: Never"
                            End If

                            ' Load total failures count
                            LabelFailureCount.Text = "Total: " & reader("total_failure").ToString()
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Connection, query or image errors all end here. Labels already set before the error
            ' keep their new values.
            MessageBox.Show("Error loading: " & ex.Message)
        End Try
    End Sub

    Private Sub ShowMoreButton_Click(sender As Object, e As EventArgs) Handles ShowMoreButton.Click
        ' ShowDialog blocks until the details form closes.
        Dim frmFD As New frmFailureDetails(_hbId)
        frmFD.ShowDialog()
    End Sub

    Private Sub UserFailureReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub LabelFailureCount_Click(sender As Object, e As EventArgs) Handles LabelFailureCount.Click

    End Sub

    ''' <summary>
    ''' One handler covers the panel and every child control, so the highlight stays while the
    ''' pointer is over any part of the card.
    ''' </summary>
    Private Sub ShowMoreButton_MouseHover(sender As Object, e As EventArgs) Handles ShowMoreButton.MouseHover, LabelStartDate.MouseHover, LabelFullName.MouseHover, LabelFailureCount.MouseHover, Guna2Panel3.MouseHover, PictureData.MouseHover
        Guna2Panel3.FillColor = Color.WhiteSmoke

    End Sub

    ''' <summary>
    ''' Leaving the panel or any child resets the fill to white.
    ''' </summary>
    Private Sub Guna2Panel3_MouseLeave(sender As Object, e As EventArgs) Handles Guna2Panel3.MouseLeave, ShowMoreButton.MouseLeave, LabelStartDate.MouseLeave, LabelFullName.MouseLeave, LabelFailureCount.MouseLeave, PictureData.MouseLeave
        Guna2Panel3.FillColor = Color.White
    End Sub
End Class
