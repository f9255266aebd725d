' Dashboard navigation and list handling: tab switching, member-list filtering, sorting and
' paging, the "next to expire" card panel, log export and sharing, document-tree loading and CSV
' export. The sqldatabaselist controls inside database_load are the one shared set of members.
' Filters change their Visible flag, sorting reorders them in place, and the card panel reads
' their end-date text and pictures. activeMemberFilter, currentPage and meni record the current
' view, and IsLocalDatabase picks which loader a refresh calls. Each filter handler sets these
' values first and then calls ApplyPagination and UpdateTotalCount once the member visibility is
' final.
Imports System.IO
Imports System.Text
Imports System.Globalization

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Add button, handled by Guna2Button1_Click. The 30-day view hides it, and the refresh button
    ''' shows it again.
    ''' </summary>
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button

    ''' <summary>
    ''' Height that database_load returns to when log_close_btn_Click closes the log.
    ''' </summary>
    Private databaseExpandedHeight As Integer
    ' While the e-mail log is shown, the list ends just above it.
    Private ReadOnly Property databaseHeightWithEmailLog As Integer
        Get
            ' The two tops are compared in screen coordinates, so the result holds even if the
            ' controls have different parents. For example, a log top at Y 600 and a list top at Y
            ' 150 give 600 - 150 - 10 = 440. Math.Max keeps the result at 0 rather than negative
            ' if the log sits at or above the list.
            Return Math.Max(0, log_list.PointToScreen(Point.Empty).Y - database_load.PointToScreen(Point.Empty).Y - 10)
        End Get
    End Property
    ''' <summary>
    ''' Name of the active list view: "all" after a refresh and "soonexpired" after the 30-day
    ''' filter.
    ''' </summary>
    Private meni As String = "all"
    ''' <summary>
    ''' Shows only members whose end date falls between today and 30 days ahead. Add is hidden and
    ''' the other buttons move along row 155 to make room for btnsendalert.
    ''' </summary>
    Private Sub label3da_Click(sender As Object, e As EventArgs) Handles label3da.Click
        Guna2Button1.Visible = False
        btnsendalert.Location = New Point(288, 155)
        btnsendalert.Visible = True
        Guna2Button3.Location = New Point(23, 155)
        Guna2Button4.Location = New Point(164, 155)

        ' The filter is stored and the page reset to 1 before any visibility changes, so paging
        ' starts from the first page of the new set.
        activeMemberFilter = MemberFilterMode.Under30Days
        currentPage = 1

        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = True
        tab4.Visible = False
        t6.Visible = False

        UpdateTotalCount()

        For Each userControl As Control In database_load.Controls
            If TypeOf userControl Is sqldatabaselist Then
                Dim member As sqldatabaselist = DirectCast(userControl, sqldatabaselist)

                Dim endDate As Date
                ' TryParse uses the current culture. An empty or unreadable end date hides the
                ' member instead of raising an error.
                If Date.TryParse(member.enddata.Text, endDate) Then
                    ' DateDiff by day counts calendar days from today. An end date today gives 0
                    ' and is shown, and yesterday gives -1 and is hidden.
                    Dim remainingDays As Integer = CInt(DateDiff(DateInterval.Day, Date.Today, endDate))
                    If remainingDays >= 0 AndAlso remainingDays <= 30 Then
                        member.Visible = True
                    Else
                        member.Visible = False
                    End If
                Else
                    member.Visible = False
                End If
            End If
        Next

        ' Paging and the total are refreshed only after every member's visibility has been decided
        ' in the loop above.
        ApplyPagination()
        UpdateTotalCount()
        meni = "soonexpired"
    End Sub
    ''' <summary>
    ''' Rebuilds nextexpirepanel with at most 10 cards for members expiring within 30 days, soonest
    ''' first, using the loaded member controls rather than a new query.
    ''' </summary>
    Private Sub netxttoexpire()
        nextexpirepanel.SuspendLayout()
        ' The cards' pictures are their own copies, so they go with the cards.
        Dim oldImages As List(Of Image) = nextexpirepanel.Controls.OfType(Of NextExpireUC)().
            Select(Function(card) card.picUser.Image).Where(Function(img) img IsNot Nothing).ToList()
        ' The picture list is taken before the panel is cleared, because afterwards the cards are
        ' no longer reachable through its Controls.
        ClearAndDispose(nextexpirepanel)
        For Each oldImage As Image In oldImages
            oldImage.Dispose()
        Next

        Dim candidates As New List(Of Tuple(Of sqldatabaselist, Date, Integer))
        For Each item As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
            Dim parsedEndDate As Date
            ' The ISO form is tried first with the invariant culture, so "yyyy-MM-dd" text parses
            ' the same on every machine. Other formats fall back to the current culture, and text
            ' that fails both is skipped.
            Dim parsed As Boolean = Date.TryParseExact(
            item.enddata.Text.Trim(),
            "yyyy-MM-dd",
            CultureInfo.InvariantCulture,
            DateTimeStyles.None,
            parsedEndDate)
            If Not parsed Then
                parsed = Date.TryParse(item.enddata.Text.Trim(), parsedEndDate)
            End If
            If Not parsed Then
                Continue For
            End If

            ' Both sides are dates at midnight, so TotalDays is a whole number and CInt does not
            ' round. An end date three days ahead gives 3.
            Dim remainingDays As Integer = CInt((parsedEndDate.Date - Date.Today).TotalDays)
            ' Same 0–30 day window as the 30-day filter, so the cards and that view agree.
            If remainingDays < 0 OrElse remainingDays > 30 Then
                Continue For
            End If

            candidates.Add(Tuple.Create(item, parsedEndDate, remainingDays))
        Next

        ' Ordered by days left, so remaining days of 5, 0 and 12 come out as 0, 5, 12. Take(10)
        ' then drops everything after the tenth.
        Dim listaBliznaExpiratu = candidates.
        OrderBy(Function(x) x.Item3).
        ThenBy(Function(x) x.Item2).
        Take(10).
        ToList()

        For Each par As Tuple(Of sqldatabaselist, Date, Integer) In listaBliznaExpiratu
            Dim emp As sqldatabaselist = par.Item1
            Dim endDate As Date = par.Item2
            Dim remainingDays As Integer = par.Item3

            Dim card As New NextExpireUC()

            card.picUser.SizeMode = PictureBoxSizeMode.Zoom
            If emp.ProfileImage IsNot Nothing Then
                ' A new Bitmap is made from the member's image. This is what allows the disposal
                ' pass at the top of this method to free the card picture without touching the
                ' member's own picture.
                card.picUser.Image = New Bitmap(emp.ProfileImage)
            Else
                card.picUser.Image = Nothing
            End If

            card.fullname.Text = emp.fullname.Text
            ' The trailing dot in the format is written literally after the year.
            card.enddata.Text = endDate.ToString("dd.MM.yyyy.")
            card.enddata.ForeColor = Color.Red
            card.Tag = emp.DatabaseId

            ' 0 reads "Expires today" and 1 uses the singular. Days 2 to 7 stay red, and days 8 to
            ' 30 turn dark orange. For example, 5 gives "in 5 days" in red and 12 gives "in 12
            ' days" in orange.
            Select Case remainingDays
                Case 0
                    card.lblDaysLeft.Text = "Expires today"
                    card.lblDaysLeft.ForeColor = Color.Red
                Case 1
                    card.lblDaysLeft.Text = "in 1 day"
                    card.lblDaysLeft.ForeColor = Color.Red
                Case 2 To 7
                    card.lblDaysLeft.Text = "in " & remainingDays.ToString() & " days"
                    card.lblDaysLeft.ForeColor = Color.Red
                Case Else
                    card.lblDaysLeft.Text = "in " & remainingDays.ToString() & " days"
                    card.lblDaysLeft.ForeColor = Color.DarkOrange
            End Select

            card.Height = 86
            card.Margin = New Padding(0, 0, 0, 5)
            card.Visible = True
            ' The card fills the panel width, less 4 pixels and less the scroll bar width when it
            ' shows, with a floor of 100. A 300-pixel panel with a 17-pixel bar gives 279.
            Dim availWidth As Integer = nextexpirepanel.ClientSize.Width - 4
            If nextexpirepanel.VerticalScroll.Visible Then
                availWidth -= SystemInformation.VerticalScrollBarWidth
            End If
            card.Width = Math.Max(100, availWidth)

            nextexpirepanel.Controls.Add(card)

        Next

        nextexpirepanel.ResumeLayout(True)
        nextexpirepanel.PerformLayout()
        nextexpirepanel.Refresh()
        ' Called last, after layout has been resumed and performed, so it sees the final card
        ' sizes.
        SrediNextExpireScroll()
    End Sub
    ''' <summary>
    ''' Reloads members and statistics after an edit from the source chosen by My.Settings.ad, then
    ''' rebuilds the expiry cards and the total. It also sets IsLocalDatabase, so later refreshes
    ''' and links use the same source.
    ''' </summary>
    Public Sub RefreshAfterEmployeeEdit()
        currentlySelected = Nothing
        database_load.SuspendLayout()
        nextexpirepanel.SuspendLayout()
        ' Layout on both panels stays suspended during the reload, and Finally resumes and
        ' repaints them even if a loader throws.
        Try
            If CBool(My.Settings.ad) Then
                IsLocalDatabase = True
                LoadEmployeesLocal()
                UpdateDashboardStatsLocal()
            Else
                IsLocalDatabase = False
                LoadEmployees()
                UpdateDashboardStats()
            End If
            netxttoexpire()
            UpdateTotalCount()
        Finally
            database_load.ResumeLayout(True)
            nextexpirepanel.ResumeLayout(True)
            database_load.PerformLayout()
            nextexpirepanel.PerformLayout()
            database_load.Refresh()
            nextexpirepanel.Refresh()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the filter to All and the page to 1, then reloads from the current source. It also
    ''' returns to tab1 and puts the buttons back in their positions for the full list.
    ''' </summary>
    Private Sub Guna2Button6_Click(sender As Object, e As EventArgs) Handles refreshbutton.Click
        activeMemberFilter = MemberFilterMode.All
        currentPage = 1
        ApplyPagination()

        If IsLocalDatabase = True Then
            LoadEmployeesLocal()
            UpdateTotalCount()
        Else
            LoadEmployees()
            UpdateTotalCount()
        End If

        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        t6.Visible = False
        Guna2Button3.Location = New Point(132, 155)
        Guna2Button4.Location = New Point(271, 155)
        Guna2Button1.Visible = True
        meni = "all"
    End Sub

    Private Sub nextexpirepanel_Paint(sender As Object, e As PaintEventArgs) Handles nextexpirepanel.Paint, taskpanelfloat.Paint

    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Add_Employee.Show(Me)
    End Sub

    Private Sub btnPreviousPage_Click(sender As Object, e As EventArgs) Handles btnPreviousPage.Click
        ' The page number never drops below 1. At page 1 nothing is redrawn.
        If currentPage > 1 Then
            currentPage -= 1
            ApplyPagination()
            SrediScrollBarove()
        End If
    End Sub
    Private Sub btnNextPage_Click(sender As Object, e As EventArgs) Handles btnNextPage.Click
        currentPage += 1
        ApplyPagination()
        SrediScrollBarove()
    End Sub

    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        SortEmployeesAlphabetically()
    End Sub

    ''' <summary>
    ''' Reorders the member controls by fullname text using the default culture-aware string
    ''' comparison. OrderBy is stable, so equal names keep their previous relative order.
    ''' </summary>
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
            ' Controls.Clear only detaches the controls, so the same instances are added back. A
            ' FlowLayoutPanel lays them out in this new order.
            database_load.Controls.Add(uc)
        Next
        ' The visibility set by the current filter is kept on each control, so paging is simply
        ' reapplied to the new order.
        ApplyPagination()
    End Sub

    Private Sub ResizeDatabaseItems()
        ' Available width is the client width less the padding, a 4-pixel allowance and, when
        ' shown, the scroll bar. With a 600-pixel client, 10-pixel padding on each side and a
        ' 17-pixel bar, that is 600 - 20 - 4 - 17 = 559. Each item's margin adds only bottom
        ' space, so 559 is the item width, never below 100.
        Dim availWidth As Integer = database_load.ClientSize.Width - database_load.Padding.Horizontal - 4
        If database_load.VerticalScroll.Visible Then
            availWidth -= SystemInformation.VerticalScrollBarWidth
        End If

        For Each uc As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
            uc.Margin = New Padding(0, 0, 0, 5)
            uc.Width = Math.Max(100, availWidth - uc.Margin.Horizontal)
            uc.Height = 86
        Next

        database_load.PerformLayout()
        database_load.Refresh()
    End Sub
    Private Sub log_close_btn_Click(sender As Object, e As EventArgs) Handles log_close_btn.Click
        ' The height is restored before resizing because the taller list can hide the scroll bar,
        ' which changes the width each item gets.
        database_load.Height = databaseExpandedHeight
        ResizeDatabaseItems()
    End Sub
    Private Sub download_log_Click(sender As Object, e As EventArgs) Handles download_log.Click
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Filter = "Text Files (*.txt)|*.txt"
        saveFileDialog.Title = "Save Log"
        saveFileDialog.FileName = "log.txt"
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ' Any existing file is overwritten, not appended to, and each log entry becomes one
            ' UTF-8 line from its ToString.
            Using writer As New StreamWriter(saveFileDialog.FileName, False, System.Text.Encoding.UTF8)
                For Each item In log_list.Items
                    writer.WriteLine(item.ToString())
                Next
            End Using

            MessageBox.Show("Log saved successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub clearlog_Click(sender As Object, e As EventArgs) Handles clearlog.Click
        Dim result As String = MsgBox("Do you want delite all logs details ?", vbYesNo + vbCritical + vbQuestion, "Log details")
        ' Only a Yes answer clears the list. Nothing is saved first.
        If result = vbYes Then
            log_list.Items.Clear()
        Else
        End If
    End Sub
    Private Sub sharelog_Click(sender As Object, e As EventArgs) Handles sharelog.Click
        Try
            If log_list.Items.Count = 0 Then
                MessageBox.Show("Nema logova za slanje.")
                Exit Sub
            End If
            ' The file name carries the time to the minute, so two shares within the same minute
            ' overwrite the same temp file.
            Dim tempPath As String = Path.Combine(Path.GetTempPath(), "SBM_Log_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm") & ".txt")

            Using writer As New StreamWriter(tempPath, False, System.Text.Encoding.UTF8)
                For Each item In log_list.Items
                    writer.WriteLine(item.ToString())
                Next
            End Using

            ' Late-bound COM automation through CreateObject. CreateItem(0) makes a new mail item,
            ' and Display opens it for the user instead of sending it. Any failure, including no
            ' registered mail client, ends in the Catch message.
            Dim outlook = CreateObject("Outlook.Application")
            Dim mail = outlook.CreateItem(0)
            With mail
                .Subject = "Application log"
                .Body = "Hello," & vbCrLf & vbCrLf &
                    "Please find attached the application log file." & vbCrLf & vbCrLf &
                    "Best regards,"
                .Attachments.Add(tempPath)
                .Display()
            End With

        Catch ex As Exception
            MessageBox.Show("Outlook mail error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Guna2Button7_Click_1(sender As Object, e As EventArgs) Handles btnautosendemail.Click
        Settings.Show(Me)
    End Sub
    ''' <summary>
    ''' Leaves the task panel for the member list and reloads members from the current source.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        mytaskpanel.Visible = False
        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False

        If IsLocalDatabase = True Then
            LoadEmployeesLocal()
            UpdateTotalCount()
        Else
            LoadEmployees()
            UpdateTotalCount()
        End If

        Guna2VScrollBar1.Visible = True
    End Sub
    ''' <summary>
    ''' Task view: shows tab4 and the task panel, loads the tasks and hides the list's scroll bar.
    ''' </summary>
    Private Sub tab4a_Click(sender As Object, e As EventArgs) Handles tab4a.Click
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = True
        t6.Visible = False
        mytaskpanel.Visible = True

        LoadMyTasks()

        Guna2VScrollBar1.Visible = False
    End Sub

    ''' <summary>
    ''' ShowDialog blocks, so notifications reload only after the task dialog closes.
    ''' </summary>
    Private Sub Guna2Button8_Click(sender As Object, e As EventArgs) Handles Guna2Button8.Click
        Dim mytask As New MyTask()
        mytask.ShowDialog()
        ReloadNotifications()
    End Sub

    ''' <summary>
    ''' Closes the document tree and its panels, returns to tab1 and reloads members.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked

        TreeView1.Visible = False
        mydocpanel.Visible = False
        mytaskpanel.Visible = False
        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        t6.Visible = False
        mytaskpanel.Visible = False
        TreeView1.Visible = False
        If IsLocalDatabase = True Then
            LoadEmployeesLocal()
            UpdateTotalCount()
        Else
            LoadEmployees()
            UpdateTotalCount()
        End If

        Guna2VScrollBar1.Visible = True
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        mydocpanel.Visible = True
        mytaskpanel.Visible = True
        TreeView1.Visible = True

        Guna2VScrollBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Only leaf nodes load content, and group nodes with children do nothing. The old content is
    ''' cleared before the node text picks a new control. Text that matches no case leaves the area
    ''' empty.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Node Is Nothing OrElse e.Node.Nodes.Count > 0 Then
            Exit Sub
        End If
        ClearAndDispose(uccontrolmain)

        Select Case e.Node.Text
            Case "Water Analysis"
                Dim uc As New UC_WaterAnalysis
                ' Most document kinds reuse UC_WaterAnalysis with a different type key.
                ' SetDocumentType receives the display title, and LoadData receives the same key
                ' as CurrentDocumentType.
                uc.CurrentDocumentType = "water"
                uc.SetDocumentType("Water Analysis")
                uc.LoadData("water")
                uccontrolmain.Controls.Add(uc)

            Case "Food Safety Analysis"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "food"
                uc.SetDocumentType("Food Safety Analysis")
                uc.LoadData("food")
                uccontrolmain.Controls.Add(uc)

            Case "Sanitary Inspection Report"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "SanitaryInsp"
                uc.SetDocumentType("Sanitary Inspection Report")
                uc.LoadData("SanitaryInsp")
                uccontrolmain.Controls.Add(uc)

            Case "Pest Control Report"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "Pest"
                uc.SetDocumentType("Pest Control Report")
                uc.LoadData("Pest")
                uccontrolmain.Controls.Add(uc)

            Case "Waste Disposal Contract"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "WasteDC"
                uc.SetDocumentType("Waste Disposal Contract")
                uc.LoadData("WasteDC")
                uccontrolmain.Controls.Add(uc)

            Case "Hygiene Training Certificate"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "HygieneTC"
                uc.SetDocumentType("Hygiene Training Certificate")
                uc.LoadData("HygieneTC")
                uccontrolmain.Controls.Add(uc)
            Case "HACCP Plan"
                ' CurrentDocumentType is set before LoadData, which here gets no argument and no
                ' other input.
                Dim uc As New HACCPfrm
                uc.CurrentDocumentType = "haccp"
                uc.SetDocumentType("HACCP Plan")
                uc.LoadData()
                uccontrolmain.Controls.Add(uc)

            Case "HACCP Records"
                Dim uc As New HACCPfrm
                uc.CurrentDocumentType = "haccp_records"
                uc.SetDocumentType("HACCP Records")
                uc.LoadData()
                uccontrolmain.Controls.Add(uc)

            Case "CCP Monitoring Logs"
                ' These controls are added with no setup calls.
                Dim uc As New UC_CCPLogs

                uccontrolmain.Controls.Add(uc)
            Case "Corrective Actions"
                Dim uc As New UC_CorrectiveActions
                uccontrolmain.Controls.Add(uc)
            Case "Internal Audits"
                Dim uc As New UC_InternalAudits
                uccontrolmain.Controls.Add(uc)
            Case "Traceability"
                Dim uc As New UC_Traceability
                uccontrolmain.Controls.Add(uc)
            Case "Cleaning Plan"
                Dim uc As New UC_Cleaning
                uccontrolmain.Controls.Add(uc)

            Case "Allergen Management"
                Dim uc As New UC_AllergenManagement
                uccontrolmain.Controls.Add(uc)
            Case "Maintenance Calibration"
                Dim uc As New UC_MaintenanceCalibration
                uccontrolmain.Controls.Add(uc)

            Case "Operating License"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "operating_licence"
                uc.SetDocumentType("Operating License")
                uc.LoadData("operating_licence")
                uccontrolmain.Controls.Add(uc)
                ' The licence list is loaded only after the control has been added to
                ' uccontrolmain, unlike the other document kinds.
                uc.LoadOperatingLicences()

            Case "Health Permit"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "health_permit"
                uc.SetDocumentType("Health Permit")
                uc.LoadData("health_permit")
                uccontrolmain.Controls.Add(uc)

            Case "Environmental Permit"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "environment_permit"
                uc.SetDocumentType("Environmental Permit")
                uc.LoadData("environment_permit")
                uccontrolmain.Controls.Add(uc)

            Case "Fire Safety Certificate"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "fire_safety_certificate"
                uc.SetDocumentType("Fire Safety Certificate")
                uc.LoadData("fire_safety_certificate")
                uccontrolmain.Controls.Add(uc)

            Case "Risk Assessment"
                Dim uc As New UC_WaterAnalysis
                uc.CurrentDocumentType = "risk_assessment"
                uc.SetDocumentType("Risk Assessment")
                uc.LoadData("risk_assessment")
                uccontrolmain.Controls.Add(uc)

        End Select
    End Sub

    ''' <summary>
    ''' Exports the currently displayed members to a CSV file at a path the user chooses. Cancelling
    ''' the dialog writes nothing, and Using disposes the dialog either way.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        Using saveDialog As New SaveFileDialog()
            saveDialog.Filter = "CSV files (*.csv)|*.csv"
            saveDialog.Title = "Save displayed records as CSV"
            saveDialog.DefaultExt = "csv"
            saveDialog.AddExtension = True

            Dim filterBase As String
            ' The default file name depends on the active filter. Expired gives "Expired_", the
            ' 30-day view gives "Expiring_30_Days_", and any other filter gives "Sanitary_Books_",
            ' followed by the current date and time and ".csv".
            Select Case activeMemberFilter
                Case MemberFilterMode.Expired
                    filterBase = "Expired"
                Case MemberFilterMode.Under30Days
                    filterBase = "Expiring_30_Days"
                Case Else
                    filterBase = "Sanitary_Books"
            End Select

            saveDialog.FileName = filterBase & "_" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm") & ".csv"

            If saveDialog.ShowDialog() <> DialogResult.OK Then
                Return
            End If

            ExportVisibleItemsToCsv(saveDialog.FileName)
        End Using
    End Sub
End Class
