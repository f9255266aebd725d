' Loads one water_analysis row into the edit controls, works out days-left and status text, and
' saves HACCP plans, HACCP records, operating licences and health permits as rows of the same
' water_analysis table, with the chosen file stored as a LONGBLOB. Every upload button writes the
' form-level selectedFilePath, and every save routine reads it back, so a file must be picked
' before saving and the most recent pick wins. HACCP plans take the next version number, archive
' the earlier active rows and insert the new row inside one transaction. HACCP records are
' versioned without archiving. Health permits archive every active permit of the group. Licences
' are a plain insert. Rows are scoped to user 0 in a local database and to the logged-in group
' otherwise.
Imports System.Diagnostics.Eventing.Reader
Imports MySql.Data.MySqlClient
Partial Public Class WaterAnalisisNew
    Inherits System.Windows.Forms.Form

    ' za slučaj da form prima dodatne info (npr. koju vrstu dokumenta pokušavamo dodati)

    Private Sub LoadForEdit()
        ' Fills the form from the row whose id is EditId. It opens its own connection and reads at
        ' most one row.
        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            Dim sql As String = "
SELECT 
    doc_name,
    document_type,
    sample_date,
    valid_until,
    days_left,
    status,
    priority,
    file_name,
    notes,
    operator
 FROM water_analysis
 WHERE id=@id"


            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@id", EditId)

                Using r = cmd.ExecuteReader()
                    ' When no row matches, the method returns and every control keeps its current
                    ' value.
                    If r.Read() Then

                        txtDocName.Text = r("doc_name").ToString()

                        ' sample_date goes through CDate with no DBNull check, so a NULL in that
                        ' column throws here.
                        dtSample.Value = CDate(r("sample_date"))

                        ' A NULL valid_until leaves chkExpire and dtValidUntil as they were.
                        ' Setting either control can raise its changed event, which calls
                        ' RecalcExpiry.
                        If Not IsDBNull(r("valid_until")) Then
                            chkExpire.Checked = True
                            dtValidUntil.Value = CDate(r("valid_until"))
                        End If

                        txtDaysLeft.Text = r("days_left").ToString()

                        txtStatus.Text = r("status").ToString()

                        cmbprio.Text = r("priority").ToString()

                        txtFileAttached.Text = r("file_name").ToString()

                        txtnotes.Text = r("notes").ToString()
                        txtoperation.Text = r("operator").ToString()

                        ' CurrentDocumentType is read later by the shared upload dialogs. A value
                        ' of "operating_licence" limits them to PDF files with a 25 MB cap.
                        CurrentDocumentType = r("document_type").ToString()

                    End If
                End Using
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Writes the remaining days and a status word into the text boxes. An unchecked expiry box
    ''' means no end date, which shows as the infinity sign and leaves txtStatus alone.
    ''' </summary>
    Private Sub UpdateDaysLeft()

        If chkExpire.Checked = False Then
            txtDaysLeft.Text = "∞"
            Exit Sub
        End If

        ' DateDiff measures from the current moment, Date.Now, rather than from today's date, and
        ' counts whole days to the chosen valid-until value.
        Dim days As Integer = CInt(DateDiff(DateInterval.Day, Date.Now, dtValidUntil.Value))

        txtDaysLeft.Text = days.ToString()

        ' A value 7 days ahead gives 7 and "Warning". A value 8 days ahead gives "Valid", and -1
        ' gives "Expired".
        If days < 0 Then
            txtStatus.Text = "Expired"
        ElseIf days <= 7 Then
            txtStatus.Text = "Warning"
        Else
            txtStatus.Text = "Valid"
        End If

    End Sub

    'UPLOAD ATTACHMENT DUGME
    Private Sub btnuploadattach_Click(sender As Object, e As EventArgs) _
    Handles btnuploadattach.Click

        ' Attachment picker for the analysis form. It accepts PDF and image files up to 15 MB.
        Using ofd As New OpenFileDialog()

            ofd.Filter = "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png"
            ofd.Title = "Select analysis document"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim fileInfo As New IO.FileInfo(ofd.FileName)
                ' 15 * 1024 * 1024 is 15,728,640 bytes. A larger file is rejected, and
                ' selectedFilePath keeps its earlier value.
                If fileInfo.Length > 15 * 1024 * 1024 Then
                    MessageBox.Show("File must be max 15 MB")
                    Exit Sub
                End If

                ' This shared path is what the save routines later read. The text box shows only
                ' the file name.
                selectedFilePath = ofd.FileName
                txtFileAttached.Text = fileInfo.Name
            End If

        End Using

    End Sub

    'STATUT
    Private Function CalculateStatus(validUntil As Date?) As String

        ' A missing date means the document never expires.
        If validUntil Is Nothing Then
            Return "Valid (no expiry)"
        End If

        ' Both sides are reduced to dates, so the time of day is ignored. A validUntil 5 days from
        ' today gives 5 and "Expiring soon". 6 days gives "Valid", and yesterday gives -1 and
        ' "Expired".
        Dim daysLeft As Integer =
        (validUntil.Value.Date - Date.Today).Days

        If daysLeft < 0 Then
            Return "Expired"
        ElseIf daysLeft <= 5 Then
            Return "Expiring soon"
        Else
            Return "Valid"
        End If

    End Function
    Private Sub chkExpire_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpire.CheckedChanged
        ' The checkbox and the date picker both route to the same recalculation, so toggling
        ' either one refreshes the result.
        RecalcExpiry()


    End Sub

    Private Sub dtValidUntil_ValueChanged(sender As Object, e As EventArgs) Handles dtValidUntil.ValueChanged
        RecalcExpiry()
    End Sub

    Private Sub txtnotes_TextChanged(sender As Object, e As EventArgs) Handles txtnotes.TextChanged

    End Sub

    'SAVE BACTERIOLOGICAL DUGME
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        ' Saves a HACCP plan. The steps are: validate the selected PDF and the name, read the
        ' file, then compute the version, archive and insert in one transaction.
        Try


            If String.IsNullOrWhiteSpace(selectedFilePath) OrElse
       Not IO.File.Exists(selectedFilePath) Then
                MessageBox.Show("Please insert PDF(document).")
                Exit Sub
            End If

            Dim fi As New IO.FileInfo(selectedFilePath)

            ' selectedFilePath can also be set by pickers that allow images, so the extension is
            ' checked again here, ignoring case.
            If fi.Extension.ToLower() <> ".pdf" Then
                MessageBox.Show("Only PDF document")
                Exit Sub
            End If

            ' The cap is 26,214,400 bytes. This also keeps the CInt conversion of the length far
            ' inside Integer range.
            If fi.Length > 25 * 1024 * 1024 Then
                MessageBox.Show("PDF mas size is 25 MB.")
                Exit Sub
            End If

            Dim fileBytes As Byte() = IO.File.ReadAllBytes(selectedFilePath)
            Dim fileName As String = fi.Name
            Dim fileType As String = "pdf"
            Dim fileSize As Integer = CInt(fi.Length)

            ' A local database stores every row under user 0. Otherwise the logged-in user owns
            ' the row.
            Dim userId As Integer = If(IsLocalDatabase, 0, LoggedInUserID)
            Dim groupId As Integer = LoggedInGroupID
            Dim docType As String = "haccp"
            Dim docName As String = hdocname.Text.Trim()

            If docName = "" Then
                MessageBox.Show("Document name is required.")
                Exit Sub
            End If

            Dim versionNo As Integer

            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                ' If any command throws before Commit, disposing the uncommitted transaction rolls
                ' back the archive and the insert together.
                Using tr = conn.BeginTransaction()

                    ' OVDJE RADIMO UPDATE VERZIJA

                    versionNo = 1

                    ' The next version number is counted per group, document type and name, across
                    ' every user of the logged-in group (in a local database, over user 0's rows).
                    ' With versions 1 and 2 already stored this yields 3. With none it yields 1,
                    ' through IFNULL(MAX, 0) + 1.
                    Dim scope As String = If(IsLocalDatabase, "wa.user_id = 0", "u.group_id=@gid")
                    Using getVer As New MySqlCommand("SELECT IFNULL(MAX(wa.doc_version),0) + 1
             FROM water_analysis wa
             LEFT JOIN users u ON u.id = wa.user_id
             WHERE " & scope & " AND wa.document_type=@dt AND wa.doc_name=@dn", conn, tr)

                        ' @gid is bound even in local mode, where the scope text does not
                        ' reference it. An unused parameter is harmless.
                        getVer.Parameters.AddWithValue("@gid", groupId)
                        getVer.Parameters.AddWithValue("@dt", docType)
                        getVer.Parameters.AddWithValue("@dn", docName)

                        ' ExecuteScalar returns the computed number as an object, and
                        ' Convert.ToInt32 turns it into the version used in the insert.
                        versionNo = Convert.ToInt32(getVer.ExecuteScalar())

                    End Using


                    ' This archive runs before the insert, so that afterwards the new row is the
                    ' only active one for this group, type and name.
                    Using arch As New MySqlCommand("UPDATE water_analysis wa
             LEFT JOIN users u ON u.id = wa.user_id
             SET wa.is_archived=1, wa.archived_at=NOW()
             WHERE " & scope & " AND wa.document_type=@dt AND wa.doc_name=@dn
               AND wa.is_archived=0", conn, tr)

                        arch.Parameters.AddWithValue("@gid", groupId)
                        arch.Parameters.AddWithValue("@dt", docType)
                        arch.Parameters.AddWithValue("@dn", docName)
                        arch.ExecuteNonQuery()

                    End Using


                    Using cmd As New MySqlCommand("INSERT INTO water_analysis
             (user_id, doc_name, document_type, sample_date,
              status, priority,
              file_name, file_type, file_size, file_blob,
              notes, operator,
              is_archived, doc_version)
             VALUES
             (@uid,@doc,@doctype,@sample,
              @status,@prio,
              @fname,@ftype,@fsize,@fblob,
              @notes,@op,
              0, @ver)", conn, tr)

                        cmd.Parameters.AddWithValue("@uid", userId)
                        cmd.Parameters.AddWithValue("@doc", docName)
                        cmd.Parameters.AddWithValue("@doctype", docType)
                        cmd.Parameters.AddWithValue("@sample", hdatetimepicker.Value.Date)
                        cmd.Parameters.AddWithValue("@status", "Active")
                        ' Priority is stored in lower case whatever the combo box shows.
                        cmd.Parameters.AddWithValue("@prio", hprioritet.Text.ToLower())
                        cmd.Parameters.AddWithValue("@fname", fileName)
                        cmd.Parameters.AddWithValue("@ftype", fileType)
                        cmd.Parameters.AddWithValue("@fsize", fileSize)
                        ' The blob parameter is typed as LongBlob explicitly so the byte array is
                        ' sent as binary data.
                        cmd.Parameters.Add("@fblob", MySqlDbType.LongBlob).Value = fileBytes
                        cmd.Parameters.AddWithValue("@notes", hnotes.Text)
                        cmd.Parameters.AddWithValue("@op", hoperater.Text)
                        cmd.Parameters.AddWithValue("@ver", versionNo)

                        cmd.ExecuteNonQuery()

                    End Using

                    ' Only after this commit do the version, the archive flags and the new row
                    ' become visible together.
                    tr.Commit()

                End Using

            End Using


            MessageBox.Show("HACCP record saved (versioned).")

            ' Both events are raised before the form closes, so subscribers can refresh while this
            ' form still exists.
            RaiseEvent DocumentDeleted(_docType)
            RaiseEvent ImportFinished(Me, EventArgs.Empty)
            Me.Close()

        Catch myEx As MySqlException
            ' MySqlException is caught before the general Exception, so database errors show their
            ' error number and SQLState.
            MessageBox.Show("MySQL error:" & Environment.NewLine _
                        & "Number: " & myEx.Number & Environment.NewLine _
                        & "SQLState: " & myEx.SqlState & Environment.NewLine _
                        & myEx.Message & Environment.NewLine _
                        & Environment.NewLine & myEx.ToString())

        Catch ex As Exception
            ' Any other failure, such as a file read error, shows the full exception text.
            MessageBox.Show(ex.ToString())
        End Try

    End Sub

    Private Sub Guna2Panel1_Paint(sender As Object, e As PaintEventArgs) Handles haccp_plan_panel.Paint, hacpp_record_panel.Paint

    End Sub

    'HACCP Uploaded attachmnents DUGME SPOLJA
    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles Guna2Button1.Click

        ' Picker for the HACCP plan file. It accepts only PDFs of at most 25 MB.
        Using ofd As New OpenFileDialog()

            ofd.Filter = "PDF files (*.pdf)|*.pdf"
            ofd.Title = "Select HACCP document"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim fileInfo As New IO.FileInfo(ofd.FileName)

                'MAX 25 MB
                If fileInfo.Length > 25 * 1024 * 1024 Then
                    MessageBox.Show("PDF must be max 25 MB")
                    Exit Sub
                End If

                ' The size is checked before the extension. Unlike the other pickers, hfile shows
                ' the full path rather than just the file name.
                If fileInfo.Extension.ToLower() = ".pdf" Then
                    selectedFilePath = ofd.FileName
                    hfile.Text = selectedFilePath
                Else
                    MessageBox.Show("Only PDF files are allowed")
                End If

            End If

        End Using

    End Sub
    'CANCEL DUGME HACCP
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) _
    Handles Guna2Button2.Click, Guna2Button6.Click

        ' Both cancel buttons close the form without saving.
        Me.Close()

    End Sub
    'HACCP INSERT BUTTON
    Private Sub Guna2Button7_Click(sender As Object, e As EventArgs) Handles Guna2Button7.Click
        ' This saves without a transaction or archiving, so earlier records with the same name
        ' stay as they are; the new one takes the next doc_version.
        Try

            ' "haccp_records" is a different document_type from "haccp", so their version numbers
            ' are counted separately even for the same name.
            Dim docType As String = "haccp_records"
            Dim docName As String = Guna2TextBox4.Text.Trim()


            If docName = "" Then
                MessageBox.Show("Record name is required.")
                Exit Sub
            End If

            Dim fileBytes As Byte() = Nothing
            Dim fileName As String = Nothing
            Dim fileType As String = Nothing
            Dim fileSize As Integer = 0
            ' The attachment is optional here. An unset or missing path leaves every file field
            ' empty, and VB treats a Nothing string as equal to "".
            If selectedFilePath <> "" AndAlso IO.File.Exists(selectedFilePath) Then
                Dim fi As New IO.FileInfo(selectedFilePath)
                If fi.Length > 25 * 1024 * 1024 Then
                    MessageBox.Show("File must be max 25 MB")
                    Exit Sub
                End If
                fileBytes = IO.File.ReadAllBytes(selectedFilePath)
                fileName = fi.Name
                ' The stored file type is the extension without its dot, in lower case. For
                ' example, "Scan.PDF" gives "pdf".
                fileType = fi.Extension.Replace(".", "").ToLower()
                fileSize = CInt(fi.Length)
            End If

            Dim sql As String
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim nextVer As Integer = 1
                ' This uses the same group or user-0 scope as the plan save. It runs outside any
                ' transaction, directly on the open connection.
                Using vcmd As New MySqlCommand("SELECT IFNULL(MAX(wa.doc_version),0)+1
         FROM water_analysis wa
         LEFT JOIN users u ON u.id = wa.user_id
         WHERE " & If(IsLocalDatabase, "wa.user_id = 0", "u.group_id=@gid") & " AND wa.document_type=@dt AND wa.doc_name=@name", conn)
                    vcmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    vcmd.Parameters.AddWithValue("@dt", docType)
                    vcmd.Parameters.AddWithValue("@name", docName)
                    nextVer = Convert.ToInt32(vcmd.ExecuteScalar())
                End Using

                sql = "INSERT INTO water_analysis
(user_id, doc_name, document_type, sample_date, status, priority,
 file_name, file_type, file_size, file_blob, notes, operator, doc_version)
VALUES
(@uid,@doc,@dt,@sample,@status,@prio,
 @fname,@ftype,@fsize,@fblob,@notes,@op,@ver)"

                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@ver", nextVer)
                    cmd.Parameters.AddWithValue("@doc", docName)
                    cmd.Parameters.AddWithValue("@dt", docType)
                    cmd.Parameters.AddWithValue("@sample", recort_datapicker.Value.Date)
                    cmd.Parameters.AddWithValue("@status", "Active")
                    cmd.Parameters.AddWithValue("@prio", Guna2ComboBox1.Text.ToLower())
                    ' Each empty optional value is sent as DBNull so the column stores NULL rather
                    ' than an empty string.
                    cmd.Parameters.AddWithValue("@fname", If(String.IsNullOrWhiteSpace(fileName), DBNull.Value, CType(fileName, Object)))
                    cmd.Parameters.AddWithValue("@ftype", If(String.IsNullOrWhiteSpace(fileType), DBNull.Value, CType(fileType, Object)))
                    cmd.Parameters.AddWithValue("@fsize", If(fileBytes Is Nothing, DBNull.Value, CType(fileSize, Object)))

                    If fileBytes Is Nothing Then
                        cmd.Parameters.Add("@fblob", MySqlDbType.LongBlob).Value = DBNull.Value
                    Else
                        cmd.Parameters.Add("@fblob", MySqlDbType.LongBlob).Value = CType(fileBytes, Object)
                    End If

                    ' Notes and operator are trimmed, and blank input becomes NULL.
                    cmd.Parameters.AddWithValue("@notes", If(String.IsNullOrWhiteSpace(Guna2TextBox3.Text), DBNull.Value, CType(Guna2TextBox3.Text.Trim(), Object)))
                    cmd.Parameters.AddWithValue("@op", If(String.IsNullOrWhiteSpace(operatortxt.Text), DBNull.Value, CType(operatortxt.Text.Trim(), Object)))

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("HACCP record saved.")

            ' The same pair of events as the plan save is raised, then the form closes.
            RaiseEvent DocumentDeleted(_docType)
            RaiseEvent ImportFinished(Me, EventArgs.Empty)
            Me.Close()

        Catch ex As Exception
            ' Unlike the plan save, only the exception message is shown.
            MessageBox.Show("Save error: " & ex.Message)
        End Try
    End Sub
    'Upload za haccp record
    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        Using ofd As New OpenFileDialog()
            ' The filter and size cap depend on CurrentDocumentType, which LoadForEdit sets, not
            ' on which panel this button sits in.
            Dim isLicence As Boolean = (CurrentDocumentType = "operating_licence")

            ofd.Filter = If(isLicence,
                    "PDF files|*.pdf",
                    "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png")

            ofd.Title = "Select document"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim fileInfo As New IO.FileInfo(ofd.FileName)

                ' Licences allow up to 25 MB, and everything else up to 15 MB.
                Dim maxSize As Long = If(isLicence,
                             25L * 1024 * 1024,
                             15L * 1024 * 1024)
                If fileInfo.Length > maxSize Then
                    ' Integer division turns the byte cap back into whole megabytes. 26,214,400
                    ' bytes gives 25.
                    MessageBox.Show(String.Format("File must be max {0} MB", maxSize \ 1024 \ 1024))
                    Exit Sub
                End If
                selectedFilePath = ofd.FileName
                ' The chosen name appears in the HACCP record panel, while the path goes into the
                ' shared selectedFilePath.
                txhacprecinsert.Text = fileInfo.Name
            End If

        End Using
    End Sub
    'Insert licence button
    Private Sub Guna2Button10_Click(sender As Object, e As EventArgs) _
        Handles Guna2Button10.Click

        ' ovo pozovi kad user klikne SAVE za operating licence
        InsertOperatingLicence()

    End Sub
    ''' <summary>
    ''' Validates the licence fields and the selected file in a fixed order, shows one message for
    ''' the first failure, then inserts one row. It has no Try block, so database or file errors
    ''' propagate to the click handler.
    ''' </summary>
    Private Sub InsertOperatingLicence()

        ' ---------- VALIDATION ----------

        If licname.Text.Trim() = "" Then
            MessageBox.Show("Licence name is required.")
            Exit Sub
        End If

        If txtLicenceNumber.Text.Trim() = "" Then
            MessageBox.Show("Licence number is required.")
            Exit Sub
        End If

        If issuedby.Text.Trim() = "" Then
            MessageBox.Show("Issued by is required.")
            Exit Sub
        End If

        ' Only presence and size are checked here. file_type is taken from whatever extension the
        ' selected file has.
        If selectedFilePath = "" OrElse Not IO.File.Exists(selectedFilePath) Then
            MessageBox.Show("PDF document is required.")
            Exit Sub
        End If

        Dim fileInfo As New IO.FileInfo(selectedFilePath)

        If fileInfo.Length > 25 * 1024 * 1024 Then
            MessageBox.Show("File must be max 25 MB.")
            Exit Sub
        End If
        If mailtxt.Text.Trim() = "" Then
            MessageBox.Show("Mail adress is required.")
            Exit Sub
        End If
        Dim fileBytes As Byte() = IO.File.ReadAllBytes(selectedFilePath)
        Dim fileName As String = fileInfo.Name
        ' A file named "Licence.Pdf" is stored with file_type "pdf".
        Dim fileType As String = fileInfo.Extension.Replace(".", "").ToLower()
        Dim fileSize As Integer = CInt(fileInfo.Length)

        Dim status As String = "Active"

        ' The status compares calendar dates only. A licence valid until yesterday is "Expired",
        ' while one valid until today stays "Active".
        If validuntil.Value.Date < Date.Today Then
            status = "Expired"
        End If

        ' ---------- INSERT ----------

        Using conn As New MySqlConnection(GetConnectionString())
            ' There is no transaction, no archiving and no doc_version here, so earlier licences
            ' with the same name remain active.
            conn.Open()

            ' The document type is fixed in the SQL text. sample_date receives the issue date, and
            ' valid_until receives the expiry date.
            Dim sql As String =
        "INSERT INTO water_analysis
(user_id, document_type, doc_name,
 licence_number, issued_by,
 sample_date, valid_until,
 status,
 file_name, file_type, file_size, file_blob,
 notes, operator, priority, user_mail)
VALUES
(@uid,'operating_licence',@doc,
 @licno,@issued,
 @issue,@valid,
 @status,
 @fname,@ftype,@fsize,@blob,
 @notes,@op,@pr,@umail)"

            Using cmd As New MySqlCommand(sql, conn)

                cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                cmd.Parameters.AddWithValue("@doc", licname.Text.Trim())
                cmd.Parameters.AddWithValue("@licno", txtLicenceNumber.Text.Trim())
                cmd.Parameters.AddWithValue("@issued", issuedby.Text.Trim())
                cmd.Parameters.AddWithValue("@issue", issueddata.Value.Date)
                cmd.Parameters.AddWithValue("@valid", validuntil.Value.Date)
                cmd.Parameters.AddWithValue("@status", status)

                cmd.Parameters.AddWithValue("@fname", fileName)
                cmd.Parameters.AddWithValue("@ftype", fileType)
                cmd.Parameters.AddWithValue("@fsize", fileSize)

                cmd.Parameters.Add("@blob", MySqlDbType.LongBlob).Value = fileBytes

                cmd.Parameters.AddWithValue("@notes",
                If(licnotes.Text.Trim() <> "", CType(licnotes.Text.Trim(), Object), DBNull.Value))

                ' The operator comes from the logged-in display name, not from a text box.
                cmd.Parameters.AddWithValue("@op", LoggedInDisplayName)
                ' Licences are always stored with low priority.
                cmd.Parameters.AddWithValue("@pr", "low")
                cmd.Parameters.AddWithValue("@umail", mailtxt.Text.Trim())

                cmd.ExecuteNonQuery()

            End Using

        End Using

        ' No events are raised after a licence save.
        MessageBox.Show("Operating licence saved.")
        ' The form closes only if the insert did not throw.
        Me.Close()

    End Sub

    'upoadanje licence
    Private Sub Guna2Button8_Click(sender As Object, e As EventArgs) Handles Guna2Button8.Click
        Using ofd As New OpenFileDialog()
            ' This picker follows the same rules as the other shared pickers, but shows the name
            ' in the licence panel.
            Dim isLicence As Boolean = (CurrentDocumentType = "operating_licence")

            ofd.Filter = If(isLicence,
                    "PDF files|*.pdf",
                    "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png")

            ofd.Title = "Select document"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim fileInfo As New IO.FileInfo(ofd.FileName)

                Dim maxSize As Long = If(isLicence,
                             25L * 1024 * 1024,
                             15L * 1024 * 1024)
                If fileInfo.Length > maxSize Then
                    MessageBox.Show(String.Format("File must be max {0} MB", maxSize \ 1024 \ 1024))
                    Exit Sub
                End If
                selectedFilePath = ofd.FileName
                upoadlicense.Text = fileInfo.Name
            End If

        End Using
    End Sub
    'CANCEL licence
    Private Sub Guna2Button9_Click(sender As Object, e As EventArgs) _
        Handles Guna2Button9.Click, Guna2Button12.Click, Guna2Button15.Click, Guna2Button18.Click, Guna2Button21.Click

        ' Five cancel buttons share this handler, and it closes without saving.
        Me.Close()

    End Sub

    'SAVE BUTTON F
    Private Sub Guna2Button13_Click(sender As Object, e As EventArgs) Handles Guna2Button13.Click
        ' The save button delegates to Healtht_Permit, which is Public and can be called from
        ' outside the form as well.
        Healtht_Permit()
    End Sub
    ''' <summary>
    ''' Saves a health permit. It validates the name and the file, derives days left and a status
    ''' from the valid-until date, then archives the group's active permits and inserts the new one
    ''' in one transaction.
    ''' </summary>
    Public Sub Healtht_Permit()

        Try

            If txtPermitName.Text.Trim() = "" Then
                MessageBox.Show("Permit name is required.")
                Exit Sub
            End If

            If selectedFilePath = "" OrElse Not IO.File.Exists(selectedFilePath) Then
                MessageBox.Show("PDF document is required.")
                Exit Sub
            End If

            Dim fi As New IO.FileInfo(selectedFilePath)

            If fi.Length > 25 * 1024 * 1024 Then
                MessageBox.Show("File must be max 25 MB.")
                Exit Sub
            End If

            Dim fileBytes() As Byte =
            IO.File.ReadAllBytes(selectedFilePath)

            Dim fileName As String = fi.Name
            Dim fileType As String =
            fi.Extension.Replace(".", "").ToLower()

            Dim fileSize As Integer =
            CInt(fi.Length)

            ' The issue date becomes sample_date, and the time part is dropped.
            Dim d1 As Date =
            peritissueddata.Value.Date

            Dim d2 As Date =
            permitvaliduntil.Value.Date

            ' The count is whole days from today to the valid-until date. For example, a date 30
            ' days ahead gives 30.
            Dim days As Integer =
            (d2 - Date.Today).Days

            Dim status As String

            ' 30 days gives "Expiring soon", 31 gives "Valid", today gives 0 and "Expiring soon",
            ' and yesterday gives "Expired". The window is wider than the 5 days in
            ' CalculateStatus.
            If days < 0 Then
                status = "Expired"
            ElseIf days <= 30 Then
                status = "Expiring soon"
            Else
                status = "Valid"
            End If


            Using conn As New MySqlConnection(GetConnectionString())

                conn.Open()

                Using tr = conn.BeginTransaction()


                    ' Archiving matches on group and type only, not on the name, so every active
                    ' health permit of the group is archived. IFNULL counts a NULL is_archived as
                    ' active. The inner join requires a matching users row, regardless of
                    ' IsLocalDatabase.
                    Using arch As New MySqlCommand(
                    "UPDATE water_analysis wa
                 JOIN users u ON u.id = wa.user_id
                 SET wa.is_archived = 1
                 WHERE u.group_id=@gid
                   AND wa.document_type='health_permit'
                   AND IFNULL(wa.is_archived,0)=0",
                    conn, tr)

                        arch.Parameters.AddWithValue(
                        "@gid",
                        LoggedInGroupID)

                        arch.ExecuteNonQuery()

                    End Using

                    Using cmd As New MySqlCommand(
                    "INSERT INTO water_analysis
                (user_id, doc_name, document_type,
                 sample_date, valid_until, days_left, status,
                 file_name, file_type, file_size, file_blob,
                 is_archived, priority, licence_number, issued_by, user_mail)
                VALUES
                (@uid,@doc,'health_permit',
                 @issue,@valid,@days,@status,
                 @fname,@ftype,@fsize,@fblob,
                 0, @priority, @number, @issuedby, @mail)",
                    conn, tr)

                        cmd.Parameters.AddWithValue(
                        "@uid",
                        If(IsLocalDatabase, 0, LoggedInUserID))

                        cmd.Parameters.AddWithValue(
                        "@doc",
                        txtPermitName.Text.Trim())

                        cmd.Parameters.AddWithValue(
                        "@issue",
                        d1)

                        cmd.Parameters.AddWithValue(
                        "@valid",
                        d2)

                        ' days_left is stored as the value at save time and does not change on its
                        ' own afterwards.
                        cmd.Parameters.AddWithValue(
                        "@days",
                        days)

                        cmd.Parameters.AddWithValue(
                        "@status",
                        status)

                        cmd.Parameters.AddWithValue(
                        "@fname",
                        fileName)

                        cmd.Parameters.AddWithValue(
                        "@ftype",
                        fileType)

                        cmd.Parameters.AddWithValue(
                        "@fsize",
                        fileSize)

                        cmd.Parameters.AddWithValue(
                        "@priority",
                        "low")

                        cmd.Parameters.AddWithValue("@number", txtPermitNumber.Text.Trim())
                        cmd.Parameters.AddWithValue("@issuedby", txtIssuedby.Text.Trim())
                        cmd.Parameters.AddWithValue("@mail", permitemail.Text.Trim())

                        ' A zero-length file is stored as a NULL blob instead of an empty one.
                        cmd.Parameters.Add(
                        "@fblob",
                        MySqlDbType.LongBlob).Value =
                        If(fileBytes IsNot Nothing AndAlso fileBytes.Length > 0,
                        CType(fileBytes, Object),
                        DBNull.Value)


                        cmd.ExecuteNonQuery()

                    End Using

                    ' The archive and the insert commit together. A failure before this point
                    ' rolls both back through the Using block.
                    tr.Commit()

                End Using

            End Using

            ' No events are raised after a permit save.
            MessageBox.Show(
            "Health Permit saved successfully.")
            Me.Close()

        Catch ex As Exception

            ' Errors show only their message, and the form stays open.
            MessageBox.Show(
            "Save error: " & ex.Message)

        End Try

    End Sub
    'Upload za safe food
    Private Sub Guna2Button11_Click(sender As Object, e As EventArgs) _
    Handles Guna2Button11.Click, Guna2Button14.Click, Guna2Button17.Click

        ' One upload shared by three buttons writes the name into the clicked button's panel.
        Using ofd As New OpenFileDialog()
            ' This is the same PDF-only, 25 MB rule for licences that the other pickers use, keyed
            ' off CurrentDocumentType.
            Dim isLicence As Boolean = (CurrentDocumentType = "operating_licence")

            ofd.Filter = If(isLicence,
                    "PDF files|*.pdf",
                    "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png")

            ofd.Title = "Select document"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim fileInfo As New IO.FileInfo(ofd.FileName)

                Dim maxSize As Long = If(isLicence,
                             25L * 1024 * 1024,
                             15L * 1024 * 1024)
                If fileInfo.Length > maxSize Then
                    MessageBox.Show(String.Format("File must be max {0} MB", maxSize \ 1024 \ 1024))
                    Exit Sub
                End If
                selectedFilePath = ofd.FileName
                ' Each check compares sender with one button, so only the clicked button's panel
                ' text changes, while selectedFilePath is shared by all three.
                If sender Is Guna2Button11 Then perimtattahfile.Text = fileInfo.Name
                If sender Is Guna2Button14 Then epfiletxt.Text = fileInfo.Name
                If sender Is Guna2Button17 Then FSattach.Text = fileInfo.Name
            End If

        End Using

    End Sub

End Class
