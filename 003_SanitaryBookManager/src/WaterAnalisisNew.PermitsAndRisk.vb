' Saves compliance documents (environmental permits, fire safety certificates and risk
' assessments) as rows in the water_analysis table, with the chosen file's bytes stored as a long
' blob. Each form save handler follows the same order: check the name, check the file path and the
' 25 MB cap, read the file, work out days left and a status from the valid-until date, ask the
' database for the next version number, then insert on the same open connection. The permit and
' fire saves read the shared selectedFilePath field. The risk save reads selectedRiskFilePath,
' which its picker button fills and the save clears afterwards. The module routine below is a
' parameterised variant that throws instead of showing messages, and that can archive earlier
' active rows inside a transaction.
Imports Guna.UI2.WinForms
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class WaterAnalisisNew
    Inherits System.Windows.Forms.Form

    Public Delegate Sub DocumentDeletedEventHandler(docType As String)

    ''' <summary>
    ''' Saves an environmental permit and closes the form on success. On any exception the form
    ''' shows the message and stays open with its inputs intact.
    ''' </summary>
    Private Sub Guna2Button16_Click(sender As Object, e As EventArgs) Handles Guna2Button16.Click
        Try
            ' The name is trimmed first, so a name made only of spaces counts as empty.
            If txtEnvPermitName.Text.Trim() = "" Then
                MessageBox.Show("Permit name is required.")
                Exit Sub
            End If

            ' In VB, comparing Nothing with "" using = yields True, so an unset path is rejected
            ' here as well as an empty one.
            If selectedFilePath = "" OrElse Not System.IO.File.Exists(selectedFilePath) Then
                MessageBox.Show("PDF document is required.")
                Exit Sub
            End If

            Dim fileInfo As New System.IO.FileInfo(selectedFilePath)
            ' The limit is 26,214,400 bytes. A file of exactly that size passes and one byte more
            ' is rejected. The cap also keeps the CInt below inside Integer range.
            If fileInfo.Length > 25 * 1024 * 1024 Then
                MessageBox.Show("File must be max 25 MB.")
                Exit Sub
            End If

            Dim fileBytes() As Byte = System.IO.File.ReadAllBytes(selectedFilePath)
            Dim fileName As String = fileInfo.Name
            ' The extension is stored without its dot and in lower case, so "Report.PDF" gives
            ' "pdf". A file with no extension gives an empty string, and no check here limits the
            ' type to PDF.
            Dim fileType As String = fileInfo.Extension.Replace(".", "").ToLower()
            Dim fileSize As Integer = CInt(fileInfo.Length)

            Dim sampleDate As Date = dtEnvIssued.Value.Date
            Dim validUntil As Date = dtEnvValidUntil.Value.Date
            ' Both dates have their time part removed, so the difference is whole days. If the
            ' permit is valid until today, the result is 0 and the status is "Expiring soon".
            ' Exactly 30 days ahead is still "Expiring soon", 31 days is "Valid", and yesterday
            ' gives -1, which is "Expired".
            Dim daysLeft As Integer = (validUntil - Date.Today).Days
            Dim statusStr As String
            If daysLeft < 0 Then
                statusStr = "Expired"
            ElseIf daysLeft <= 30 Then
                statusStr = "Expiring soon"
            Else
                statusStr = "Valid"
            End If

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim nextVer As Integer = 1
                ' Versions are counted across every user in the logged-in group for this document
                ' type and exact trimmed name. IFNULL makes the first save version 1, and existing
                ' versions 1 and 2 give 3.
                Using vcmd As New MySqlCommand("SELECT IFNULL(MAX(wa.doc_version),0)+1
         FROM water_analysis wa
         JOIN users u ON u.id = wa.user_id
         WHERE u.group_id=@gid AND wa.document_type='environment_permit' AND wa.doc_name=@name", con)
                    vcmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    vcmd.Parameters.AddWithValue("@name", txtEnvPermitName.Text.Trim())
                    nextVer = Convert.ToInt32(vcmd.ExecuteScalar())
                End Using

                Dim sqlInsert As String =
      "INSERT INTO water_analysis
 (user_id, doc_name, document_type,
  sample_date, valid_until, days_left, status,
  file_name, file_type, file_size, file_blob,
  doc_version, created_at, priority)
 VALUES
 (@uid, @doc, 'environment_permit',
  @issue, @valid, @days, @status,
  @fname, @ftype, @fsize, @blob,
  @ver, NOW(), @priority)"

                Using cmd As New MySqlCommand(sqlInsert, con)
                    ' With a local database the row is stored under user id 0. Such rows enter the
                    ' group version count above only if a users row with id 0 belongs to that
                    ' group.
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@doc", txtEnvPermitName.Text.Trim())
                    cmd.Parameters.AddWithValue("@issue", sampleDate)
                    cmd.Parameters.AddWithValue("@valid", validUntil)
                    cmd.Parameters.AddWithValue("@days", daysLeft)
                    cmd.Parameters.AddWithValue("@status", statusStr)
                    cmd.Parameters.AddWithValue("@fname", fileName)
                    cmd.Parameters.AddWithValue("@ftype", fileType)
                    cmd.Parameters.AddWithValue("@fsize", fileSize)
                    ' The blob parameter is typed explicitly as LongBlob so the byte array is sent
                    ' as binary data and its type is not inferred.
                    cmd.Parameters.Add("@blob", MySqlDbType.LongBlob).Value = fileBytes
                    cmd.Parameters.AddWithValue("@ver", nextVer)
                    cmd.Parameters.AddWithValue("@priority", "low")
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Environmental Permit saved successfully.")
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Save error: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Delegates to the public method, so the same save can be started from elsewhere without a
    ''' button click.
    ''' </summary>
    Private Sub Guna2Button19_Click(sender As Object, e As EventArgs) Handles Guna2Button19.Click
        SaveFireSafetyCertificate()
    End Sub

    ''' <summary>
    ''' Uses the same flow and status thresholds as the permit save, but reads the fire certificate
    ''' controls and also stores the issuer in the notes column. On success it closes the form, and
    ''' on error it shows the message and leaves the form open.
    ''' </summary>
    Public Sub SaveFireSafetyCertificate()
        Try
            If txtFireCertName.Text.Trim() = "" Then
                MessageBox.Show("Certificate name is required.")
                Exit Sub
            End If

            ' selectedFilePath is the file picked on this panel (FSCI).
            If selectedFilePath = "" OrElse Not System.IO.File.Exists(selectedFilePath) Then
                MessageBox.Show("PDF document is required.")
                Exit Sub
            End If

            Dim fileInfo As New System.IO.FileInfo(selectedFilePath)
            If fileInfo.Length > 25 * 1024 * 1024 Then
                MessageBox.Show("File must be max 25 MB.")
                Exit Sub
            End If

            Dim fileBytes() As Byte = System.IO.File.ReadAllBytes(selectedFilePath)
            Dim fileName As String = fileInfo.Name
            Dim fileType As String = fileInfo.Extension.Replace(".", "").ToLower()
            Dim fileSize As Integer = CInt(fileInfo.Length)

            Dim issuedOn As Date = dtFireIssued.Value.Date
            Dim validUntil As Date = dtFireValidUntil.Value.Date
            Dim daysLeft As Integer = (validUntil - Date.Today).Days
            Dim statusStr As String
            If daysLeft < 0 Then
                statusStr = "Expired"
            ElseIf daysLeft <= 30 Then
                statusStr = "Expiring soon"
            Else
                statusStr = "Valid"
            End If

            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim nextVersion As Integer = 1
                Using vcmd As New MySqlCommand(
        "SELECT IFNULL(MAX(wa.doc_version),0)+1
             FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id=@gid
               AND wa.document_type='fire_safety_certificate'
               AND wa.doc_name=@name", con)
                    vcmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    vcmd.Parameters.AddWithValue("@name", txtFireCertName.Text.Trim())
                    ' The count is scoped to the group and to the 'fire_safety_certificate' type,
                    ' so a permit with the same name does not raise this number.
                    nextVersion = Convert.ToInt32(vcmd.ExecuteScalar())
                End Using

                Using cmd As New MySqlCommand(
        "INSERT INTO water_analysis
            (user_id, doc_name, document_type,
             sample_date, valid_until, days_left, status,
             notes, priority,
             file_name, file_type, file_size, file_blob,
             doc_version, created_at)
             VALUES
            (@uid,@doc,'fire_safety_certificate',
             @issue,@valid,@days,@status,
             @notes,@priority,
             @fname,@ftype,@fsize,@blob,
             @ver, NOW())", con)

                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@doc", txtFireCertName.Text.Trim())
                    cmd.Parameters.AddWithValue("@issue", issuedOn)
                    cmd.Parameters.AddWithValue("@valid", validUntil)
                    cmd.Parameters.AddWithValue("@days", daysLeft)
                    cmd.Parameters.AddWithValue("@status", statusStr)

                    ' Save issuedby in notes
                    cmd.Parameters.AddWithValue("@notes", "Issued by: " & FSissue.Text.Trim())

                    cmd.Parameters.AddWithValue("@priority", "low")
                    cmd.Parameters.AddWithValue("@fname", fileName)
                    cmd.Parameters.AddWithValue("@ftype", fileType)
                    cmd.Parameters.AddWithValue("@fsize", fileSize)

                    cmd.Parameters.Add("@blob", MySqlDbType.LongBlob).Value = fileBytes
                    cmd.Parameters.AddWithValue("@ver", nextVersion)

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Fire Safety Certificate saved successfully.")
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Save error: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Saves a risk assessment from its own file field. Unlike the other two saves, the form stays
    ''' open afterwards and only the chosen file is cleared, so the next save needs a new pick.
    ''' </summary>
    Private Sub Guna2Button22_Click(sender As Object, e As EventArgs) Handles Guna2Button22.Click
        Try
            Dim riskName As String = txtRiskName.Text.Trim()
            If riskName = "" Then
                MessageBox.Show("Risk assessment name is required.")
                Exit Sub
            End If

            ' IsNullOrWhiteSpace also rejects a path made only of spaces, which the other two
            ' saves would pass on to File.Exists.
            If String.IsNullOrWhiteSpace(selectedRiskFilePath) OrElse Not IO.File.Exists(selectedRiskFilePath) Then
                MessageBox.Show("PDF document is required.")
                Exit Sub
            End If

            ' The size is checked again here because the file may have grown after it was picked.
            Dim fi As New IO.FileInfo(selectedRiskFilePath)
            If fi.Length > 25 * 1024 * 1024 Then
                MessageBox.Show("File must be max 25 MB.")
                Exit Sub
            End If

            Dim FileBytes As Byte() = IO.File.ReadAllBytes(selectedRiskFilePath)
            Dim fName As String = fi.Name
            ' The type is fixed as "pdf" and not taken from the extension. This relies on the
            ' picker's filter, which offers only .pdf files.
            Dim ft As String = "pdf"
            Dim fs As Integer = CInt(fi.Length)

            Dim sampleDate As Date = dtRiskDate.Value.Date
            Dim validUntil As Date = dtRiskValidUntil.Value.Date
            Dim daysLeft As Integer = (validUntil - Date.Today).Days
            Dim statusStr As String
            If daysLeft < 0 Then
                statusStr = "Expired"
            ElseIf daysLeft <= 30 Then
                statusStr = "Expiring soon"
            Else
                statusStr = "Valid"
            End If

            Dim priority As String = "low"
            ' Combo text is lower-cased, so "High" is stored as "high". An empty selection falls
            ' back to "low".
            If cmbRiskPriority.Text.Trim() <> "" Then
                priority = cmbRiskPriority.Text.Trim().ToLower()
            End If

            ' Blank notes become Nothing, and the notes parameter below turns that into DBNull, so
            ' the column gets SQL NULL rather than an empty string.
            Dim notes As String =
            If(txtRiskNotes.Text.Trim() = "", Nothing, txtRiskNotes.Text.Trim())
            Using con As New MySqlConnection(GetConnectionString())
                con.Open()

                Dim nextVer As Integer = 1
                Using vcmd As New MySqlCommand(
                "SELECT IFNULL(MAX(wa.doc_version),0)+1
             FROM water_analysis wa
             JOIN users u ON u.id = wa.user_id
             WHERE u.group_id=@gid AND wa.document_type=@dt AND wa.doc_name=@name", con)
                    vcmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    ' The document type is passed as a parameter here and in the insert, so both
                    ' statements use the same value.
                    vcmd.Parameters.AddWithValue("@dt", "risk_assessment")
                    vcmd.Parameters.AddWithValue("@name", riskName)
                    nextVer = Convert.ToInt32(vcmd.ExecuteScalar())
                End Using

                Dim sqlInsert As String =
                "INSERT INTO water_analysis
(user_id, doc_name, document_type,
 sample_date, valid_until, days_left, status, priority, notes,
 file_name, file_type, file_size, file_blob,
 doc_version, created_at)
VALUES
(@uid,@name,@dt,
 @sample,@valid,@days,@status,@prio,@notes,
 @fname,@ftype,@fsize,@blob,
 @ver, NOW())"

                Using cmd As New MySqlCommand(sqlInsert, con)
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@name", riskName)
                    cmd.Parameters.AddWithValue("@dt", "risk_assessment")
                    cmd.Parameters.AddWithValue("@sample", sampleDate)
                    cmd.Parameters.AddWithValue("@valid", validUntil)
                    cmd.Parameters.AddWithValue("@days", daysLeft)
                    cmd.Parameters.AddWithValue("@status", statusStr)
                    cmd.Parameters.AddWithValue("@prio", priority)
                    cmd.Parameters.AddWithValue("@notes", If(notes Is Nothing, DBNull.Value, notes))
                    cmd.Parameters.AddWithValue("@fname", fName)
                    cmd.Parameters.AddWithValue("@ftype", ft)
                    cmd.Parameters.AddWithValue("@fsize", fs)
                    cmd.Parameters.Add("@blob", MySqlDbType.LongBlob).Value = FileBytes
                    cmd.Parameters.AddWithValue("@ver", nextVer)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Risk Assessment saved.")
            ' Clearing both the field and the text box forces a fresh pick before the next save.
            ' The name, dates, priority and notes are kept.
            selectedRiskFilePath = ""
            txtRiskFilePath.Text = ""

        Catch ex As Exception
            MessageBox.Show("Save error: " & ex.Message)
        End Try
    End Sub

    Private Sub RiskAssessmentpanel_Paint(sender As Object, e As PaintEventArgs) Handles RiskAssessmentpanel.Paint

    End Sub

    ''' <summary>
    ''' Opens a PDF picker and stores the chosen path for the risk save. An oversized file is
    ''' refused here, so it never reaches selectedRiskFilePath. Cancelling the dialog leaves any
    ''' earlier choice in place.
    ''' </summary>
    Private Sub Guna2Button20_Click(sender As Object, e As EventArgs) Handles Guna2Button20.Click
        Using OpenFile As New OpenFileDialog()
            OpenFile.Filter = "PDF files (*.pdf)|*.pdf"
            If OpenFile.ShowDialog() = DialogResult.OK Then
                Dim FileInfo As New IO.FileInfo(OpenFile.FileName)
                If FileInfo.Length > 25 * 1024 * 1024 Then
                    MessageBox.Show("File must be max 25 MB.")
                    Exit Sub
                End If
                selectedRiskFilePath = OpenFile.FileName
                txtRiskFilePath.Text = selectedRiskFilePath
            End If
        End Using
    End Sub

    Private Sub dtSample_ValueChanged(sender As Object, e As EventArgs) Handles dtSample.ValueChanged

    End Sub

    Private Sub haccp_operating_license_panel_Paint(sender As Object, e As PaintEventArgs) Handles haccp_operating_license_panel.Paint

    End Sub

End Class


''' <summary>
''' Shared save routine that callers parameterise per document type. It reports problems by
''' throwing, so the caller must catch and display them.
''' </summary>
Public Module WaterAnalysisService

    ''' <summary>
    ''' docType, docName and the dates describe the row, and the file arguments are passed on to the
    ''' file reader. When versioned is True, it numbers the new row and archives the user's earlier
    ''' active rows of the same type and name. When versioned is False, the state and version
    ''' columns are left NULL.
    ''' </summary>
    Public Sub SaveWaterAnalysis(
    ByVal docType As String,
    ByVal docName As String,
    ByVal sampleDate As Date,
    ByVal validUntil As Date?,
    ByVal priority As String,
    ByVal notes As String,
    ByVal oper As String,
    ByVal filePath As String,
    ByVal fileRequired As Boolean,
    ByVal allowedExts As String(),
    ByVal maxMb As Integer,
    ByVal versioned As Boolean)

        ' A Nothing name is treated as empty, so it leads to the same required-name exception as a
        ' blank one.
        docName = If(docName, "").Trim()
        If docName = "" Then Throw New Exception("Document name is required.")

        ' The returned pack supplies Name, Ext, Size and Bytes for the insert. Bytes may be
        ' Nothing, and the blob parameter below handles that case.
        Dim pack = DocHelpers.ReadFilePack(filePath, allowedExts, maxMb, fileRequired)

        ' validUntil is nullable, so daysLeft is used through HasValue below and becomes NULL when
        ' there is no expiry date.
        Dim daysLeft = ExpiryHelpers.CalcDaysLeft(validUntil)
        Dim statusStr = ExpiryHelpers.CalcStatus(validUntil)

        Using con As New MySqlConnection(GetConnectionString())
            con.Open()
            ' The archive update and the insert share this transaction. If the insert throws, the
            ' transaction is disposed without Commit, so the archive is rolled back as well.
            Using tx = con.BeginTransaction()

                ' Versioning (optional)
                Dim nextVer As Integer = 0
                If versioned Then
                    ' Unlike the form saves, this count is scoped to the single user id (0 for a
                    ' local database) and uses the version_no column, not doc_version.
                    Using vcmd = New MySqlCommand("SELECT IFNULL(MAX(version_no),0) + 1
                         FROM water_analysis
                         WHERE user_id=@uid AND document_type=@dt AND doc_name=@dn", con, tx)
                        vcmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                        vcmd.Parameters.AddWithValue("@dt", docType)
                        vcmd.Parameters.AddWithValue("@dn", docName)
                        nextVer = Convert.ToInt32(vcmd.ExecuteScalar())
                    End Using

                    ' Earlier Active rows are archived before the insert, so after commit the new
                    ' row is the Active one for this user, type and name.
                    Using acmd = New MySqlCommand("UPDATE water_analysis
                         SET record_state='Archived'
                         WHERE user_id=@uid AND document_type=@dt AND doc_name=@dn
                           AND record_state='Active'", con, tx)
                        acmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                        acmd.Parameters.AddWithValue("@dt", docType)
                        acmd.Parameters.AddWithValue("@dn", docName)
                        acmd.ExecuteNonQuery()
                    End Using
                End If

                Dim sqlInsert As String =
                "INSERT INTO water_analysis
(user_id, doc_name, document_type, sample_date, valid_until, days_left, status, priority,
 file_name, file_type, file_size, file_blob, notes, operator,
 record_state, version_no)
VALUES
(@uid,@doc,@dt,@sample,@valid,@days,@status,@prio,
 @fname,@ftype,@fsize,@blob,@notes,@op,
 @state,@ver)"

                Using cmd = New MySqlCommand(sqlInsert, con, tx)
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@doc", docName)
                    cmd.Parameters.AddWithValue("@dt", docType)
                    cmd.Parameters.AddWithValue("@sample", sampleDate)
                    ' The time part of the expiry date is removed, and a missing date becomes SQL
                    ' NULL.
                    cmd.Parameters.AddWithValue("@valid", If(validUntil.HasValue, validUntil.Value.Date, DBNull.Value))
                    cmd.Parameters.AddWithValue("@days", If(daysLeft.HasValue, daysLeft.Value, DBNull.Value))
                    cmd.Parameters.AddWithValue("@status", statusStr)
                    ' A Nothing priority is stored as an empty string and not as NULL. Any other
                    ' value is lower-cased.
                    cmd.Parameters.AddWithValue("@prio", If(priority, "").ToLower())
                    cmd.Parameters.AddWithValue("@fname", pack.Name)
                    cmd.Parameters.AddWithValue("@ftype", pack.Ext)
                    cmd.Parameters.AddWithValue("@fsize", pack.Size)
                    cmd.Parameters.Add("@blob", MySql.Data.MySqlClient.MySqlDbType.LongBlob).Value =
                    If(pack.Bytes Is Nothing, DBNull.Value, CType(pack.Bytes, Object))
                    cmd.Parameters.AddWithValue("@notes", notes)
                    cmd.Parameters.AddWithValue("@op", oper)
                    ' Versioned rows are stored as "Active" with the computed number. Unversioned
                    ' rows get NULL in both columns.
                    cmd.Parameters.AddWithValue("@state", If(Not versioned, DBNull.Value, "Active"))
                    cmd.Parameters.AddWithValue("@ver", If(versioned, nextVer, DBNull.Value))
                    cmd.ExecuteNonQuery()
                End Using

                ' Nothing is persisted until this commit, so an exception anywhere above leaves
                ' the table unchanged.
                tx.Commit()
            End Using
        End Using

    End Sub

End Module
