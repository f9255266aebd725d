' Filters and pages the health-book rows held in the database_load panel, counts books in MySQL
' for the statistics labels and progress bars, and loads the user_id = 0 books as list controls.
' LoadEmployeesLocal marks overdue books 'Expire', builds one sqldatabaselist per row with its
' warning state and event handlers, then runs the stats, scroll-layout, alert and pagination steps
' in that order. ApplyPagination works from form state shared with the search box and page-size
' combo handlers: currentSearchText, activeMemberFilter, pageSize and currentPage. A pageSize of
' zero or less puts every matching row on a single page. Smaller helpers build connection strings,
' check administrator rights and the SBMService Windows service, and set up panel scroll bars.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Text.Json
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers


Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the form can attach to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents Guna2Button13 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Guna2Button14 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label21 As Label
    Friend WithEvents orgpanel1 As Panel
    Private WithEvents Label22 As Label
    Public WithEvents tab5 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab4 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab3 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab2 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents tab1 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t6 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents pnlMissingResultsAlert As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents PictureBox6 As PictureBox
    Private WithEvents lblMissingResultsAlert As Label
    Friend WithEvents Guna2Button6 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Panel1 As Panel
    Private WithEvents Label23 As Label

    Public Property DashboardRef As Dashboard

    ''' <summary>
    ''' A row passes only if it matches both the text search and the active member filter. The text
    ''' search is a case-insensitive substring test on name, email and phone, and it is skipped when
    ''' the search text is blank or only spaces.
    ''' </summary>
    Private Function MatchesCurrentFilter(item As sqldatabaselist) As Boolean
        Dim searchText As String = currentSearchText.Trim().ToLowerInvariant()

        If searchText <> "" Then
            Dim name As String = item.fullname.Text.ToLowerInvariant()
            Dim email As String = item.email.Text.ToLowerInvariant()
            Dim phone As String = item.lblphone.Text.ToLowerInvariant()

            Dim textMatch As Boolean = name.Contains(searchText) OrElse
                                   email.Contains(searchText) OrElse
                                   phone.Contains(searchText)

            If Not textMatch Then Return False
        End If

        ' All returns before any date parsing, so rows with an empty end date still show under it.
        If activeMemberFilter = MemberFilterMode.All Then
            Return True
        End If

        ' Invalid depends only on the status field, not on any date.
        If activeMemberFilter = MemberFilterMode.Invalid Then
            Return item.status.Equals("Invalid", StringComparison.OrdinalIgnoreCase)
        End If

        ' Expired and Under30Days need a parseable end date. Rows loaded with a NULL end date have
        ' empty enddata text, so TryParse fails and they are left out of both filters.
        Dim endDateValue As Date
        If Not Date.TryParse(item.enddata.Text, endDateValue) Then
            Return False
        End If

        Select Case activeMemberFilter
            Case MemberFilterMode.Expired
                Return endDateValue.Date < Date.Today

            Case MemberFilterMode.Under30Days
                ' Both sides are whole dates, so TotalDays is a whole number. An end date 10 days
                ' ahead gives 10 and is included, today gives 0 and is included, and yesterday
                ' gives -1 and is excluded because it belongs under Expired.
                Dim daysLeft As Integer = CInt((endDateValue.Date - Date.Today).TotalDays)
                Return daysLeft >= 0 AndAlso daysLeft <= 30

            Case Else
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Hides every row, then shows only the slice of matching rows for the current page, clamping
    ''' currentPage and updating the range label and navigation buttons. Layout is suspended so that
    ''' toggling many controls causes one relayout, and the Finally block resumes it even if
    ''' something throws.
    ''' </summary>
    Private Sub ApplyPagination()
        database_load.SuspendLayout()
        Try
            Dim allControls As List(Of sqldatabaselist) =
                database_load.Controls.OfType(Of sqldatabaselist)().ToList()
            Dim matchingControls As List(Of sqldatabaselist) =
                allControls.Where(Function(item) MatchesCurrentFilter(item)).ToList()

            ' Every row is hidden first so that rows from the previous page, or rows that no
            ' longer match, do not stay visible.
            For Each ctrl In allControls
                ctrl.Visible = False
            Next

            Dim totalItems As Integer = matchingControls.Count
            Dim pageCount As Integer

            If pageSize <= 0 Then
                pageCount = 1
            Else
                ' Example: 25 matches at size 10 gives Ceiling(2.5) = 3 pages. Zero matches gives
                ' 0, which is raised to 1 so the clamp below can leave currentPage at 1.
                pageCount = CInt(Math.Ceiling(totalItems / pageSize))
                If pageCount < 1 Then pageCount = 1
            End If

            ' Keeps the page valid after the filter shrinks the list. For example, on page 3 a
            ' search that leaves 12 rows at size 10 drops back to page 2.
            If currentPage < 1 Then currentPage = 1
            If currentPage > pageCount Then currentPage = pageCount

            Dim skipCount As Integer
            If pageSize <= 0 Then
                skipCount = 0
            Else
                ' Example: page 3 at size 10 skips the first 20 matches.
                skipCount = (currentPage - 1) * pageSize
            End If

            Dim visibleItems As IEnumerable(Of sqldatabaselist)
            If pageSize <= 0 Then
                visibleItems = matchingControls
            Else
                visibleItems = matchingControls.
                    Skip(skipCount).
                    Take(pageSize)
            End If

            For Each ctrl In visibleItems
                ctrl.Visible = True
            Next

            If totalItems = 0 Then
                lblItemsInfo.Text = "0 of 0 items"
            Else
                Dim firstIndex As Integer
                Dim lastIndex As Integer

                If pageSize <= 0 Then
                    firstIndex = 1
                    lastIndex = totalItems
                Else
                    firstIndex = skipCount + 1
                    ' Example: 25 matches, page 3, size 10 gives firstIndex 21 and lastIndex
                    ' Min(30, 25) = 25, so the label reads "21-25 of 25 items".
                    lastIndex = Math.Min(skipCount + pageSize, totalItems)
                End If

                lblItemsInfo.Text =
                    (firstIndex).ToString() & "-" &
                    (lastIndex).ToString() & " of " &
                    totalItems.ToString() & " items"
            End If

            lblCurrentPage.Text = currentPage.ToString()

            ' With pageSize at zero or less there is one page, so both buttons stay disabled.
            btnPreviousPage.Enabled = pageSize > 0 AndAlso currentPage > 1
            btnNextPage.Enabled = pageSize > 0 AndAlso currentPage < pageCount
        Finally
            ' After the new page is laid out, scrolling returns to the top so the first row of the
            ' page is visible.
            database_load.ResumeLayout(True)
            database_load.PerformLayout()
            database_load.AutoScrollPosition = New Point(0, 0)
        End Try
    End Sub

    Private Sub cmbPageSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPageSize.SelectedIndexChanged
        ' Nothing selected leaves pageSize and the current page unchanged.
        If cmbPageSize.SelectedItem Is Nothing Then Exit Sub

        Dim selectedText As String = cmbPageSize.SelectedItem.ToString()

        ' "All" maps to 0, which ApplyPagination treats as no paging. Numeric text is used as is,
        ' so "0" or a negative number also shows everything. Text that does not parse falls back
        ' to 10.
        If selectedText.Equals("All", StringComparison.OrdinalIgnoreCase) Then
            pageSize = 0
        Else
            Dim selectedSize As Integer
            If Integer.TryParse(selectedText, selectedSize) Then
                pageSize = selectedSize
            Else
                pageSize = 10
            End If
        End If

        ' Returns to page 1 because the old page number may not exist under the new size.
        currentPage = 1
        ApplyPagination()
    End Sub

    Private Sub search_txt_TextChanged(sender As Object, e As EventArgs) Handles search_txt.TextChanged
        ' The raw text is stored, and MatchesCurrentFilter trims and lowercases it. Each keystroke
        ' repaginates from page 1.
        currentSearchText = search_txt.Text
        currentPage = 1
        ApplyPagination()
    End Sub

    Private Sub RefreshServiceFirstRunPanel()
        Dim isAdmin As Boolean = IsRunningAsAdministrator()
        Dim serviceInstalled As Boolean = IsSBMServiceInstalled()
    End Sub

    ''' <summary>
    ''' Looks through installed services for the name SBMService, ignoring case. Any exception while
    ''' listing services is treated as not installed.
    ''' </summary>
    Private Function IsSBMServiceInstalled() As Boolean
        Try
            Dim services = System.ServiceProcess.ServiceController.GetServices()
            For Each svc In services
                If String.Equals(svc.ServiceName, "SBMService", StringComparison.OrdinalIgnoreCase) Then
                    Return True
                End If
            Next
        Catch
        End Try

        Return False
    End Function

    ''' <summary>
    ''' True when the current Windows identity is in the built-in Administrators role. The identity
    ''' is disposed by Using, and any failure reads as not an administrator.
    ''' </summary>
    Private Function IsRunningAsAdministrator() As Boolean
        Try
            Using identity As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
                Dim principal As New System.Security.Principal.WindowsPrincipal(identity)
                Return principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Local mode takes each part from RegistrySecureSettings, passing a default for each key.
    ''' Remote mode takes only the server name from My.Settings and fixes the port, database, user
    ''' and SSL mode.
    ''' </summary>
    Public Function GetFormConnectionString() As String
        Dim connStr As String

        If Module1.IsLocalDatabase Then
            ' Local database
            Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            ' The values are joined into semicolon-separated key=value pairs in the form that
            ' MySqlConnection accepts.
            connStr =
        "Server=" & dbServer & ";" &
        "Port=" & CStr(dbPort) & ";" &
        "Database=" & dbName & ";" &
        "Uid=" & dbUser & ";" &
        "Pwd=" & dbPassword & ";" &
        "SslMode=" & sslMode & ";" &
        "AllowPublicKeyRetrieval=True;"
        Else
            ' Remote database
            connStr =
        "Server=" & My.Settings.GlobalServer & ";" &
        "Port=3306;" &
        "Database=obvevan_healty_book;" &
        "Uid=obvevan_admin;" &
        "Pwd=YOUR_DB_PASSWORD;" &
        "SslMode=Required;" &
        "AllowPublicKeyRetrieval=True;"
        End If

        Return connStr
    End Function


    ''' <summary>
    ''' Gives every child the panel's client width minus 2 and a fixed height of 86.
    ''' SrediScrollBarove then narrows the widths again, and its width is the one that stays.
    ''' </summary>
    Private Sub database_load_SizeChanged(sender As Object, e As EventArgs) Handles database_load.SizeChanged
        For Each ctrl As Control In database_load.Controls
            ctrl.Size = New Size(database_load.ClientSize.Width - 2, 86)
        Next
        SrediScrollBarove()
    End Sub
    ''' <summary>
    ''' A null or empty array returns Nothing. The decoded bitmap is copied into a new Bitmap so
    ''' that the returned image does not depend on the MemoryStream, which GDI+ needs to stay open
    ''' for a stream-backed bitmap.
    ''' </summary>
    Private Function BytesToImage(bytes As Byte()) As Image
        If bytes Is Nothing OrElse bytes.Length = 0 Then
            Return Nothing
        End If

        Using ms As New MemoryStream(bytes)
            Using tmp As New Bitmap(ms)
                Return New Bitmap(tmp)
            End Using
        End Using
    End Function

    ' Shows or hides a panel's scroll bar (0 = horizontal, 1 = vertical), as user32's ShowScrollBar does.
    Private Shared Function ShowScrollBar(hWnd As IntPtr, wBar As Integer, bShow As Boolean) As Boolean
        ' Maps the handle back to its managed control, so it works only for handles of
        ' ScrollableControl instances in this process; any other handle returns False.
        Dim panel = TryCast(Control.FromHandle(hWnd), ScrollableControl)
        If panel Is Nothing Then Return False
        ' Any wBar other than 0 is treated as vertical.
        If wBar = 0 Then panel.HorizontalScroll.Visible = bShow Else panel.VerticalScroll.Visible = bShow
        Return True
    End Function

    Private Sub SrediScrollBarove()
        ' Enable AutoScroll
        database_load.AutoScroll = True

        ' Set WrapContents to False
        database_load.WrapContents = False

        ' Set FlowDirection to TopDown
        database_load.FlowDirection = FlowDirection.TopDown

        ' Optional: Ensure controls resize to fit the panel width
        For Each ctrl As Control In database_load.Controls
            ' Example: client width 800 with a horizontal margin of 6 gives rows 784 pixels wide.
            ctrl.Width = database_load.ClientSize.Width - ctrl.Margin.Horizontal - 10
            ' -10 to account for the scroll bar width
        Next

        ' Ensure the panel doesn't show both scrollbars
        ShowScrollBar(database_load.Handle, 0, False)  ' Hide horizontal scrollbar
    End Sub

    Private Sub SrediNextExpireScroll()
        ' Gives nextexpirepanel the same single-column, non-wrapping layout as database_load, with
        ' no padding.
        With nextexpirepanel
            .AutoScroll = True
            .WrapContents = False
            .FlowDirection = FlowDirection.TopDown
            .Padding = New Padding(0)
        End With

        ' Hide the native vertical scrollbar.
        ShowScrollBar(nextexpirepanel.Handle, 1, False)
        ' The Guna scroll bar is hidden too, so neither vertical bar is shown for this panel.
        Guna2VScrollBar2.Visible = False
    End Sub

    ''' <summary>
    ''' Group-scoped twin of UpdateDashboardStatsLocal: the same counts over the books of the
    ''' logged-in user's group, the rows the global list shows.
    ''' </summary>
    Private Sub UpdateDashboardStats()
        ' The @gid placeholder in this scope is filled from LoggedInGroupID, which
        ' UpdateDashboardStatsLocal binds on each command.
        UpdateDashboardStatsLocal("user_id IN (SELECT id FROM users WHERE group_id = @gid)")
    End Sub

    Private Sub UpdateDashboardStatsLocal(Optional scope As String = "user_id = 0")
        Dim connStr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(connStr)
                Dim totalBooks As Integer
                conn.Open()
                Dim validBooks, expiredBooks, invalidBooks As Integer

                ' Every count is limited to the scope, user_id = 0 unless a caller passes another.
                Using cmdTotal As New MySqlCommand("SELECT COUNT(*) FROM health_books WHERE " & scope & ";", conn)
                    cmdTotal.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    totalBooks = CInt(cmdTotal.ExecuteScalar())
                End Using

                Using cmdValid As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND status = 'Valid' AND end_date >= CURDATE();", conn)
                    cmdValid.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    validBooks = CInt(cmdValid.ExecuteScalar())
                End Using

                Using cmdExpired As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND end_date < CURDATE();", conn)
                    cmdExpired.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    expiredBooks = CInt(cmdExpired.ExecuteScalar())
                End Using

                Using cmdInvalid As New MySqlCommand("SELECT COUNT(*) FROM health_books 
                  WHERE " & scope & " AND status = 'Invalid';", conn)
                    cmdInvalid.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    invalidBooks = CInt(cmdInvalid.ExecuteScalar())
                End Using

                ' Rounds to a whole percent and returns 0 when the total is 0, avoiding a division
                ' by zero. Example: 5 of 8 is 62.5, which Math.Round's default to-even rounding
                ' makes 62.
                Dim getPercent = Function(value As Integer) If(totalBooks = 0, 0, CInt(Math.Round(value * 100.0 / totalBooks)))

                lblTotalBooks.Text = totalBooks.ToString()
                lblValidBooks.Text = String.Format("{0} ({1}%)", validBooks, getPercent(validBooks))
                lblExpiredBooks.Text = String.Format("{0} ({1}%)", expiredBooks, getPercent(expiredBooks))
                lblkliconose.Text = String.Format("{0} ({1}%)", invalidBooks, getPercent(invalidBooks))

                ' Maximum is at least 1 so that the bars still have a valid range when there are
                ' no books, and each Value is capped at Maximum.
                prgValidBooks.Maximum = Math.Max(totalBooks, 1)
                prgValidBooks.Value = Math.Min(validBooks, prgValidBooks.Maximum)

                prgExpiredBooks.Maximum = Math.Max(totalBooks, 1)
                prgExpiredBooks.Value = Math.Min(expiredBooks, prgExpiredBooks.Maximum)

                prgInvalidBooks.Maximum = Math.Max(totalBooks, 1)
                prgInvalidBooks.Value = Math.Min(invalidBooks, prgInvalidBooks.Maximum)
            End Using
        Catch ex As Exception
            ' On any failure, the labels and bars keep their previous values.
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub UpdateTotalCount()
        Dim items As IEnumerable(Of sqldatabaselist) = database_load.Controls.OfType(Of sqldatabaselist)()
        Dim visibleCount As Integer = items.Count(Function(c) c.Visible)
    End Sub

    ''' <summary>
    ''' Starting counts as running. Refresh reads the current status. A missing service or any other
    ''' error returns False.
    ''' </summary>
    Private Function IsSBMServiceRunning() As Boolean
        Try
            Using sc As New System.ServiceProcess.ServiceController("SBMService")
                sc.Refresh()
                Return sc.Status = System.ServiceProcess.ServiceControllerStatus.Running OrElse
                       sc.Status = System.ServiceProcess.ServiceControllerStatus.StartPending
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the whole list from the database and then reapplies the filters and paging.
    ''' </summary>
    Private Sub LoadEmployeesLocal()
        ClearAndDispose(database_load)
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()
                Dim query As String

                ' Before the rows are read, user_id = 0 books whose end date has passed are saved
                ' as 'Expire', so the status loaded below already reflects this.
                Using updateCmd As New MySqlCommand("UPDATE health_books
                 SET status = 'Expire'
                 WHERE end_date < CURDATE()
                   AND status <> 'Expire'
                   AND user_id = 0;", conn)
                    updateCmd.ExecuteNonQuery()
                End Using

                ' has_results is true only when some examination of the book has a microbiology
                ' record in which all four protocol fields are non-blank after trimming; NULL
                ' counts as blank. Rows are ordered by the soonest end date.
                query = "SELECT hb.id, hb.first_name, hb.last_name, hb.start_date, hb.end_date, hb.user_email, hb.phone_number, hb.status, hb.comment, hb.picture, (     EXISTS (         SELECT 1         FROM sanitary_microbiology sm         INNER JOIN sanitary_examinations se             ON se.id = sm.examination_id         WHERE se.health_book_id = hb.id         AND TRIM(IFNULL(sm.nose_protocol, '')) <> ''         AND TRIM(IFNULL(sm.throat_protocol, '')) <> ''         AND TRIM(IFNULL(sm.stool_culture_protocol, '')) <> ''         AND TRIM(IFNULL(sm.parasites_protocol, '')) <> ''     ) ) AS has_results FROM health_books hb WHERE hb.user_id = 0 ORDER BY hb.end_date ASC;"

                Using cmd As New MySqlCommand(query, conn)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim item As New sqldatabaselist()

                            ' NULL text columns become empty strings, so the assignments and
                            ' comparisons below never see DBNull.
                            Dim firstName As String = If(reader.IsDBNull(reader.GetOrdinal("first_name")), "", reader("first_name").ToString())
                            Dim lastName As String = If(reader.IsDBNull(reader.GetOrdinal("last_name")), "", reader("last_name").ToString())
                            Dim userEmail As String = If(reader.IsDBNull(reader.GetOrdinal("user_email")), "", reader("user_email").ToString())
                            Dim phoneNumber As String = If(reader.IsDBNull(reader.GetOrdinal("phone_number")), "", reader("phone_number").ToString())
                            Dim statusValue As String = If(reader.IsDBNull(reader.GetOrdinal("status")), "", reader("status").ToString())
                            Dim commentValue As String = If(reader.IsDBNull(reader.GetOrdinal("comment")), "", reader("comment").ToString())

                            Dim hasResults As Boolean = False
                            If Not reader.IsDBNull(reader.GetOrdinal("has_results")) Then
                                ' EXISTS returns 0 or 1, so only 1 counts as having results.
                                hasResults = Convert.ToInt32(reader("has_results")) = 1
                            End If

                            ' A NULL date becomes Date.MinValue, which is then shown as empty text
                            ' below.
                            Dim startDate As Date = If(reader.IsDBNull(reader.GetOrdinal("start_date")), Date.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim endDate As Date = If(reader.IsDBNull(reader.GetOrdinal("end_date")), Date.MinValue, Convert.ToDateTime(reader("end_date")))

                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim pictureBytes As Byte() = DirectCast(reader("picture"), Byte())
                                item.LoadProfilePicture(pictureBytes)
                            Else
                                item.LoadProfilePicture(Nothing)
                            End If

                            item.DatabaseId = Convert.ToInt32(reader("id"))
                            item.fullname.Text = (firstName & " " & lastName).Trim()
                            item.startdata.Text = If(startDate = Date.MinValue, "", startDate.ToString("yyyy-MM-dd"))
                            item.enddata.Text = If(endDate = Date.MinValue, "", endDate.ToString("yyyy-MM-dd"))
                            item.email.Text = userEmail
                            item.lblphone.Text = phoneNumber
                            item.status = statusValue
                            item.CommentText = commentValue
                            item.EndDate = endDate
                            item.HasUploadedResults = hasResults

                            ' An Invalid status or any non-blank comment takes priority and shows
                            ' the invalid-user warning even when results are also missing. The
                            ' missing-results warning appears only otherwise.
                            If statusValue.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse Not String.IsNullOrWhiteSpace(commentValue) Then
                                item.picWarning.Visible = True
                                item.lblWarning.Visible = True
                                item.lblWarning.Text = "Invalid user, please check !!!"
                            ElseIf Not hasResults Then
                                item.picWarning.Visible = True
                                item.lblWarning.Visible = True
                                item.lblWarning.Text = "Missing medical results"
                            Else
                                item.picWarning.Visible = False
                                item.lblWarning.Visible = False
                                item.lblWarning.Text = ""
                            End If

                            ' Clicked gets two handlers, which run in the order they are attached.
                            ' Deleting a row triggers ReloadEmployeeList.
                            AddHandler item.Clicked, AddressOf UserControl_Clicked
                            AddHandler item.Clicked, AddressOf UserControl1_Clicked
                            AddHandler item.Deleted, AddressOf ReloadEmployeeList
                            AddHandler item.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler item.ViewProfileRequested, AddressOf OnViewProfileRequested

                            database_load.Controls.Add(item)
                        End While
                    End Using
                End Using

                ' Stats use the default user_id = 0 scope, which matches this query. Scroll layout
                ' runs after all rows are added so their widths are set. ApplyPagination runs last
                ' so that only the current page of matching rows stays visible.
                UpdateDashboardStatsLocal()
                UpdateTotalCount()
                SrediScrollBarove()
                UpdateMissingResultsAlert()
                ApplyPagination()
            End Using
        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
