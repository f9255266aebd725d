' Loads the health books of the logged-in user's group from MySQL into a flow panel of
' sqldatabaselist cards and wires each card's click, delete, edit and view events back to the
' dashboard. Before reading, each loader marks overdue books as 'Expire' so that the status it
' reads is already current. A click records the card in currentlySelected, which the edit path
' reads. A delete goes through ReloadEmployeeList, which picks the local or global loader. The
' cards in the panel feed the PDF export, and a separate query collects books ending within 30
' days for an expiration report.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one sqldatabaselist card per health book. The loaders fill it, ReloadEmployeeList
    ''' suspends and resumes its layout, and ExportFlowPanelToPdf reads the cards back out of it.
    ''' </summary>
    Friend WithEvents database_load As FlowLayoutPanel

    ' === SLANJE EMAIL-OVA NA ISTEK ROKA KORISNICIMA ===
    Private isSendingExpirationEmails As Boolean = False
    ''' <summary>
    ''' The card last clicked or last asking to be edited. OpenEditForm refuses to open while this
    ''' is Nothing, and UserControl_Clicked uses it to clear the previous highlight.
    ''' </summary>
    Private currentlySelected As sqldatabaselist = Nothing
    Private WithEvents printDoc As New System.Drawing.Printing.PrintDocument()


    ''' <summary>
    ''' Opens the profile for the card's DatabaseId as a modal dialog. The dashboard is blocked
    ''' until the profile closes, unlike the modeless window that UserControl1_Clicked opens.
    ''' </summary>
    Private Sub OnViewProfileRequested(sender As Object, e As EventArgs)
        Dim clickedUser As sqldatabaselist = CType(sender, sqldatabaselist)
        Dim profile As New ProfilView()
        profile.HealthBookId = clickedUser.DatabaseId
        profile.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' This handler is attached to Clicked after UserControl_Clicked, so the selection highlight is
    ''' applied first and the profile window opens afterwards. Show is modeless, so every click
    ''' opens one more window.
    ''' </summary>
    Private Sub UserControl1_Clicked(sender As Object, e As EventArgs)

        Dim clickedUser As sqldatabaselist = CType(sender, sqldatabaselist)
        Dim profil As New ProfilView
        profil.HealthBookId = clickedUser.DatabaseId
        profil.Show(Me)
        Dim selectuser As sqldatabaselist = CType(sender, sqldatabaselist)

    End Sub
    ''' <summary>
    ''' Joins the machine name and the Windows user name with a hyphen. For example, machine "WS01"
    ''' and user "clerk" give "WS01-clerk", so the same user on the same machine always yields the
    ''' same string.
    ''' </summary>
    Public Function GetDeviceID88() As String
        ' Kombinujemo ime mašine i korisničko ime
        Dim machineName As String = Environment.MachineName
        Dim userName As String = Environment.UserName
        Return machineName & "-" & userName
    End Function
    ''' <summary>
    ''' Reads the failure history of one health book, newest fail_date first, and appends one
    ''' Histroy entry per row. ProfilView is addressed by its type name, which in VB resolves to the
    ''' form's default instance. Existing entries are not cleared, so calling this twice adds the
    ''' rows twice.
    ''' </summary>
    Private Sub LoadFailedSanitary(hbId As Integer)
        ' Oporavi DB podatke kao i u LoadEmployees
        Dim DbServer = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName = RegistrySecureSettings.ReadStringSecure("DbName", "dbowner_healty_book")
        Dim DbUser = RegistrySecureSettings.ReadStringSecure("DbUser", "dbowner_admin")
        Dim DbPassword = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim SslModeStr = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()
                Dim query = "SELECT fail_date, comment
                 FROM health_book_history
                 WHERE health_book_id = @hb
                 ORDER BY fail_date DESC"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@hb", hbId)
                    Using reader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim tl As New Histroy()
                            ' A NULL fail_date makes Convert.ToDateTime throw. The Catch below
                            ' then shows the error, and rows after that one are not added.
                            tl.lblDate.Text = Convert.ToDateTime(reader("fail_date")).ToString("yyyy-MM-dd")
                            tl.komentari.Text = reader("comment").ToString()
                            ProfilView.flpHistory.Controls.Add(tl)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the panel's content with the given controls laid out in a single vertical column.
    ''' Controls.Clear only removes the old controls; it does not dispose them.
    ''' </summary>
    Public Sub LoadUsersIntoPanel(panel As System.Windows.Forms.FlowLayoutPanel, userControls As System.Collections.Generic.List(Of System.Windows.Forms.UserControl))
        With panel
            .AutoScroll = True             ' omogućava scroll
            .WrapContents = False          ' nema prelaska u novi red
            .FlowDirection = FlowDirection.TopDown ' vertikalno
            .AutoSize = False              ' treba fiksna visina
            .Controls.Clear()              ' očisti stare kontrole
            ' Layout is suspended before the adds so the panel lays out once at ResumeLayout
            ' instead of once per added control.
            .SuspendLayout()               ' privremeno blokira crtanje radi bržeg punjenja
        End With

        ' Dodaj sve kontrole iz liste
        For Each uc In userControls
            ' Docking is switched off and AutoSize is turned on so each control keeps its own size
            ' inside the TopDown flow. Margin sets the gap between neighbouring controls.
            With uc
                .Margin = New System.Windows.Forms.Padding(5) ' padding oko kontrola
                .AutoSize = True
                .Dock = DockStyle.None
            End With

            panel.Controls.Add(uc)
        Next

        ' Ponovno uključi engine i osveži izgled
        With panel
            .ResumeLayout()
            ' The view is reset to the top so a shorter new list is not shown scrolled past its
            ' end.
            .VerticalScroll.Value = .VerticalScroll.Minimum
            .PerformLayout()
            .Refresh()
        End With
    End Sub


    Private Sub ReloadNotifications()
        ' The notification centre is the older Dashboard's: it is refreshed when that window is open.
        For Each d In Application.OpenForms.OfType(Of Dashboard)().ToList()
            d.ReloadNotifications()
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds a fixed tree with one "Documents" root and three category folders. The "folder" and
    ''' "file" keys are looked up in the tree's ImageList.
    ''' </summary>
    Private Sub filltreebox()

        TreeView1.Nodes.Clear()

        ' ROOT
        Dim rootNode As TreeNode = TreeView1.Nodes.Add("Documents")
        rootNode.ImageKey = "folder"
        ' Only the root sets SelectedImageKey. A selected child node falls back to the tree's
        ' default selected image.
        rootNode.SelectedImageKey = "folder"

        ' Sanitary & Health
        Dim sanitaryNode As TreeNode = rootNode.Nodes.Add("Sanitary & Health")
        sanitaryNode.ImageKey = "folder"
        ' Nodes.Add returns the new node, so its ImageKey can be set on the same line.
        sanitaryNode.Nodes.Add("Water Analysis").ImageKey = "file"
        sanitaryNode.Nodes.Add("Food Safety Analysis").ImageKey = "file"
        sanitaryNode.Nodes.Add("Sanitary Inspection Report").ImageKey = "file"
        sanitaryNode.Nodes.Add("Pest Control Report").ImageKey = "file"
        sanitaryNode.Nodes.Add("Waste Disposal Contract").ImageKey = "file"
        sanitaryNode.Nodes.Add("Hygiene Training Certificate").ImageKey = "file"

        ' HACCP
        Dim haccpNode As TreeNode = rootNode.Nodes.Add("HACCP")
        haccpNode.ImageKey = "folder"
        haccpNode.Nodes.Add("HACCP Plan").ImageKey = "file"
        haccpNode.Nodes.Add("HACCP Records").ImageKey = "file"
        haccpNode.Nodes.Add("CCP Monitoring Logs").ImageKey = "file"
        haccpNode.Nodes.Add("Corrective Actions").ImageKey = "file"
        haccpNode.Nodes.Add("Internal Audits").ImageKey = "file"
        haccpNode.Nodes.Add("Traceability").ImageKey = "file"
        haccpNode.Nodes.Add("Cleaning Plan").ImageKey = "file"
        haccpNode.Nodes.Add("Maintenance Calibration").ImageKey = "file"
        haccpNode.Nodes.Add("Allergen Management").ImageKey = "file"

        ' Legal & Compliance
        Dim legalNode As TreeNode = rootNode.Nodes.Add("Legal & Compliance")
        legalNode.ImageKey = "folder"
        legalNode.Nodes.Add("Operating License").ImageKey = "file"
        legalNode.Nodes.Add("Health Permit").ImageKey = "file"
        legalNode.Nodes.Add("Environmental Permit").ImageKey = "file"
        legalNode.Nodes.Add("Fire Safety Certificate").ImageKey = "file"
        legalNode.Nodes.Add("Risk Assessment").ImageKey = "file"

        rootNode.ExpandAll()
    End Sub
    ''' <summary>
    ''' Compares versions numerically, part by part. For example, "1.2.10" against "1.2.9" is newer,
    ''' even though a plain string comparison would say otherwise. Any string System.Version cannot
    ''' parse, such as "v1.2" or an empty one, makes the function return False.
    ''' </summary>
    Private Function IsNewerThan(currentV As String, newV As String) As Boolean
        Try
            Dim vCur = New System.Version(currentV)
            Dim vNew = New System.Version(newV)
            Return vNew > vCur
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Paging and filter state: page 1, 10 cards per page, no search text and the All member filter
    ''' to start with.
    ''' </summary>
    Dim currentPage As Integer = 1
    Dim pageSize As Integer = 10
    Dim currentSearchText As String = ""
    Dim activeMemberFilter As MemberFilterMode = MemberFilterMode.All

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that localized resources loaded during
    ''' initialization use it. Any saved language other than exactly "en", including an empty one,
    ''' gives Serbian.
    ''' </summary>
    Public Sub New()
        Dim savedLang = My.Settings.Language
        If savedLang = "en" Then
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("sr")
        End If
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Rebuilds the card list for the logged-in group. It first expires overdue books, then reads
    ''' every book with a computed has_results flag. It then builds one card per row, ordered by end
    ''' date, and finally refreshes the counters, scroll bars, alert and paging.
    ''' </summary>
    Public Sub LoadEmployees()
        ClearAndDispose(database_load)

        ' 🔒 DB credentials
        Dim DbServer = RegistrySecureSettings.ReadStringSecure("DbServer", "")
        Dim DbPort = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName = RegistrySecureSettings.ReadStringSecure("DbName", "dbowner_healty_book")
        Dim DbUser = RegistrySecureSettings.ReadStringSecure("DbUser", "dbowner_admin")
        Dim DbPassword = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim SslModeStr = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Only books whose end_date is strictly before today are changed, so a book ending
                ' today keeps its status. A NULL end_date or NULL status makes the condition
                ' unknown, so those rows are left as they are.
                Using updateCmd As New MySqlCommand("UPDATE health_books SET status = 'Expire' WHERE end_date < CURDATE() AND status <> 'Expire' AND user_id IN (SELECT id FROM users WHERE group_id = @gid)", conn)
                    updateCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    updateCmd.ExecuteNonQuery()
                End Using

                ' has_results is 1 only when some examination of the book has a microbiology row
                ' with all four protocols filled in. TRIM(IFNULL(...)) makes NULL and
                ' whitespace-only values count as missing. In MySQL, books with a NULL end_date
                ' sort first under ASC.
                Dim query As String = "SELECT hb.id, hb.first_name, hb.last_name, hb.start_date, hb.end_date, " &
                                      "hb.user_email, hb.phone_number, hb.status, hb.comment, hb.picture, " &
                                      "( " &
                                      "    EXISTS ( " &
                                      "        SELECT 1 " &
                                      "        FROM sanitary_microbiology sm " &
                                      "        INNER JOIN sanitary_examinations se " &
                                      "            ON se.id = sm.examination_id " &
                                      "        WHERE se.health_book_id = hb.id " &
                                      "        AND TRIM(IFNULL(sm.nose_protocol, '')) <> '' " &
                                      "        AND TRIM(IFNULL(sm.throat_protocol, '')) <> '' " &
                                      "        AND TRIM(IFNULL(sm.stool_culture_protocol, '')) <> '' " &
                                      "        AND TRIM(IFNULL(sm.parasites_protocol, '')) <> '' " &
                                      "    ) " &
                                      ") AS has_results " &
                                      "FROM health_books hb " &
                                      "WHERE hb.user_id IN ( " &
                                      "    SELECT id " &
                                      "    FROM users " &
                                      "    WHERE group_id = @groupId " &
                                      ") " &
                                      "ORDER BY hb.end_date ASC;"

                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@groupId", LoggedInGroupID)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        While reader.Read()
                            Dim userControl As New sqldatabaselist()

                            ' Every text column maps NULL to an empty string, so the status and
                            ' comment checks below always get a string to work with.
                            Dim firstName As String = If(reader.IsDBNull(reader.GetOrdinal("first_name")), "", reader("first_name").ToString())
                            Dim lastName As String = If(reader.IsDBNull(reader.GetOrdinal("last_name")), "", reader("last_name").ToString())
                            Dim email As String = If(reader.IsDBNull(reader.GetOrdinal("user_email")), "", reader("user_email").ToString())
                            Dim phone As String = If(reader.IsDBNull(reader.GetOrdinal("phone_number")), "", reader("phone_number").ToString())
                            Dim statuss As String = If(reader.IsDBNull(reader.GetOrdinal("status")), "", reader("status").ToString())
                            Dim komentari As String = If(reader.IsDBNull(reader.GetOrdinal("comment")), "", reader("comment").ToString())
                            Dim hasResults As Boolean = False

                            If Not reader.IsDBNull(reader.GetOrdinal("has_results")) Then
                                ' EXISTS yields 0 or 1, so comparing with 1 turns the flag into a
                                ' Boolean.
                                hasResults = Convert.ToInt32(reader("has_results")) = 1
                            End If

                            Dim startDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("start_date")), DateTime.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim endDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("end_date")), DateTime.MinValue, Convert.ToDateTime(reader("end_date")))

                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim imageData As Byte() = CType(reader("picture"), Byte())
                                userControl.LoadProfilePicture(imageData)
                            Else
                                userControl.LoadProfilePicture(Nothing)
                            End If

                            userControl.DatabaseId = Convert.ToInt32(reader("id"))
                            ' Trim drops the joining space when one name is missing. For example,
                            ' "" and "Doe" give "Doe" rather than " Doe".
                            userControl.fullname.Text = (firstName & " " & lastName).Trim()
                            userControl.startdata.Text = If(startDate = DateTime.MinValue, "", startDate.ToString("yyyy-MM-dd"))
                            userControl.enddata.Text = If(endDate = DateTime.MinValue, "", endDate.ToString("yyyy-MM-dd"))
                            userControl.email.Text = email
                            userControl.lblphone.Text = phone

                            userControl.status = statuss
                            userControl.CommentText = komentari
                            userControl.EndDate = endDate
                            userControl.HasUploadedResults = hasResults

                            ' An "Invalid" status, in any letter case, or a non-blank comment
                            ' takes precedence over missing results. For example, status "invalid"
                            ' with no results shows the invalid text. "Missing medical results"
                            ' appears only when neither of those applies.
                            If statuss.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse Not String.IsNullOrWhiteSpace(komentari) Then
                                userControl.picWarning.Visible = True
                                userControl.lblWarning.Visible = True
                                userControl.lblWarning.Text = "Invalid user, please check !!!"
                            ElseIf Not hasResults Then
                                userControl.picWarning.Visible = True
                                userControl.lblWarning.Visible = True
                                userControl.lblWarning.Text = "Missing medical results"
                            Else
                                userControl.picWarning.Visible = False
                                userControl.lblWarning.Visible = False
                                userControl.lblWarning.Text = ""
                            End If

                            ' Handlers for the same event run in the order they are attached. So
                            ' selection (UserControl_Clicked) happens before the profile window
                            ' (UserControl1_Clicked), and a delete on any card reloads the whole
                            ' list.
                            AddHandler userControl.Clicked, AddressOf UserControl_Clicked
                            AddHandler userControl.Clicked, AddressOf UserControl1_Clicked
                            AddHandler userControl.Deleted, AddressOf ReloadEmployeeList
                            AddHandler userControl.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler userControl.ViewProfileRequested, AddressOf OnViewProfileRequested

                            database_load.Controls.Add(userControl)
                        End While
                    End Using
                End Using
                ' These run inside the connection's Using and after the reader loop, so they run
                ' only when the load succeeds. When an exception occurs, the panel keeps whatever
                ' cards were added before it.
                UpdateDashboardStats()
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
    ''' <summary>
    ''' Handles a card's Deleted event by reloading through the loader that matches IsLocalDatabase.
    ''' It then refreshes the count and the scroll bars and calls netxttoexpire. LoadEmployees
    ''' catches its own errors, so this Catch mainly covers the calls that come after it.
    ''' </summary>
    Private Sub ReloadEmployeeList(sender As Object, e As EventArgs)
        Try
            database_load.SuspendLayout()
            If IsLocalDatabase Then
                LoadEmployeesLocal()
            Else
                LoadEmployees()
            End If

            UpdateTotalCount()
            SrediScrollBarove()
            netxttoexpire()
        Catch ex As Exception
            MessageBox.Show("Error refreshing employee list:" & Environment.NewLine & ex.Message, "Refresh",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Being in Finally pairs the resume with the SuspendLayout above even when the reload
            ' throws, so the panel is not left with layout suspended.
            database_load.ResumeLayout(True)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike LoadEmployees, rows come unsorted. A NULL start_date or end_date is read as
    ''' DateTime.MinValue.
    ''' </summary>
    Private Sub loadlocaldatabase()
        ' Controls.Clear removes the previous cards without disposing them.
        database_load.Controls.Clear()

        ' 🔒 Oporavljanje DB kredencijala iz registry-ja
        Dim DbServer = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName = RegistrySecureSettings.ReadStringSecure("DbName", "dbowner_healty_book")
        Dim DbUser = RegistrySecureSettings.ReadStringSecure("DbUser", "dbowner_admin")
        Dim DbPassword = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim SslModeStr = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Same expiry update as in LoadEmployees: only books ending before today, and only
                ' in the logged-in group, are switched to 'Expire'.
                Using updateCmd As New MySqlCommand("UPDATE health_books 
                 SET status = 'Expire' 
                 WHERE end_date < CURDATE()
                   AND status <> 'Expire'
                   AND user_id IN (SELECT id FROM users WHERE group_id = @gid)", conn)
                    updateCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    updateCmd.ExecuteNonQuery()
                End Using


                ' SELECT * means the loop below relies on the columns first_name, last_name,
                ' start_date, end_date, user_email, status, comment, picture and id being present.
                Dim query As String = "SELECT * 
                   FROM health_books 
                  WHERE user_id IN (
                        SELECT id 
                          FROM users 
                         WHERE group_id = @groupId
                  )"

                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@groupId", LoggedInGroupID)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        While reader.Read()
                            Dim userControl As New sqldatabaselist()

                            ' DBNull.Value.ToString() returns an empty string, so NULL names,
                            ' email, status or comment become "" without an explicit check.
                            Dim firstName As String = reader("first_name").ToString()
                            Dim lastName As String = reader("last_name").ToString()
                            Dim startDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("start_date")), DateTime.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim endDate As DateTime = If(reader.IsDBNull(reader.GetOrdinal("end_date")), DateTime.MinValue, Convert.ToDateTime(reader("end_date")))
                            Dim email As String = reader("user_email").ToString()
                            Dim statuss As String = reader("status").ToString()
                            Dim komentari As String = reader("comment").ToString()


                            ' Initials take the first character of each name. "John Doe" gives
                            ' "JD", and an empty name adds nothing.
                            Dim initials As String = ""
                            If firstName.Length > 0 Then initials += firstName(0)
                            If lastName.Length > 0 Then initials += lastName(0)

                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim imageData As Byte() = CType(reader("picture"), Byte())
                                userControl.LoadProfilePicture(imageData)
                            Else
                                userControl.LoadProfilePicture(Nothing)
                            End If

                            userControl.DatabaseId = Convert.ToInt32(reader("id"))
                            userControl.fullname.Text = firstName & " " & lastName
                            ' MinValue is formatted directly here, so a NULL date shows as
                            ' "0001-01-01" rather than as empty text.
                            userControl.startdata.Text = startDate.ToString("yyyy-MM-dd")
                            userControl.enddata.Text = endDate.ToString("yyyy-MM-dd")
                            userControl.email.Text = email
                            userControl.status = statuss
                            userControl.CommentText = komentari
                            userControl.EndDate = endDate

                            ' The comparison with "Invalid" is case-sensitive here. A NULL end
                            ' date, read as MinValue, is always before today and so always gets
                            ' orange.
                            If statuss = "Invalid" OrElse endDate.Date < DateTime.Today Then
                                userControl.statuspanel.FillColor = Color.Orange
                            Else
                                userControl.statuspanel.FillColor = Color.Green
                            End If

                            ' IsNullOrEmpty means a comment made only of spaces still raises the
                            ' warning. This path has no missing-results warning.
                            If statuss = "Invalid" OrElse Not String.IsNullOrEmpty(komentari) Then
                                userControl.picWarning.Visible = True
                                userControl.lblWarning.Visible = True
                                userControl.lblWarning.Text = "Invalid user, please check !!!"
                            Else
                                userControl.picWarning.Visible = False
                                userControl.lblWarning.Visible = False
                                userControl.lblWarning.Text = ""
                            End If

                            AddHandler userControl.Clicked, AddressOf UserControl_Clicked
                            AddHandler userControl.Clicked, AddressOf UserControl1_Clicked   ' novi handler
                            AddHandler userControl.Deleted, AddressOf ReloadEmployeeList
                            AddHandler userControl.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler userControl.ViewProfileRequested, AddressOf OnViewProfileRequested

                            database_load.Controls.Add(userControl)
                        End While

                    End Using
                End Using
                ' This path refreshes only the stats and the total count; no scroll bar, alert or
                ' paging update follows.
                UpdateDashboardStats()
                UpdateTotalCount()
            End Using
        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Makes the requesting card the selection, without the highlight that UserControl_Clicked
    ''' applies, and then goes through the same null check and edit dialog as the update button.
    ''' </summary>
    Private Sub UserControl_EditRequested(sender As Object, e As EventArgs)
        currentlySelected = CType(sender, sqldatabaselist)
        Me.OpenEditForm()
    End Sub


    ''' <summary>
    ''' ExportFlowPanelToPdf has no Try of its own. An exception, such as the chosen file being open
    ''' elsewhere, leaves this handler before the success message is shown.
    ''' </summary>
    Private Sub exportpdf_btn_Click(sender As Object, e As EventArgs)
        Using saveDialog As New SaveFileDialog()
            saveDialog.Filter = "PDF file|*.pdf"
            saveDialog.Title = "Save as PDF"
            saveDialog.FileName = "users.pdf"

            If saveDialog.ShowDialog() = DialogResult.OK Then
                ExportFlowPanelToPdf(saveDialog.FileName)
                MessageBox.Show("PDF is successfully created: " & saveDialog.FileName, "PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Writes an A4 page with 40-point margins: a title, a four-column table of the cards in the
    ''' panel, and a signature line.
    ''' </summary>
    Private Sub ExportFlowPanelToPdf(path As String)
        Dim doc As New Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(path, FileMode.Create))

        doc.Open()

        ' Naslov
        Dim titleFont = FontFactory.GetFont("Helvetica-Bold", 16)
        doc.Add(New Paragraph("Sanitary Book", titleFont))
        doc.Add(Chunk.NEWLINE)

        ' Tabela sa 4 kolone
        Dim pdfTable As New PdfPTable(4)
        pdfTable.WidthPercentage = 100
        ' The relative widths 3:2:2:4 share the full page width, so at 100% the email column gets
        ' 4/11 of it (about 36%) and each date column gets 2/11.
        pdfTable.SetWidths(New Single() {3, 2, 2, 4})

        ' Zaglavlje
        Dim headerFont = FontFactory.GetFont("Helvetica-Bold", 12)
        For Each text As String In {"Full name", "Start date", "End date", "Email"}
            Dim cell As New PdfPCell(New Phrase(text, headerFont))
            cell.BackgroundColor = BaseColor.LightGray
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            cell.Padding = 5
            pdfTable.AddCell(cell)
        Next

        ' Redovi iz FlowPanel-a
        Dim cellFont = FontFactory.GetFont("Helvetica", 10)
        ' Rows come from the text currently shown on each sqldatabaselist in the panel, in the
        ' panel's control order, not from a fresh database query.
        For Each ctrl In database_load.Controls.OfType(Of sqldatabaselist)()
            pdfTable.AddCell(New Phrase(ctrl.fullname.Text, cellFont))
            pdfTable.AddCell(New Phrase(ctrl.startdata.Text, cellFont))
            pdfTable.AddCell(New Phrase(ctrl.enddata.Text, cellFont))
            pdfTable.AddCell(New Phrase(ctrl.email.Text, cellFont))
        Next

        doc.Add(pdfTable)

        ' Dodaj mesto za potpis
        doc.Add(Chunk.NEWLINE)
        Dim signatureFont = FontFactory.GetFont("Helvetica", 10)
        ' The underline paragraph is followed by its caption, which leaves room for a handwritten
        ' signature below the table.
        doc.Add(New Paragraph("_______________________", signatureFont) With {.Alignment = Element.ALIGN_LEFT})
        doc.Add(New Paragraph("signature authorization", signatureFont))
        doc.Close()
    End Sub

    ''' <summary>
    ''' Moves the selection to the clicked card. The previous card goes back to white and the new
    ''' one turns light blue. Clicking the same card again resets it and then selects it again, so
    ''' it stays selected.
    ''' </summary>
    Private Sub UserControl_Clicked(sender As Object, e As EventArgs)
        Dim clickedUser As sqldatabaselist = CType(sender, sqldatabaselist)
        Dim selectedUser As sqldatabaselist = CType(sender, sqldatabaselist)

        ' Deselektuj prethodnog
        If currentlySelected IsNot Nothing Then
            currentlySelected.IsSelected = False
            currentlySelected.BackColor = Color.White
        End If

        selectedUser.IsSelected = True
        selectedUser.BackColor = Color.LightBlue

        currentlySelected = selectedUser

        ' The lookup uses the displayed name, which is first and last name joined by one space, so
        ' it matches the CONCAT in the query only when both names are present.
        LoadPictureFromDatabase(selectedUser.fullname.Text)
    End Sub

    Private Sub LoadPictureFromDatabase(fullName As String)
        Dim DbServer = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName = RegistrySecureSettings.ReadStringSecure("DbName", "dbowner_healty_book")
        Dim DbUser = RegistrySecureSettings.ReadStringSecure("DbUser", "dbowner_admin")
        Dim DbPassword = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim SslModeStr = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connStr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Books are matched by name, not by id. In MySQL, CONCAT with a NULL part returns
                ' NULL, so a book with a NULL name never matches. When several books share a name,
                ' only the first row read is used.
                Dim query As String = "SELECT picture FROM health_books WHERE CONCAT(first_name, ' ', last_name) = @fullname"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@fullname", fullName)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        If reader.Read() AndAlso Not IsDBNull(reader.Item("picture")) Then
                            Dim imageData As Byte() = CType(reader.Item("picture"), Byte())
                            Using ms As New MemoryStream(imageData)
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

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Only warns when nothing is selected. With a selection it opens the edit form for that book,
    ''' owned by the dashboard, which its save refreshes.
    ''' </summary>
    Private Sub OpenEditForm()
        If currentlySelected Is Nothing Then
            MessageBox.Show("Please select users for enable editing or update.", "Select user's", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' edit_book_id is set before ShowDialog so the form has the id when it loads.
        ' ShowDialog(Me) blocks the dashboard until the edit form closes.
        Dim edit As New EditEmployeeForm()
        edit.edit_book_id = currentlySelected.DatabaseId
        edit.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Takes the text before the first single space. "John Doe" gives "John". For an empty input,
    ''' Split returns one empty element, so the result is "".
    ''' </summary>
    Private Function ExtractFirstName(fullName As String) As String
        Dim parts As String() = fullName.Split(" "c)
        If parts.Length > 0 Then
            Return parts(0)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns only the second space-separated token. "Mary Ann Doe" gives "Ann", " Doe" (leading
    ''' space) gives "Doe", and "John  Doe" (two spaces) gives "".
    ''' </summary>
    Private Function ExtractLastName(fullName As String) As String
        Dim parts As String() = fullName.Split(" "c)
        If parts.Length > 1 Then
            Return parts(1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Finds the book by full name with the same CONCAT match as LoadPictureFromDatabase and puts
    ''' its picture into picBox. When no row matches or the picture is NULL, the box is cleared.
    ''' When an error occurs, the box keeps its previous image and a message is shown.
    ''' </summary>
    Private Sub LoadPictureForEdit(picBox As PictureBox, fullName As String)
        Dim DbServer = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName = RegistrySecureSettings.ReadStringSecure("DbName", "dbowner_healty_book")
        Dim DbUser = RegistrySecureSettings.ReadStringSecure("DbUser", "dbowner_admin")
        Dim DbPassword = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim SslModeStr = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connStr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()
                Dim query As String = "SELECT picture FROM health_books WHERE CONCAT(first_name, ' ', last_name) = @fullname"

                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@fullname", fullName)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        If reader.Read() AndAlso Not IsDBNull(reader.Item("picture")) Then
                            Dim imageData As Byte() = CType(reader.Item("picture"), Byte())
                            Using ms As New MemoryStream(imageData)
                                Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                                    ' Image.FromStream needs its stream for the image's lifetime,
                                    ' so the image is copied into a new Bitmap. That copy stays
                                    ' valid after the MemoryStream and the source image are
                                    ' disposed.
                                    picBox.Image = New System.Drawing.Bitmap(img)
                                End Using
                            End Using
                        Else
                            picBox.Image = Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error load image: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The update button uses the same path as a card's edit request, so it warns when no card has
    ''' been selected.
    ''' </summary>
    Private Sub update_btn_Click(sender As Object, e As EventArgs)
        OpenEditForm()
    End Sub

    ''' <summary>
    ''' Collects books whose end date is from 0 to 30 days after today, inclusive, soonest first. A
    ''' book ending today gives 0 and is included; one ending in 31 days, or already past, is left
    ''' out. On error, a message is shown and whatever was collected so far is returned, possibly an
    ''' empty list.
    ''' </summary>
    Private Function GetUsersExpiringIn30Days() As List(Of ExpiringUser)
        Dim list As New List(Of ExpiringUser)
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Kada je trial uključen, UI čita lokalne health_books (user_id=0).
                ' Inače čita global health_books spojen s users po group_id.
                Dim useLocal As Boolean = False
                ' If reading IsLocalDatabase throws, the global, group-filtered query is used.
                Try
                    useLocal = IsLocalDatabase
                Catch
                    useLocal = False
                End Try

                Dim sql As String
                If useLocal Then
                    sql = "SELECT first_name, last_name, end_date, user_email
                   FROM health_books
                  WHERE user_id = 0
                    AND DATEDIFF(end_date, CURDATE()) BETWEEN 0 AND 30
                  ORDER BY end_date ASC;"
                Else
                    ' A NULL end_date makes DATEDIFF NULL and the BETWEEN test false, so
                    ' Convert.ToDateTime below never receives a NULL end date.
                    sql = "SELECT hb.first_name, hb.last_name, hb.end_date, hb.user_email
                   FROM health_books hb
                   JOIN users u ON hb.user_id = u.id
                  WHERE u.group_id = @gid
                    AND DATEDIFF(hb.end_date, CURDATE()) BETWEEN 0 AND 30
                  ORDER BY hb.end_date ASC;"
                End If

                Using cmd As New MySqlCommand(sql, conn)
                    ' Only the global query has a @gid placeholder, so the parameter is added only
                    ' in that case.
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
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return list
    End Function

    ''' <summary>
    ''' Writes the expiration report to a fixed file next to the executable, replacing it on each
    ''' call, and returns its path. On any exception it shows a warning and returns Nothing, so
    ''' callers must check for Nothing.
    ''' </summary>
    Private Function CreateExpirationPDF(users As List(Of ExpiringUser)) As String
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "Expiring_Users_Report.pdf")

            Dim doc As New iTextSharp.text.Document()
            ' The writer is not kept in a variable; closing the document completes the file.
            iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New FileStream(filePath, FileMode.Create))

            doc.Open()

            If My.Settings.Language = "sr" Then
                doc.Add(New iTextSharp.text.Paragraph("List of users with upcoming sanitary booklet expirations:"))
            Else
                doc.Add(New iTextSharp.text.Paragraph("List of users with upcoming sanitary booklet expirations:"))
            End If


            ' An empty paragraph separates the heading from the list.
            doc.Add(New iTextSharp.text.Paragraph(" "))

            For Each u In users
                ' Each entry reads "First Last - expires: yyyy-MM-dd". An empty list gives a file
                ' with only the heading and the spacer.
                doc.Add(New iTextSharp.text.Paragraph($"{u.FirstName} {u.LastName} - expires: {u.EndDate:yyyy-MM-dd}"))
            Next

            doc.Close()

            Return filePath
        Catch
            ' FileMode.Create throws when another process holds the report file open, and that
            ' case lands here along with any other failure.
            MsgBox("Another process is running, please restart application.", MsgBoxStyle.Exclamation, "Mail report warning")
        End Try

        Return Nothing
    End Function
End Class
