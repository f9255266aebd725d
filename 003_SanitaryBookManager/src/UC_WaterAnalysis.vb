' Lists the sanitary documents of one type from the MySQL water_analysis table as stacked row
' controls and lets the user add, search, refresh and archive them. The title label set through
' SetDocumentType decides the behaviour: "Operating License" loads UC_OperatingLicence cards
' through LoadOperatingLicences, and every other title loads ucWaterAnalysisRow rows through
' LoadData, using CurrentDocumentType as the stored document_type, so a caller sets both before
' loading. Both loaders first call UpdateWaterAnalysisStatus so days_left and status are
' recalculated in the database, then read rows for user 0 on a local database or for the logged-in
' group otherwise. Dialogs opened from the menus and from a row's archive event end with a reload,
' and the search box filters whatever controls the last load left in the panel.
Imports MySql.Data.MySqlClient


Public Class UC_WaterAnalysis

    ''' <summary>
    ''' Stored document_type key, kept apart from the displayed title: titles are compared as
    ''' English text, while this value goes to the add dialog and into LoadData's query.
    ''' </summary>
    Public Property CurrentDocumentType As String

    Private Sub UC_WaterAnalysis_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Read once when the control loads, so the title must already be set for the
        ' licence-number header to appear.
        If lbltitle.Text = "Operating License" Then
            lbllicnumber.Visible = True
        Else
            lbllicnumber.Visible = False
        End If
        ' Rows stack in one column and the panel scrolls instead of wrapping them side by side.
        flpRows.FlowDirection = FlowDirection.TopDown
        flpRows.WrapContents = False
        flpRows.AutoScroll = True

    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs)
        ' Shows the default WaterAnalisisNew instance modelessly with this control as owner;
        ' unlike the menu command, no reload follows.
        WaterAnalisisNew.Show(Me)
    End Sub
    ''' <summary>
    ''' Only changes the label; it neither reloads the list nor changes CurrentDocumentType.
    ''' </summary>
    Public Sub SetDocumentType(title As String)
        lbltitle.Text = title
    End Sub

    Private Sub AddNewAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewAnalysisToolStripMenuItem.Click

        ' Each branch opens a fresh WaterAnalisisNew dialog, makes that document's panel visible
        ' where one exists, waits for the dialog to close and then reloads; titles without a panel
        ' get the dialog's default layout. A title matching no branch opens nothing. Licences
        ' reload through LoadOperatingLicences because they use the card control rather than
        ' LoadData.
        If lbltitle.Text = "Operating License" Then
            Dim f As New WaterAnalisisNew()
            f.CurrentDocumentType = CurrentDocumentType
            f.haccp_operating_license_panel.Visible = True
            f.ShowDialog()
            LoadOperatingLicences()

        ElseIf lbltitle.Text = "Environmental Permit" Then
            Dim f2 As New WaterAnalisisNew()
            f2.CurrentDocumentType = CurrentDocumentType
            f2.Guna2Panel1.Visible = True
            f2.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Fire Safety Certificate" Then
            Dim f3 As New WaterAnalisisNew()
            f3.CurrentDocumentType = CurrentDocumentType
            f3.FSCI.Visible = True
            f3.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Risk Assessment" Then
            Dim f4 As New WaterAnalisisNew()
            f4.CurrentDocumentType = CurrentDocumentType
            f4.RiskAssessmentpanel.Visible = True
            f4.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Health Permit" Then
            Dim f5 As New WaterAnalisisNew()
            f5.CurrentDocumentType = CurrentDocumentType
            f5.haccp_health_permin_panel.Visible = True
            f5.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Water Analysis" Then
            Dim f6 As New WaterAnalisisNew()
            f6.CurrentDocumentType = CurrentDocumentType
            f6.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Food Safety Analysis" Then
            Dim f7 As New WaterAnalisisNew()
            f7.CurrentDocumentType = CurrentDocumentType
            f7.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Sanitary Inspection Report" Then
            Dim f8 As New WaterAnalisisNew()
            f8.CurrentDocumentType = CurrentDocumentType
            f8.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Pest Control Report" Then
            Dim f9 As New WaterAnalisisNew()
            f9.CurrentDocumentType = CurrentDocumentType
            f9.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Waste Disposal Contract" Then
            Dim f10 As New WaterAnalisisNew()
            f10.CurrentDocumentType = CurrentDocumentType
            f10.ShowDialog()
            LoadData(CurrentDocumentType)

        ElseIf lbltitle.Text = "Hygiene Training Certificate" Then
            Dim f11 As New WaterAnalisisNew()
            f11.CurrentDocumentType = CurrentDocumentType
            f11.ShowDialog()
            LoadData(CurrentDocumentType)

        End If

    End Sub

    Public Sub ShowOnly(panelToShow As Panel)
        ' Works on the default My.Forms instance, so it has no effect on the separate instances
        ' the add command creates. The seven panels are hidden first, leaving the given panel as
        ' the visible one, and BringToFront puts it above overlapping siblings.
        My.Forms.WaterAnalisisNew.haccp_plan_panel.Visible = False
        My.Forms.WaterAnalisisNew.hacpp_record_panel.Visible = False
        My.Forms.WaterAnalisisNew.haccp_operating_license_panel.Visible = False
        My.Forms.WaterAnalisisNew.haccp_health_permin_panel.Visible = False
        My.Forms.WaterAnalisisNew.Guna2Panel1.Visible = False
        My.Forms.WaterAnalisisNew.FSCI.Visible = False
        My.Forms.WaterAnalisisNew.RiskAssessmentpanel.Visible = False
        panelToShow.Visible = True
        panelToShow.BringToFront()
    End Sub

    Public Sub LoadData(docType As String)

        ' Days left and status are brought up to date before every load.
        UpdateWaterAnalysisStatus()

        ' Both branches build identical rows; only the owner filter in the query and the @gid
        ' value differ.
        If IsLocalDatabase Then

            ' Rows are replaced, not merged: every call rebuilds the panel from the query.
            flpRows.Controls.Clear()

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                ' A record is hidden when is_archived or is_disabled is set or record_state is
                ' 'Archived'; IFNULL treats NULL flags and states as not hidden, so rows where
                ' these columns are NULL still show.
                Dim sql As String =
                "SELECT id, doc_name, sample_date, valid_until, days_left,
                status, priority, file_name
         FROM water_analysis wa
         WHERE user_id = @gid AND document_type = @type
           AND IFNULL(is_archived,0)=0 AND IFNULL(is_disabled,0)=0 AND IFNULL(record_state,'')<>'Archived'
         ORDER BY created_at DESC"

                Using cmd As New MySqlCommand(sql, conn)

                    ' LOCAL = exact data inserted for user_id=0
                    cmd.Parameters.AddWithValue("@gid", 0)

                    cmd.Parameters.AddWithValue("@type", docType)

                    Using rdr = cmd.ExecuteReader()

                        While rdr.Read()

                            ' GroupKey (the document name) and DocumentType are set for the row's
                            ' OpenArchive event, whose handler receives a group key and a document
                            ' type.
                            Dim row As New ucWaterAnalysisRow()

                            row.RecordID = CInt(rdr("id"))
                            row.lblDocName.Text = rdr("doc_name").ToString()
                            row.GroupKey = row.lblDocName.Text
                            row.DocumentType = docType
                            ' Dates use the current culture's short date format here, while the
                            ' licence cards use a fixed dd.MM.yyyy.
                            row.lblSampleDate.Text = CDate(rdr("sample_date")).ToShortDateString()

                            ' NULL valid_until and days_left show "-" and a NULL file name shows
                            ' "Missing File"; status and priority print as empty text when NULL,
                            ' since DBNull.ToString returns an empty string.
                            row.lblValidUntil.Text =
                            If(IsDBNull(rdr("valid_until")),
                               "-",
                               CDate(rdr("valid_until")).ToShortDateString())

                            row.lblDaysLeft.Text =
                            If(IsDBNull(rdr("days_left")),
                               "-",
                               rdr("days_left").ToString())

                            row.lblStatus.Text = rdr("status").ToString()

                            row.lblFile.Text =
                            If(IsDBNull(rdr("file_name")),
                               "Missing File",
                               rdr("file_name").ToString())

                            row.lblPriority.Text = rdr("priority").ToString()

                            ' The archive handler reloads the list after its dialog closes, which
                            ' rebuilds these rows.
                            AddHandler row.OpenArchive, AddressOf Row_OpenArchive

                            ' Rows are added in query order, so the newest record is at the top.
                            flpRows.Controls.Add(row)

                        End While

                    End Using

                End Using

            End Using

        Else

            flpRows.Controls.Clear()

            ' Server mode joins users to collect the records of every member of the logged-in
            ' group, so entries created by other users of the same group are listed too.
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String =
                "SELECT wa.id, wa.doc_name, wa.sample_date, wa.valid_until, wa.days_left,
                wa.status, wa.priority, wa.file_name
         FROM water_analysis wa
         JOIN users u ON u.id = wa.user_id
         WHERE u.group_id = @gid AND wa.document_type = @type
           AND IFNULL(wa.is_archived,0)=0 AND IFNULL(wa.is_disabled,0)=0 AND IFNULL(wa.record_state,'')<>'Archived'
         ORDER BY wa.created_at DESC"

                Using cmd As New MySqlCommand(sql, conn)

                    ' SERVER = load by LoggedInGroupID
                    cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)

                    cmd.Parameters.AddWithValue("@type", docType)

                    Using rdr = cmd.ExecuteReader()

                        While rdr.Read()

                            Dim row As New ucWaterAnalysisRow()

                            row.RecordID = CInt(rdr("id"))
                            row.lblDocName.Text = rdr("doc_name").ToString()
                            row.GroupKey = row.lblDocName.Text
                            row.DocumentType = docType
                            row.lblSampleDate.Text = CDate(rdr("sample_date")).ToShortDateString()

                            row.lblValidUntil.Text =
                            If(IsDBNull(rdr("valid_until")),
                               "-",
                               CDate(rdr("valid_until")).ToShortDateString())

                            row.lblDaysLeft.Text =
                            If(IsDBNull(rdr("days_left")),
                               "-",
                               rdr("days_left").ToString())

                            row.lblStatus.Text = rdr("status").ToString()

                            row.lblFile.Text =
                            If(IsDBNull(rdr("file_name")),
                               "Missing File",
                               rdr("file_name").ToString())

                            row.lblPriority.Text = rdr("priority").ToString()

                            AddHandler row.OpenArchive, AddressOf Row_OpenArchive

                            ' Newest first here as well, by created_at.
                            flpRows.Controls.Add(row)

                        End While

                    End Using

                End Using

            End Using

        End If

    End Sub


    Private Sub Row_OpenArchive(groupKey As String, docType As String)

        ' Modal, so the reload below waits until the archive dialog is closed; going through the
        ' refresh handler picks the loader that matches the current title.
        Dim f As New Archive(groupKey, docType)
        f.ShowDialog()
        RefreshNowToolStripMenuItem_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub UpdateWaterAnalysisStatus()

        ' Example: with valid_until 20 days ahead, days_left becomes 20, which is 'Expiring soon'
        ' for a health_permit (20 <= 30) but 'Valid' for a type outside the list (20 > 5). On the
        ' valid_until day itself DATEDIFF is 0, not below zero, so the record is 'Expiring soon';
        ' the next day it is -1 and 'Expired'. Archived and disabled rows are updated too, because
        ' the WHERE does not filter them.
        Using conn As New MySqlConnection(GetConnectionString())

            conn.Open()

            ' Only the rows the lists show: user 0 locally, else the group's. Rows with a NULL
            ' valid_until keep their stored days_left and status. Each type keeps the rule its save
            ' uses: licences and permits are 'Expiring soon' from 30 days (a licence is otherwise
            ' 'Active'), the other documents from 5 days; before valid_until they are never 'Expired'.
            Dim sql As String =
        "UPDATE water_analysis
         SET
            days_left = DATEDIFF(valid_until, CURDATE()),
            status = CASE
                WHEN valid_until IS NULL THEN 'Valid'
                WHEN DATEDIFF(valid_until, CURDATE()) < 0 THEN 'Expired'
                WHEN DATEDIFF(valid_until, CURDATE()) <= IF(document_type IN ('operating_licence', 'health_permit', 'environment_permit', 'fire_safety_certificate', 'risk_assessment'), 30, 5) THEN 'Expiring soon'
                WHEN document_type = 'operating_licence' THEN 'Active'
                ELSE 'Valid'
            END
         WHERE valid_until IS NOT NULL AND " & If(IsLocalDatabase, "user_id = 0", "user_id IN (SELECT id FROM users WHERE group_id = @gid)")

            Using cmd As New MySqlCommand(sql, conn)
                ' @gid is bound on both paths but only the server filter uses it; the concatenated
                ' filter is fixed text, so the group id reaches MySQL only as a parameter.
                cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                cmd.ExecuteNonQuery()
            End Using

        End Using

    End Sub


    ' ============================================================
    '   SEARCH – funcționează atât pentru rows cât și pentru licences
    ' ============================================================
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Trimmed, so text of only spaces shows every control.
        ApplySearch(txtSearch.Text.Trim())
    End Sub

    ''' <summary>
    ''' Two passes, one per control type, because the panel holds ucWaterAnalysisRow rows after
    ''' LoadData and UC_OperatingLicence cards after LoadOperatingLicences; each pass skips the
    ''' other type. Controls added by a later reload start visible and unhighlighted, since the
    ''' filter is applied again only when the text changes.
    ''' </summary>
    Private Sub ApplySearch(searchText As String)

        ' Căutare pentru ucWaterAnalysisRow
        For Each ctrl As Control In flpRows.Controls
            Dim row = TryCast(ctrl, ucWaterAnalysisRow)
            If row Is Nothing Then Continue For

            ' The highlight is reset first so a control that matched an earlier search loses its
            ' yellow when it no longer matches or the text is cleared.
            row.BackColor = Color.White

            If searchText = "" Then
                row.Visible = True
            Else

                ' Case-insensitive substring match on the displayed name only: "tap" matches "Tap
                ' Water 2" but not a record whose file name alone contains it. Hidden controls
                ' take no space in the flow panel.
                If row.lblDocName.Text.ToLower().Contains(searchText.ToLower()) Then
                    row.Visible = True
                    row.BackColor = Color.FromArgb(255, 255, 200)
                Else
                    row.Visible = False
                End If
            End If
        Next

        ' Căutare pentru UC_OperatingLicence
        For Each ctrl As Control In flpRows.Controls
            Dim lic = TryCast(ctrl, UC_OperatingLicence)
            If lic Is Nothing Then Continue For

            lic.BackColor = Color.White

            If searchText = "" Then
                lic.Visible = True
            Else

                If lic.lblDocName.Text.ToLower().Contains(searchText.ToLower()) Then
                    lic.Visible = True
                    lic.BackColor = Color.FromArgb(255, 255, 200)
                Else
                    lic.Visible = False
                End If
            End If
        Next

    End Sub

    Public Sub LoadOperatingLicences()

        ' Layout is suspended while the cards are added and resumed in Finally, so a failed query
        ' still leaves the panel laid out.
        flpRows.SuspendLayout()
        flpRows.Controls.Clear()

        ' Unlike LoadData, errors here are caught and shown in a message box, with MySqlException
        ' caught before the general Exception so database errors get their own prefix.
        Try
            UpdateWaterAnalysisStatus()

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim query As String

                ' The licence query ignores CurrentDocumentType and always reads
                ' 'operating_licence'; it hides archived and disabled records but does not check
                ' record_state. Sorting by valid_until ascending puts the licence expiring soonest
                ' first, and MySQL sorts NULL dates before all others.
                If IsLocalDatabase Then
                    '================================================================
                    ' LOCAL – user_id = 0
                    '================================================================
                    query =
                    "SELECT
                    wa.id,
                    wa.doc_name,
                    wa.licence_number,
                    wa.issued_by,
                    wa.file_name,
                    wa.sample_date,
                    wa.valid_until,
                    wa.status,
                    wa.days_left

                 FROM water_analysis wa

                 WHERE wa.user_id = 0
                   AND wa.document_type = 'operating_licence'
                   AND IFNULL(wa.is_archived,0)=0 AND IFNULL(wa.is_disabled,0)=0

                 ORDER BY wa.valid_until ASC;"

                Else
                    '================================================================
                    ' SERVER – group_id
                    '================================================================
                    query =
                    "SELECT
                    wa.id,
                    wa.doc_name,
                    wa.licence_number,
                    wa.issued_by,
                    wa.file_name,
                    wa.sample_date,
                    wa.valid_until,
                    wa.status,
                    wa.days_left

                 FROM water_analysis wa

                 JOIN users u
                   ON u.id = wa.user_id

                 WHERE u.group_id = @gid
                   AND wa.document_type = 'operating_licence'
                   AND IFNULL(wa.is_archived,0)=0 AND IFNULL(wa.is_disabled,0)=0

                 ORDER BY wa.valid_until ASC;"
                End If

                Using cmd As New MySqlCommand(query, conn)

                    ' Only the server query contains a @gid placeholder.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Using rdr As MySqlDataReader = cmd.ExecuteReader()

                        While rdr.Read()

                            Dim uc As New UC_OperatingLicence()

                            uc.RecordId = Convert.ToInt32(rdr("id"))
                            ' GroupKey takes doc_name without a NULL check; a NULL name becomes an
                            ' empty key because DBNull.ToString returns an empty string.
                            uc.GroupKey = rdr("doc_name").ToString()
                            uc.DocumentType = "operating_licence"
                            AddHandler uc.OpenArchive, AddressOf Row_OpenArchive

                            uc.lblDocName.Text =
                            If(IsDBNull(rdr("doc_name")), "", rdr("doc_name").ToString())

                            uc.lblLicenceNo.Text =
                            If(IsDBNull(rdr("licence_number")), "", rdr("licence_number").ToString())

                            uc.ofileattach.Text =
                            If(IsDBNull(rdr("file_name")), "", rdr("file_name").ToString())

                            uc.daylefts.Text =
                            If(IsDBNull(rdr("days_left")), "-", rdr("days_left").ToString())

                            ' Dates are written as dd.MM.yyyy with dots whatever the culture, and
                            ' a NULL date shows "-".
                            uc.validto.Text =
                            If(IsDBNull(rdr("valid_until")), "-",
                            Convert.ToDateTime(rdr("valid_until")).ToString("dd.MM.yyyy"))

                            uc.lblRecordDate.Text =
                            If(IsDBNull(rdr("sample_date")), "-",
                            Convert.ToDateTime(rdr("sample_date")).ToString("dd.MM.yyyy"))

                            uc.lblstatus.Text =
                            If(IsDBNull(rdr("status")), "", rdr("status").ToString())

                            flpRows.Controls.Add(uc)

                        End While

                    End Using

                End Using

            End Using

        Catch ex As MySqlException
            MessageBox.Show("Database error: " & ex.Message,
                        "Operating Licence",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message,
                        "Operating Licence",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        Finally
            flpRows.ResumeLayout(True)
        End Try

    End Sub


    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles lbllicnumber.Click

    End Sub

    Private Sub btnrefresh_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label9_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub RefreshNowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshNowToolStripMenuItem.Click
        ' Only a title of exactly "Operating License" takes the licence view. Any other title
        ' reloads through LoadData with CurrentDocumentType.
        If lbltitle.Text = "Operating License" Then

            LoadOperatingLicences()
        Else

            LoadData(CurrentDocumentType)
        End If
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click

    End Sub

    Private Sub RefreshEvery5MinToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles RefreshEvery5MinToolStripMenuItem.CheckedChanged
        ' This handler only switches the timer on and off with the menu check; it does not set the
        ' interval.
        Timer1.Enabled = RefreshEvery5MinToolStripMenuItem.Checked
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A list the dashboard has replaced stops refreshing.
        If Parent Is Nothing Then
            Timer1.Stop()
            Exit Sub
        End If
        ' Each tick reloads through the same path as Refresh Now, so the loader is chosen by the
        ' title.
        RefreshNowToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub UploadDocumentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadDocumentToolStripMenuItem.Click
        ' The upload dialog's combo box is preselected with the title text, and the list reloads
        ' after the dialog closes so a new upload appears.
        Dim f As New My_Document()
        f.Guna2ComboBox1.SelectedItem = lbltitle.Text
        f.ShowDialog()
        RefreshNowToolStripMenuItem_Click(sender, e)
    End Sub

End Class
