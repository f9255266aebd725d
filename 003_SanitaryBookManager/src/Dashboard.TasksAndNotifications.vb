' Dashboard handlers that export the visible sanitary-book rows to a PDF, show and clear the
' notification centre, load and delete tasks, switch the document view from a tree selection, and
' save or clear the activity log. Each database read opens its own MySQL connection from
' GetConnectionString and turns rows into child controls placed in shared panels: database_load
' holds task or record rows, FlowPanelNotif holds notifications, and uccontrolmain holds the
' selected document view. IsLocalDatabase picks the owner filter: local mode reads rows stored
' under user 0, otherwise rows of LoggedInUserID. LoadNotifications, LoadTaskManager and
' LoadMyTasks reset their panel before adding, so calling them again replaces rows instead of
' appending them. Both delete handlers reload afterward so the panels match the tables.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports only the sqldatabaselist rows that are currently visible in database_load, so the
    ''' PDF follows whatever filter the screen shows; clicks on both Guna2Button9 and
    ''' btnExportExpired land here. Cancelling the save dialog returns before any file is created.
    ''' </summary>
    Private Sub Guna2Button9_Click(sender As Object, e As EventArgs) Handles Guna2Button9.Click, btnExportExpired.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "PDF files (*.pdf)|*.pdf"
        sfd.FileName = "Filtered_List.pdf"

        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim pdfPath As String = sfd.FileName

        Try
            ' A4 is 595 by 842 points; with 40-point margins on each side the content area is 595
            ' − 80 = 515 points wide.
            Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
            ' FileMode.Create overwrites an existing file at the chosen path. Any failure from
            ' here on, such as a file held open elsewhere, goes to the Catch and is reported in a
            ' message box.
            Dim writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New FileStream(pdfPath, FileMode.Create))
            doc.Open()

            Dim titleFont = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 16)
            Dim rowFont = iTextSharp.text.FontFactory.GetFont("Helvetica", 10)
            Dim headerFont = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 12)

            doc.Add(New iTextSharp.text.Paragraph("Filtered sanitary books", titleFont))
            doc.Add(Chunk.NEWLINE)
            ' Four columns to match the four header strings below; each data row must add exactly
            ' four cells to stay lined up under the headers.
            Dim pdfTable As New iTextSharp.text.pdf.PdfPTable(4) With {.WidthPercentage = 100}
            ' Widths are relative: 3+2+2+4 = 11 units, so of 515 points Full name gets 3/11, about
            ' 140, Email 4/11, about 187, and each date column 2/11, about 94.
            pdfTable.SetWidths({3.0F, 2.0F, 2.0F, 4.0F})

            Dim headers() As String = {"Full name", "Start date", "End date", "Email"}
            For Each col In headers
                ' Only header cells are styled (grey, centred, 5-point padding); data cells below
                ' use the table's default cell settings.
                Dim header As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(col, headerFont))
                header.BackgroundColor = BaseColor.LightGray
                header.HorizontalAlignment = iTextSharp.text.pdf.PdfPCell.ALIGN_CENTER
                header.Padding = 5
                pdfTable.AddCell(header)
            Next

            ' Counts visible rows so an empty filter yields a message instead of a table holding
            ' only headers.
            Dim visibleCount As Integer = 0
            ' OfType keeps only direct children of type sqldatabaselist, so other controls in the
            ' panel, such as TaskControl rows from the task loaders, are skipped.
            For Each ctrl As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                If ctrl.Visible Then
                    ' Cells take the row controls' text, so dates appear exactly as formatted on
                    ' screen.
                    pdfTable.AddCell(New iTextSharp.text.Phrase(ctrl.fullname.Text, rowFont))
                    pdfTable.AddCell(New iTextSharp.text.Phrase(ctrl.startdata.Text, rowFont))
                    pdfTable.AddCell(New iTextSharp.text.Phrase(ctrl.enddata.Text, rowFont))
                    pdfTable.AddCell(New iTextSharp.text.Phrase(ctrl.email.Text, rowFont))
                    visibleCount += 1
                End If
            Next

            ' With zero visible rows the table, already holding its four header cells, is never
            ' added to the document.
            If visibleCount = 0 Then
                doc.Add(New Paragraph("No records to display.", rowFont))
            Else
                doc.Add(pdfTable)
            End If

            ' Closing the document finishes writing the file; the success message only appears
            ' after that.
            doc.Close()
            MessageBox.Show("PDF exported successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Error exporting PDF: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Guna2Button12_Click(sender As Object, e As EventArgs) Handles Guna2Button12.Click
        notifcentar.Visible = False
    End Sub


    Private Sub LoadNotifications()

        If IsLocalDatabase Then
            ClearAndDispose(FlowPanelNotif)
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim sql As String =
                    "SELECT id, level, message, created_at 
     FROM notifications 
     WHERE user_id = 0
     ORDER BY created_at DESC LIMIT 100"
                Using cmd As New MySqlCommand(sql, conn)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            ' CInt and Convert.ToDateTime throw on a NULL id or created_at, which
                            ' stops the loop and leaves only the rows added so far; level and
                            ' message turn a NULL into an empty string through ToString on DBNull.
                            Dim item As New NotificationItem(CInt(r("id")),
                                                             r("level").ToString(),
                                                             r("message").ToString(),
                                                             Convert.ToDateTime(r("created_at")))
                            ' The lambda ignores its arguments: deleting any one item reloads the
                            ' whole list through ReloadNotifications rather than removing just
                            ' that item.
                            AddHandler item.NotificationDeleted, Sub(sender As Object, e As EventArgs) ReloadNotifications()
                            FlowPanelNotif.Controls.Add(item)
                        End While
                    End Using
                End Using
            End Using
        Else

            ClearAndDispose(FlowPanelNotif)
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim sql As String =
                    "SELECT id, level, message, created_at 
     FROM notifications 
     WHERE user_id = @uid
     ORDER BY created_at DESC LIMIT 100"
                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim item As New NotificationItem(CInt(r("id")),
                                                             r("level").ToString(),
                                                             r("message").ToString(),
                                                             Convert.ToDateTime(r("created_at")))
                            AddHandler item.NotificationDeleted, Sub(sender As Object, e As EventArgs) ReloadNotifications()
                            FlowPanelNotif.Controls.Add(item)
                        End While
                    End Using
                End Using
            End Using
        End If
    End Sub


    ''' <summary>
    ''' The centre is opened even when loading fails, after the error is shown, so it may be empty
    ''' or hold only the rows read before the failure.
    ''' </summary>
    Private Sub Guna2Button8_Click(sender As Object, e As EventArgs) Handles notifico.Click
        Try
            LoadNotifications()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
        notifcentar.Visible = True
        Guna2Button12.Visible = True
    End Sub

    Private Sub notifcentar_Paint(sender As Object, e As PaintEventArgs) Handles notifcentar.Paint

    End Sub

    ''' <summary>
    ''' Anything but Yes in the confirmation leaves the table untouched.
    ''' </summary>
    Private Sub Guna2Button13_Click(sender As Object, e As EventArgs) Handles Guna2Button13.Click
        If MessageBox.Show("Delete ALL notifications?", "Confirm",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
        Try

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                ' In local mode the rows are user 0, as LoadNotifications lists them.
                Using cmd As New MySqlCommand("DELETE FROM notifications WHERE user_id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            ' Reloading after the delete empties the panel so it matches the table.
            LoadNotifications()
            MessageBox.Show("All notifications deleted.", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button11_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Switches to the task tab: hides tabs 1 to 3, shows the task menu and hidepanel, and loads
    ''' the task rows into database_load before MyTackPanelControl is shown.
    ''' </summary>
    Private Sub Label1_Click_1(sender As Object, e As EventArgs) Handles tab4a.Click
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = True
        taskpanelmenu.Visible = True
        hidepanel.Visible = True
        LoadMyTasks()
        MyTackPanelControl.Visible = True
    End Sub
    ''' <summary>
    ''' Builds one TaskControl per task of LoggedInUserID into database_load, earliest end_date
    ''' first. isLoading is held True while the control's values are assigned and set back to False
    ''' before it joins the panel. Errors go to a message box, and rows read before the failure stay
    ''' in the panel.
    ''' </summary>
    Private Sub LoadTaskManager()
        Try
            database_load.Controls.Clear()
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim sql = "SELECT * FROM tasks WHERE user_id=@uid ORDER BY end_date"
                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    Using reader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim t As New TaskControl
                            t.isLoading = True
                            t.TaskID = CInt(reader("id"))
                            t.EndDate = CDate(reader("end_date"))
                            t.Status = reader("status").ToString()

                            t.lblTaskName.Text = reader("task_name").ToString()
                            t.lblNotes.Text = reader("notes").ToString()
                            t.AutoSize = False
                            ' Fixed 1004 by 339 size with AutoSize off, so every task row has the
                            ' same height in the panel.
                            t.Size = New Size(1004, 339)
                            t.Margin = New Padding(3)

                            t.isLoading = False

                            database_load.Controls.Add(t)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the MyTask form closes, and only then are notifications reloaded, so
    ''' anything the dialog changed is picked up. DashboardRef gives the dialog a reference back to
    ''' this form.
    ''' </summary>
    Private Sub Guna2Button8_Click_1(sender As Object, e As EventArgs) Handles Guna2Button8.Click

        Dim f As New MyTask()
        f.DashboardRef = Me
        f.ShowDialog()
        ReloadNotifications()
    End Sub


    Public Sub LoadMyTasks()
        If IsLocalDatabase Then
            database_load.Controls.Clear()
            Try
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()

                    Dim sql As String = "SELECT id, task_name,start_date ,end_date, notify_before, notes, status
         FROM tasks
         WHERE user_id = 0
         ORDER BY end_date ASC"

                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@uid", 0)
                        Using reader = cmd.ExecuteReader()
                            ' CDate throws on a NULL start_date or end_date; the Catch below
                            ' reports it, and the rows added before it stay in the panel.
                            While reader.Read()
                                Dim t As New TaskControl
                                t.isLoading = True

                                t.TaskID = CInt(reader("id"))
                                t.StartDate = CDate(reader("start_date"))
                                t.EndDate = CDate(reader("end_date"))
                                t.Status = reader("status").ToString()
                                t.NotifyType = reader("notify_before").ToString()
                                t.lblTaskName.Text = reader("task_name").ToString()
                                t.lblNotes.Text = reader("notes").ToString()
                                t.NotifyType = reader("notify_before").ToString()
                                t.Size = New Size(1004, 339)
                                t.Margin = New Padding(3)

                                t.isLoading = False
                                database_load.Controls.Add(t)
                            End While
                        End Using
                    End Using
                End Using

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else

            database_load.Controls.Clear()
            Try
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()

                    Dim sql As String = "SELECT id, task_name,start_date ,end_date, notify_before, notes, status
         FROM tasks
         WHERE user_id = @uid
         ORDER BY end_date ASC"

                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        Using reader = cmd.ExecuteReader()
                            While reader.Read()
                                Dim t As New TaskControl
                                t.isLoading = True

                                t.TaskID = CInt(reader("id"))
                                t.StartDate = CDate(reader("start_date"))
                                t.EndDate = CDate(reader("end_date"))
                                t.Status = reader("status").ToString()
                                t.NotifyType = reader("notify_before").ToString()
                                t.lblTaskName.Text = reader("task_name").ToString()
                                t.lblNotes.Text = reader("notes").ToString()
                                t.NotifyType = reader("notify_before").ToString()
                                t.Size = New Size(1004, 339)
                                t.Margin = New Padding(3)

                                t.isLoading = False
                                database_load.Controls.Add(t)
                            End While
                        End Using
                    End Using
                End Using

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Only leaf nodes act: a selection with no node, or on a node that has children, returns
    ''' before the document panel is touched. After the reset, the node's text picks the view, and
    ''' text that matches no Case leaves uccontrolmain empty.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Node Is Nothing OrElse e.Node.Nodes.Count > 0 Then Exit Sub

        ClearAndDispose(uccontrolmain)
        ' Most cases use UC_WaterAnalysis with a storage key, passed to both CurrentDocumentType
        ' and LoadData, plus a display title, and the two differ: for example, key "WasteDC" goes
        ' with title "Waste Disposal Contract". The two HACCP cases use HACCPfrm with keys "haccp"
        ' and "haccp_records".
        Select Case e.Node.Text
            Case "Water Analysis"
                Dim waterUC As New UC_WaterAnalysis()
                waterUC.CurrentDocumentType = "water"
                waterUC.SetDocumentType("Water Analysis")
                waterUC.LoadData("water")
                uccontrolmain.Controls.Add(waterUC)

            Case "Food Safety Analysis"
                Dim foodUC As New UC_WaterAnalysis()
                foodUC.CurrentDocumentType = "food"
                foodUC.SetDocumentType("Food Safety Analysis")
                foodUC.LoadData("food")
                uccontrolmain.Controls.Add(foodUC)

            Case "Sanitary Inspection Report"
                Dim foodUC As New UC_WaterAnalysis()
                foodUC.CurrentDocumentType = "SanitaryInsp"
                foodUC.SetDocumentType("Sanitary Inspection Report")
                foodUC.LoadData("SanitaryInsp")
                uccontrolmain.Controls.Add(foodUC)

            Case "Pest Control Report"
                Dim foodUC As New UC_WaterAnalysis()
                foodUC.CurrentDocumentType = "Pest"
                foodUC.SetDocumentType("Pest Control Report")
                foodUC.LoadData("Pest")
                uccontrolmain.Controls.Add(foodUC)

            Case "Waste Disposal Contract"
                Dim foodUC As New UC_WaterAnalysis()
                foodUC.CurrentDocumentType = "WasteDC"
                foodUC.SetDocumentType("Waste Disposal Contract")
                foodUC.LoadData("WasteDC")
                uccontrolmain.Controls.Add(foodUC)

            Case "Hygiene Training Certificate"
                Dim foodUC As New UC_WaterAnalysis()
                foodUC.CurrentDocumentType = "HygieneTC"
                foodUC.SetDocumentType("Hygiene Training Certificate")
                foodUC.LoadData("HygieneTC")
                uccontrolmain.Controls.Add(foodUC)

            Case "HACCP Plan"
                Dim panelPaint As New HACCPfrm()
                panelPaint.CurrentDocumentType = "haccp"
                panelPaint.SetDocumentType("HACCP Plan")
                panelPaint.LoadData()
                uccontrolmain.Controls.Add(panelPaint)

            Case "HACCP Records"
                Dim panelPaint As New HACCPfrm()
                panelPaint.CurrentDocumentType = "haccp_records"
                panelPaint.SetDocumentType("HACCP Records")
                panelPaint.LoadData()
                uccontrolmain.Controls.Add(panelPaint)

            ' The CCP log, corrective action and internal audit views are added with no document
            ' key and no load call.
            Case "CCP Monitoring Logs"
                Dim AD As New UC_CCPLogs
                uccontrolmain.Controls.Add(AD)

            Case "Corrective Actions"
                Dim ab As New UC_CorrectiveActions
                uccontrolmain.Controls.Add(ab)

            Case "Internal Audits"
                Dim ac As New UC_InternalAudits
                uccontrolmain.Controls.Add(ac)

            Case "Operating License"
                Dim op As New UC_WaterAnalysis()
                op.CurrentDocumentType = "operating_licence"
                op.SetDocumentType("Operating License")
                op.LoadData("operating_licence")
                uccontrolmain.Controls.Add(op)
                ' LoadOperatingLicences runs after LoadData, once the control is already in the
                ' panel.
                op.LoadOperatingLicences()

            Case "Health Permit"
                Dim fs As New UC_WaterAnalysis()
                fs.CurrentDocumentType = "health_permit"
                fs.SetDocumentType("Health Permit")
                fs.LoadData("health_permit")
                uccontrolmain.Controls.Add(fs)

            Case "Environmental Permit"
                Dim ef As New UC_WaterAnalysis()
                ef.CurrentDocumentType = "environment_permit"
                ef.SetDocumentType("Environmental Permit")
                ef.LoadData("environment_permit")
                uccontrolmain.Controls.Add(ef)

            Case "Fire Safety Certificate"
                Dim fireUC As New UC_WaterAnalysis()
                fireUC.CurrentDocumentType = "fire_safety_certificate"
                fireUC.SetDocumentType("Fire Safety Certificate")
                fireUC.LoadData("fire_safety_certificate")
                uccontrolmain.Controls.Add(fireUC)

            Case "Risk Assessment"
                Dim ra As New UC_WaterAnalysis()
                ra.CurrentDocumentType = "risk_assessment"
                ra.SetDocumentType("Risk Assessment")
                ra.LoadData("risk_assessment")
                uccontrolmain.Controls.Add(ra)


        End Select

    End Sub

    ''' <summary>
    ''' Clears database_load, then adds a UC_WaterAnalysis docked to fill uccontrolmain, with no
    ''' document type set and no data loaded.
    ''' </summary>
    Private Sub LoadWaterAnalysis()
        database_load.Controls.Clear()
        Dim wa As New UC_WaterAnalysis
        wa.Dock = DockStyle.Fill
        uccontrolmain.Controls.Add(wa)
    End Sub

    Private Sub Button2_Click_2(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Shows Panel2 and hides the task menu together with hidepanel.
    ''' </summary>
    Private Sub Label1_Click_2(sender As Object, e As EventArgs) Handles Label1.Click
        Panel2.Visible = True
        taskpanelmenu.Visible = False
        hidepanel.Visible = False
    End Sub

    ''' <summary>
    ''' Returns to the first tab by hiding Panel2 and tabs 2 to 5, then refreshes the employee list
    ''' and its total.
    ''' </summary>
    Private Sub Guna2Button15_Click(sender As Object, e As EventArgs) Handles Guna2Button15.Click
        Panel2.Visible = False
        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        tab5.Visible = False
        ShowAllEmployees()
        UpdateTotalCount()
    End Sub

    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        ' FDetails receives the logged-in user's id and is shown without blocking, owned by this
        ' form.
        Dim details As New FDetails(LoggedInUserID)
        details.Show(Me)
    End Sub

    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        Result.Show(Me)
    End Sub

    Private Sub Guna2Button10_Click(sender As Object, e As EventArgs) Handles Guna2Button10.Click
        ' Feedback is the form's default instance, so the name written after Show goes into the
        ' same window the user sees.
        Feedback.Show()
        Feedback.txtFullName.Text = LoggedInFullName
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every task row of LoggedInUserID, reloads the notifications, and
    ''' reloads the task list only after the message box is dismissed.
    ''' </summary>
    Private Sub Guna2Button11_Click_1(sender As Object, e As EventArgs) Handles Guna2Button11.Click
        If MessageBox.Show("Delete ALL task?", "Confirm",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using cmd As New MySqlCommand("DELETE FROM tasks WHERE user_id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            LoadNotifications()
            MessageBox.Show("All tasks is deleted.", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadMyTasks()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button14_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Resets database_load and reloads the records from the local session or the global source,
    ''' depending on IsLocalDatabase, updating the count in both cases. It then restores the tab-1
    ''' layout and hides the task panels and both export buttons.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ClearAndDispose(database_load)

        If IsLocalDatabase Then
            RefreshLocalFromSession()
            UpdateTotalCount()
        Else
            RefreshGlobal()
            UpdateTotalCount()
        End If

        Me.tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        taskpanelmenu.Visible = False
        refresh_btn.Enabled = True
        btnExportExpired.Visible = False
        Guna2Button9.Visible = False
        hidepanel.Visible = False
        taskpanelmenu.Visible = False
        MyTackPanelControl.Visible = False
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)
        pnlServiceAdminRequired.Show()

    End Sub

    Private Sub clearlog_Click(sender As Object, e As EventArgs) Handles clearlog.Click
        ' Only a Yes answer clears the list. Only the in-memory log_list items are removed; no
        ' file is touched.
        Dim mb As String = MsgBox("Do you want delite all logs details ?", vbYesNo + vbCritical + vbQuestion, "Log details")
        If mb = vbYes Then
            log_list.Items.Clear()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes each log_list item's ToString on its own line, in list order. False overwrites an
    ''' existing file instead of appending, and Encoding.UTF8 also writes a byte-order mark at the
    ''' start of the file.
    ''' </summary>
    Private Sub download_log_Click(sender As Object, e As EventArgs) Handles download_log.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "Text Files (*.txt)|*.txt"
        sfd.Title = "Save Log"
        sfd.FileName = "log.txt"

        If sfd.ShowDialog() = DialogResult.OK Then
            Using writer As New StreamWriter(sfd.FileName, False, Encoding.UTF8)
                For Each item In log_list.Items
                    writer.WriteLine(item.ToString())
                Next
            End Using
            MessageBox.Show("Log saved successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


End Class
