' Code-behind for the dashboard's employee list, built from `sqldatabaselist` cards in the
' `database_load` panel. `loadlocaldatabase` first marks overdue books as expired, then fills the
' panel with one card per health book in the logged-in group and wires each card's events to the
' selection, edit, delete-reload and profile handlers. The tab handlers, search box, sort button
' and PDF export then work only on the cards already in `database_load`, toggling `Visible`,
' reordering or reading them back, without querying again. `currentlySelected` is set by a card
' click or edit request and read by `OpenEditForm`. Other methods read pictures or expiring books
' straight from MySQL through `GetConnectionString`.
Imports Guna.UI2.WinForms
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports Guna.UI2.AnimatorNS
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.Logging
Imports System.Security.Cryptography

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    Private Sub loadlocaldatabase()
        ' Everything below adds cards to `database_load`, so the panel is handed to
        ' `ClearAndDispose` before any query runs.
        ClearAndDispose(database_load)
        ' 🔹 MySQL veza


        Dim serverAddress As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        ' Only `GetConnectionString` decides where this method connects; the registry values read
        ' above are not passed into it.
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' This runs before the SELECT so the cards read a status that is current for
                ' today: a book whose `end_date` is before today and not yet 'Expire' is switched
                ' to 'Expire'. Only books of users in the logged-in group are touched.
                Using resetCmd As New MySqlCommand("UPDATE health_books 
                 SET status = 'Expire' 
                 WHERE end_date < CURDATE()
                   AND status <> 'Expire'
                   AND user_id IN (SELECT id FROM users WHERE group_id = @gid)", conn)
                    resetCmd.Parameters.AddWithValue("@gid", Module1.LoggedInGroupID)
                    resetCmd.ExecuteNonQuery()
                End Using

                ' --- loading data ---
                Dim query As String = "SELECT * 
                   FROM health_books 
                  WHERE user_id IN (
                        SELECT id 
                          FROM users 
                         WHERE group_id = @groupId
                  )"

                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@groupId", Module1.LoggedInGroupID)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        ' Each row becomes one card, added in the order the server returns rows.
                        ' If an error is thrown mid-read, the cards already added stay in the
                        ' panel and the catch only shows a message.
                        While reader.Read()
                            Dim userControl As New sqldatabaselist()

                            Dim firstName As String = reader("first_name").ToString()
                            Dim lastName As String = reader("last_name").ToString()
                            ' A NULL start_date or end_date is read as DateTime.MinValue.
                            Dim startDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("start_date")), DateTime.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim endDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("end_date")), DateTime.MinValue, Convert.ToDateTime(reader("end_date")))
                            Dim userEmail As String = reader("user_email").ToString()
                            Dim StatusNr As String = reader("status").ToString()
                            Dim commentNr As String = reader("comment").ToString()

                            ' 🔹 inicijali
                            Dim initials As String = ""
                            If firstName.Length > 0 Then initials &= firstName(0)
                            If lastName.Length > 0 Then initials &= lastName(0)

                            ' 🔹 profilna slika
                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim imageBytes As Byte() = CType(reader("picture"), Byte())
                                userControl.LoadProfilePicture(imageBytes)
                            Else
                                userControl.LoadProfilePicture(Nothing)
                            End If

                            userControl.DatabaseId = Convert.ToInt32(reader("id"))  ' assuming your PK column is named 'id'
                            userControl.fullname.Text = firstName & " " & lastName
                            ' With a NULL date read as `DateTime.MinValue`, the label shows
                            ' "0001-01-01".
                            userControl.startdata.Text = startDate.ToString("yyyy-MM-dd")
                            userControl.enddata.Text = endDate.ToString("yyyy-MM-dd")
                            userControl.email.Text = userEmail


                            userControl.status = StatusNr
                            userControl.CommentText = commentNr

                            ' The card also keeps the parsed end date as a `DateTime`, separate
                            ' from the `enddata` label text.
                            userControl.EndDate = endDate

                            ' Orange marks a book flagged "Invalid" or one whose end date is
                            ' already past. A NULL end date (`MinValue`) is always before today,
                            ' so it is orange too. A book ending today is not before today, so it
                            ' stays green.
                            If StatusNr = "Invalid" OrElse endDate.Date < DateTime.Today Then
                                userControl.statuspanel.FillColor = Color.Orange
                            Else
                                userControl.statuspanel.FillColor = Color.Green
                            End If

                            ' Obrada poruka
                            If StatusNr = "Invalid" OrElse Not String.IsNullOrEmpty(commentNr) Then
                                userControl.picWarning.Visible = True
                                userControl.lblWarning.Visible = True
                                userControl.lblWarning.Text = "Invalid user, please check !!!"
                            Else
                                userControl.picWarning.Visible = False
                                userControl.lblWarning.Visible = False
                                userControl.lblWarning.Text = ""
                            End If


                            ' 🔹 event handler
                            AddHandler userControl.Clicked, AddressOf UserControl_Clicked
                            ' `Clicked` gets two handlers, which run in the order they were added:
                            ' `UserControl_Clicked` first, then `UserControl1_Clicked`.
                            AddHandler userControl.Clicked, AddressOf UserControl1_Clicked
                            ' ➕ handler za brisanje
                            AddHandler userControl.Deleted, AddressOf ReloadEmployeeList

                            AddHandler userControl.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler userControl.ViewProfileRequested, AddressOf OnViewProfileRequested


                            database_load.Controls.Add(userControl)
                        End While

                    End Using
                End Using

                ' These run only after every card is in the panel, so counts and paging see the
                ' full list.
                UpdateDashboardStats()
                UpdateTotalCount()
                ApplyPageSize()
            End Using
        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Edit button click handler (novo)
    Private Sub UserControl_EditRequested(sender As Object, e As EventArgs)
        ' The card that raised the event becomes the selection, so `OpenEditForm` passes the guard
        ' and edits this card. No highlight is changed here, unlike a normal click.
        currentlySelected = DirectCast(sender, sqldatabaselist)
        OpenEditForm()
    End Sub

    Private Sub exportpdf_btn_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        ' The dialog is disposed when the handler ends, whatever the outcome. Any exception from
        ' building the PDF is caught here and shown, so the caller never sees it.
        Using saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "PDF file|*.pdf"
            saveFileDialog.Title = "Save as PDF"
            saveFileDialog.FileName = "users.pdf"

            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Try
                    ExportFlowPanelToPdf(saveFileDialog.FileName)
                    MessageBox.Show("PDF is successfully created: " & saveFileDialog.FileName, "PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End Using
    End Sub


    ' Export functions
    Private Sub ExportFlowPanelToPdf(path As String)
        ' Create document in A4 size
        Dim doc As New Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
        ' `FileMode.Create` overwrites an existing file at `path`.
        Using fs As New FileStream(path, FileMode.Create)
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
            ' The document must be opened after `PdfWriter.GetInstance` attaches it to the stream,
            ' and before anything is added.
            doc.Open()

            ' Page Header
            Dim titleFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica-Bold", 16)
            doc.Add(New Paragraph("Sanitary Book", titleFont))
            doc.Add(Chunk.NEWLINE)

            ' Create table with 4 columns
            Dim table As New PdfPTable(4)
            table.WidthPercentage = 100
            ' Widths are relative. Of 11 units, Full name gets 3/11 (about 27%), each date 2/11
            ' (about 18%) and Email 4/11 (about 36%) of the page width.
            table.SetWidths(New Single() {3, 2, 2, 4}) ' Adjust the column widths

            ' Table Header
            Dim headerFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica-Bold", 12)
            Dim headers As String() = {"Full name", "Start date", "End date", "Email"}
            For Each headerText As String In headers
                Dim cell As New PdfPCell(New Phrase(headerText, headerFont))
                cell.BackgroundColor = BaseColor.LightGray
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                cell.Padding = 5
                table.AddCell(cell)
            Next

            ' Data from FlowLayoutPanel (UserControls)
            Dim dataFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 10)
            ' `OfType` returns every card, visible or not, so the PDF lists the whole loaded list
            ' in panel order, ignoring the current search or tab filter. A sort done before export
            ' changes the row order.
            For Each user As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                table.AddCell(New Phrase(user.fullname.Text, dataFont))
                table.AddCell(New Phrase(user.startdata.Text, dataFont))
                table.AddCell(New Phrase(user.enddata.Text, dataFont))
                table.AddCell(New Phrase(user.email.Text, dataFont))
            Next

            doc.Add(table)

            ' Add space and a signature line at the end
            doc.Add(Chunk.NEWLINE)
            Dim signatureFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 10)
            doc.Add(New Paragraph("_______________________", signatureFont) With {.Alignment = Element.ALIGN_LEFT})
            doc.Add(New Paragraph("signature authorization", signatureFont))

            ' `Close` writes the PDF out to the stream. It has to run before the `Using` block
            ' disposes the `FileStream`.
            doc.Close()
        End Using
    End Sub

    Private Sub add_employer_Click(sender As Object, e As EventArgs) Handles add_new.Click
        ' Modal: the refresh below waits until the dialog is closed.
        Add_Employee.ShowDialog(Me)
        ' The list then shows the books added meanwhile.
        guna2Button3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' `End` stops the whole process at once, for both control boxes, without running normal form
    ''' closing.
    ''' </summary>
    Private Sub guna2ControlBox1_Click(sender As Object, e As EventArgs) Handles guna2ControlBox1.Click, Guna2ControlBox4.Click
        End
    End Sub

    Private Sub UserControl_Clicked(sender As Object, e As EventArgs)
        Dim clicked = DirectCast(sender, sqldatabaselist)
        ' Load sanitary books only for the selected user
        LoadFailedSanitary(clicked.DatabaseId)

        Dim selectedUser As sqldatabaselist = CType(sender, sqldatabaselist)

        ' Clear previously selected
        If currentlySelected IsNot Nothing Then
            currentlySelected.IsSelected = False
            currentlySelected.BackColor = Color.White
        End If

        ' Set new selection
        selectedUser.IsSelected = True
        selectedUser.BackColor = Color.LightBlue
        currentlySelected = selectedUser

        ' Load picture of the selected user
        LoadPictureFromDatabase(selectedUser.fullname.Text)
    End Sub

    Private Sub LoadPictureFromDatabase(fullName As String)


        Dim serverAddress As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Matches on "first last" joined by a single space, the same form the card's
                ' `fullname` label uses. Two books with the same name match the same rows, and
                ' only the first row read is used.
                Dim query As String = "SELECT picture FROM health_books WHERE CONCAT(first_name, ' ', last_name) = @fullname"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@fullname", fullName)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        If reader.Read() AndAlso Not IsDBNull(reader("picture")) Then
                            Dim imageBytes As Byte() = DirectCast(reader("picture"), Byte())
                            Using ms As New MemoryStream(imageBytes)

                            End Using
                        Else

                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("We can't load picture: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' Tab 1 need to mirror Tab 2
    Private Sub label1_Click(sender As Object, e As EventArgs) Handles label1da.Click, lblUpdateInfo.Click, Label9.Click, Label6.Click
        If IsLocalDatabase Then
            RefreshLocalFromSession()
            UpdateTotalCount()
        Else
            RefreshGlobal()
            UpdateTotalCount()
        End If

        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False

        taskpanelmenu.Visible = False
        refresh_btn.Enabled = True
        btnExportExpired.Visible = False
        Guna2Button9.Visible = False
        hidepanel.Visible = False
        taskpanelmenu.Visible = False
    End Sub

    Private Sub label2_Click(sender As Object, e As EventArgs) Handles label2da.Click

        tab1.Visible = False
        tab2.Visible = True
        tab3.Visible = False
        tab4.Visible = False
        taskpanelmenu.Visible = False
        ' Filters the cards already loaded; nothing is fetched again.
        ShowExpiredEmployees()
        UpdateTotalCount()
        refresh_btn.Enabled = False
        btnExportExpired.Visible = True
        Guna2Button9.Visible = False
        hidepanel.Visible = False
        taskpanelmenu.Visible = False
    End Sub

    Private Sub label3_Click(sender As Object, e As EventArgs) Handles label3da.Click
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = True
        tab4.Visible = False
        taskpanelmenu.Visible = False
        ShowEmployeesByStatus("Sick")
        UpdateTotalCount()
        refresh_btn.Enabled = False
        btnExportExpired.Visible = False
        Guna2Button9.Visible = True
        hidepanel.Visible = False
        taskpanelmenu.Visible = False
        ' This loop sets `Visible` on every card in `database_load`, so any visibility an earlier
        ' step gave these cards is replaced. A card stays visible when its end date is 0 to 30
        ' days from today. Today gives 0 (shown), 30 days ahead gives 30 (shown), 31 days ahead is
        ' hidden, and yesterday gives -1 (hidden). A label that does not parse as a date is
        ' hidden.
        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                Dim uc As sqldatabaselist = DirectCast(ctrl, sqldatabaselist)
                Dim endDate As DateTime
                If DateTime.TryParse(uc.enddata.Text, endDate) Then
                    Dim daysBetween As Integer = DateDiff(DateInterval.Day, DateTime.Today, endDate)
                    If daysBetween >= 0 AndAlso daysBetween <= 30 Then
                        uc.Visible = True
                    Else
                        uc.Visible = False
                    End If
                Else
                    uc.Visible = False
                End If
            End If
        Next
        ' Counted again because the loop above changed which cards are visible.
        UpdateTotalCount()
    End Sub

    Private Sub label16_Click(sender As Object, e As EventArgs)
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = False
        ShowEmployeesByStatus("Holidays")
        UpdateTotalCount()
        refresh_btn.Enabled = False ' ili false, zavisno od potrebe
        btnExportExpired.Visible = False
        Guna2Button9.Visible = False
    End Sub


    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub OpenEditForm()
        ' Editing needs a selection set by a card click or an edit request.
        If currentlySelected Is Nothing Then
            MessageBox.Show("Please select users for enable editing or update.", "Select user's", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim edit As New EditEmployeeForm()
        ' The form gets the card's database id and loads the record itself. The dialog is modal.
        edit.edit_book_id = currentlySelected.DatabaseId
        edit.ShowDialog(Me)
    End Sub

    Private Function ExtractFirstName(fullName As String) As String
        ' Splits on single spaces: "Ana Kovač" gives "Ana". An empty name gives one empty part, so
        ' this returns "".
        Dim parts = fullName.Split(" "c)
        Return If(parts.Length > 0, parts(0), "")
    End Function

    Private Function ExtractLastName(fullName As String) As String
        Dim parts = fullName.Split(" "c)
        ' Only the second part is returned: "Ana Maria Kovač" gives "Maria", a single word gives
        ' "", and "Ana  Kovač" with two spaces gives "".
        Return If(parts.Length > 1, parts(1), "")
    End Function

    Private Sub LoadPictureForEdit(picBox As PictureBox, fullName As String)

        Dim serverAddress As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim query As String = "SELECT picture FROM health_books WHERE CONCAT(first_name, ' ', last_name) = @fullname"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@fullname", fullName)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        If reader.Read() AndAlso Not IsDBNull(reader("picture")) Then
                            Dim imageBytes As Byte() = DirectCast(reader("picture"), Byte())
                            Using ms As New MemoryStream(imageBytes)
                                ' `Image.FromStream` needs its stream open for the life of the
                                ' image, so the picture is copied into a new `Bitmap`. That copy
                                ' survives once the stream and the temporary image are disposed.
                                Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                                    picBox.Image = New System.Drawing.Bitmap(img)
                                End Using
                            End Using
                        Else
                            ' No matching row, or a NULL picture, clears the box rather than
                            ' leaving the previous user's image.
                            picBox.Image = Nothing ' ili očisti ako nema slike
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error load image: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub update_btn_Click(sender As Object, e As EventArgs)
        OpenEditForm()
    End Sub


    Private Sub delite_btn_Click(sender As Object, e As EventArgs)
        If currentlySelected Is Nothing Then
            MessageBox.Show("Please first select any user to delite.", "User", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
    End Sub

    Private Sub guna2TextBox1_TextChanged(sender As Object, e As EventArgs) Handles search_txt.TextChanged
        ' Trimmed and lower-cased so matching ignores case and surrounding spaces: "  ANA "
        ' matches "Ana Kovač".
        Dim filterText As String = search_txt.Text.Trim().ToLower()

        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                Dim uc As sqldatabaselist = DirectCast(ctrl, sqldatabaselist)

                ' Reset background color
                uc.fullname.BackColor = Color.Transparent
                uc.email.BackColor = Color.Transparent

                ' An empty filter shows every card, including ones hidden by a tab filter.
                If filterText = "" Then
                    uc.Visible = True ' Show all
                Else
                    Dim fullText As String = uc.fullname.Text.ToLower()
                    Dim emailText As String = uc.email.Text.ToLower()

                    ' A card stays visible if the text occurs anywhere in the name or the email.
                    ' Each field that matches is highlighted yellow on its own.
                    If fullText.Contains(filterText) OrElse emailText.Contains(filterText) Then
                        uc.Visible = True
                        ' Highlight matching text
                        If fullText.Contains(filterText) Then uc.fullname.BackColor = Color.Yellow
                        If emailText.Contains(filterText) Then uc.email.BackColor = Color.Yellow
                    Else
                        uc.Visible = False
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub SortEmployeesAlphabetically()
        Dim userControls As New List(Of sqldatabaselist)

        ' Uzmi sve sqldatabaselist kontrole koje postoje
        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                userControls.Add(DirectCast(ctrl, sqldatabaselist))
            End If
        Next

        ' Sortiraj po puno ime (fullname.Text)
        userControls = userControls.OrderBy(Function(x) x.fullname.Text).ToList()

        ' Očisti FlowLayoutPanel
        database_load.Controls.Clear()

        ' Dodaj nazad u sortiranom redoslijedu
        For Each uc As sqldatabaselist In userControls
            database_load.Controls.Add(uc)
        Next
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles sort.Click
        SortEmployeesAlphabetically()
    End Sub

    Private Sub ShowExpiredEmployees()
        UpdateTotalCount()
        ' Show only those with date of expire before date of today
        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                Dim uc As sqldatabaselist = DirectCast(ctrl, sqldatabaselist)
                Dim endDate As DateTime
                If DateTime.TryParse(uc.enddata.Text, endDate) Then
                    ' The end date parses to midnight, so a book ending today is earlier than
                    ' `Now` and shows as expired here. This differs from the load, where
                    ' `endDate.Date < Today` keeps it green. Cards whose label does not parse keep
                    ' whatever visibility they had.
                    If endDate < DateTime.Now Then
                        uc.Visible = True
                    Else
                        uc.Visible = False
                    End If
                Else
                End If
            End If
        Next
    End Sub

    Private Sub ShowAllEmployees()
        ' The count is updated before the cards are made visible again.
        UpdateTotalCount()
        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                ctrl.Visible = True
            End If
        Next
    End Sub

    Private Function GetUsersExpiringIn30Days() As List(Of ExpiringUser)
        Dim list As New List(Of ExpiringUser)
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Kada je trial uključen, UI čita lokalne health_books (user_id=0).
                ' Inače čita global health_books spojen s users po group_id.
                Dim useLocal As Boolean = False
                ' If reading `IsLocalDatabase` throws, the query falls back to the global,
                ' group-filtered branch.
                Try
                    useLocal = IsLocalDatabase
                Catch
                    useLocal = False
                End Try

                Dim sql As String
                If useLocal Then
                    ' Local mode has no `@gid` parameter, so the command gets none below.
                    ' `DATEDIFF` between 0 and 30 includes books ending today and those ending
                    ' exactly 30 days ahead.
                    sql = "SELECT first_name, last_name, end_date, user_email
                   FROM health_books
                  WHERE user_id = 0
                    AND DATEDIFF(end_date, CURDATE()) BETWEEN 0 AND 30
                  ORDER BY end_date ASC;"
                Else
                    ' A NULL `end_date` makes `DATEDIFF` NULL, which fails `BETWEEN`, so no
                    ' returned row has a NULL end date for `Convert.ToDateTime` below. Rows come
                    ' back soonest expiry first.
                    sql = "SELECT hb.first_name, hb.last_name, hb.end_date, hb.user_email
                   FROM health_books hb
                   JOIN users u ON hb.user_id = u.id
                  WHERE u.group_id = @gid
                    AND DATEDIFF(hb.end_date, CURDATE()) BETWEEN 0 AND 30
                  ORDER BY hb.end_date ASC;"
                End If

                Using cmd As New MySqlCommand(sql, conn)
                    If Not useLocal Then
                        cmd.Parameters.AddWithValue("@gid", Module1.LoggedInGroupID)
                    End If

                    Using rdr = cmd.ExecuteReader()
                        While rdr.Read()
                            list.Add(New ExpiringUser With {
                        .FirstName = rdr("first_name").ToString(),
                        .LastName = rdr("last_name").ToString(),
                        .EndDate = Convert.ToDateTime(rdr("end_date")),
                        .Email = rdr("user_email").ToString()
                    })
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' On error the message is shown and the rows read so far, possibly none, are still
            ' returned.
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return list
    End Function

End Class
