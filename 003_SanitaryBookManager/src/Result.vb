' Shows health-book entries whose first or last name contains the typed search text, as
' ResultItemControl items in FlowPanelResults. PerformSearch is the common path: it runs on each
' text change while the search box has focus and when TimerSearch ticks. It clears the panel,
' queries MySQL and builds one item per row with its decoded picture. In local mode
' (IsLocalDatabase) only rows with user_id 0 are matched; otherwise matches are limited to books
' whose owning user belongs to LoggedInGroupID. LoadAllUsers fills a list of the logged-in user's
' books, which RenderAllUsersDisabled shows as disabled items.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class Result
    Public Property HbId As Integer

    Private Sub Result_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FlowPanelResults.Controls.Clear()
    End Sub

    ''' <summary>
    ''' LoadAllUsers fills this list and RenderAllUsersDisabled reads it; each load clears it first,
    ''' so entries never pile up across calls.
    ''' </summary>
    Private AllUsers As New List(Of UserData)

    Private Class UserData
        Public Property HbId As Integer
        Public Property FullName As String
        Public Property Picture As Image
    End Class

    ''' <summary>
    ''' Errors from the connection, the query or image decoding are shown in a message box, and
    ''' AllUsers keeps whatever rows were added before the failure.
    ''' </summary>
    Private Sub LoadAllUsers()
        AllUsers.Clear()
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim sql As String = "SELECT id, first_name, last_name, picture
                 FROM health_books
                 WHERE user_id = @uid 
                 ORDER BY first_name ASC"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    Using rdr As MySqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            Dim pic As Image = Nothing
                            If Not IsDBNull(rdr("picture")) Then
                                Dim imgData As Byte() = CType(rdr("picture"), Byte())
                                Using ms As New MemoryStream(imgData)
                                    Using img As Image = Image.FromStream(ms)
                                        ' Image.FromStream needs its stream open for the image's
                                        ' whole lifetime, so the decoded image is copied into a
                                        ' new Bitmap before the MemoryStream and the source image
                                        ' are disposed.
                                        pic = New Bitmap(img)
                                    End Using
                                End Using
                            End If

                            AllUsers.Add(New UserData With {
                            .HbId = CInt(rdr("id")),
                            .FullName = CStr(rdr("first_name") & " " & rdr("last_name")),
                            .Picture = pic
                        })
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error loading users: " & ex.Message)
        End Try
    End Sub

    Private Sub RenderAllUsersDisabled()
        FlowPanelResults.Controls.Clear()
        For Each usr In AllUsers
            Dim item As New ResultItemControl(usr.HbId, usr.FullName, usr.Picture)
            ' These items display the entries but do not respond to user input.
            item.Enabled = False
            FlowPanelResults.Controls.Add(item)
        Next
    End Sub

    Private Sub PerformSearch()
        If IsLocalDatabase Then
            Dim searchText As String = searchtxt.Text.Trim()
            ' Blank or whitespace-only text empties the panel and skips the query, so clearing the
            ' box removes old results.
            If searchText = "" Then
                ClearAndDispose(FlowPanelResults)
                Return
            End If

            ' Existing items are removed before new rows are added, so results from earlier
            ' keystrokes do not stay visible.
            ClearAndDispose(FlowPanelResults)
            Dim conStr As String = GetConnectionString()

            Try
                Using conn As New MySqlConnection(conStr)
                    conn.Open()
                    ' In local mode only rows with user_id 0 are matched, and the @s pattern is
                    ' applied to both name columns.
                    Dim sql As String =
                    "SELECT id, first_name, last_name, picture
             FROM health_books 
             WHERE user_id = 0
             AND (first_name LIKE @s OR last_name LIKE @s)
             ORDER BY first_name ASC"

                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@user_id", 0)
                        ' Wrapping the text in % makes LIKE match anywhere in the name, so the
                        ' text "an" matches both "Ana" and "Ivan".
                        cmd.Parameters.AddWithValue("@s", "%" & searchText & "%")

                        Using rdr As MySqlDataReader = cmd.ExecuteReader()
                            While rdr.Read()
                                Dim hbId As Integer = CInt(rdr("id"))
                                Dim fullName As String =
                                rdr("first_name").ToString() & " " & rdr("last_name").ToString()
                                Dim rowPic As Image = Nothing
                                If Not IsDBNull(rdr("picture")) Then
                                    Dim byteData As Byte() = CType(rdr("picture"), Byte())
                                    Using ms As New MemoryStream(byteData)
                                        Using img As Image = Image.FromStream(ms)
                                            rowPic = New Bitmap(img)
                                        End Using
                                    End Using
                                End If

                                ' Each row becomes one control, and a row without a picture passes
                                ' Nothing as the image.
                                Dim resultItem As New ResultItemControl(hbId, fullName, rowPic)
                                FlowPanelResults.Controls.Add(resultItem)
                            End While
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Search error: " & ex.Message)
            End Try
        Else

            Dim searchText As String = searchtxt.Text.Trim()
            If searchText = "" Then
                ClearAndDispose(FlowPanelResults)
                Return
            End If

            ClearAndDispose(FlowPanelResults)
            Dim conStr As String = GetConnectionString()

            Try
                Using conn As New MySqlConnection(conStr)
                    conn.Open()
                    ' Health books are matched through their owning user, so every book that
                    ' belongs to any user in the logged-in group can appear.
                    Dim sql As String =
                    "SELECT hb.id, hb.first_name, hb.last_name, hb.picture
             FROM health_books hb
             JOIN users u ON u.id = hb.user_id
             WHERE u.group_id = @gid
             AND (hb.first_name LIKE @s OR hb.last_name LIKE @s)
             ORDER BY hb.first_name ASC"

                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                        cmd.Parameters.AddWithValue("@s", "%" & searchText & "%")

                        Using rdr As MySqlDataReader = cmd.ExecuteReader()
                            While rdr.Read()
                                Dim hbId As Integer = CInt(rdr("id"))
                                Dim fullName As String =
                                rdr("first_name").ToString() & " " & rdr("last_name").ToString()
                                Dim rowPic As Image = Nothing
                                If Not IsDBNull(rdr("picture")) Then
                                    Dim byteData As Byte() = CType(rdr("picture"), Byte())
                                    Using ms As New MemoryStream(byteData)
                                        Using img As Image = Image.FromStream(ms)
                                            rowPic = New Bitmap(img)
                                        End Using
                                    End Using
                                End If

                                Dim resultItem As New ResultItemControl(hbId, fullName, rowPic)
                                FlowPanelResults.Controls.Add(resultItem)
                            End While
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("Search error: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Stopping the timer first means each start produces only one search; the timer has to be
    ''' started again before it searches again.
    ''' </summary>
    Private Sub TimerSearch_Tick(sender As Object, e As EventArgs) Handles TimerSearch.Tick
        TimerSearch.Stop()

        Dim debug As String = searchtxt.Text.Trim()
        MessageBox.Show("Searching for: '" & debug & "'" & vbCrLf & "LoggedInUserID = " & LoggedInUserID)

        PerformSearch()

    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Changes made while the box is not focused, such as text set from code elsewhere, do not
        ' trigger a search.
        If Not searchtxt.Focused Then
            Return
        End If
        PerformSearch()
    End Sub

    Private Sub Result_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form raises a click on a dashboard button, so that button's handler runs
        ' every time the form closes.
        DashboardNew.Guna2Button9.PerformClick()

    End Sub
End Class
