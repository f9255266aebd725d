' Saves a water-analysis record from this form into the MySQL water_analysis table, inserting a
' new row or, when EditMode is set, updating the row whose id is EditId. The save button handler
' sends edit mode to UpdateRecord. Both paths optionally read the file at selectedFilePath, reject
' it above 15 MB, and bind its bytes as a LongBlob. The insert path computes days left and status
' itself from dtValidUntil, while the update path reads them from txtDaysLeft and txtStatus, the
' boxes RecalcExpiry writes. The load handler resets the date pickers, then calls LoadForEdit when
' editing an existing id.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class WaterAnalisisNew
    Inherits System.Windows.Forms.Form

    Private WithEvents Label56 As Label
    Private WithEvents Label59 As Label
    Private WithEvents Label60 As Label
    Private WithEvents Label62 As Label
    Private WithEvents Label63 As Label
    Private WithEvents Label53 As Label
    Private WithEvents Label64 As Label
    Private WithEvents Label65 As Label
    Private WithEvents Label69 As Label
    Private WithEvents Label70 As Label
    Private WithEvents Label71 As Label
    Private WithEvents Label54 As Label

    ' --------------------------------------------------
    ' SAVE (INSERT)
    ' --------------------------------------------------
    ' ===== NEW SAVE =====

    Private Sub UpdateRecord()

        ' These stay Nothing, 0 and False when no file is chosen. includeFile then keeps the file
        ' columns out of the UPDATE, so the stored file is left unchanged.
        Dim fileData As Byte() = Nothing
        Dim fileName As String = Nothing
        Dim fileType As String = Nothing
        Dim fileSize As Integer = 0
        Dim includeFile As Boolean = False

        If selectedFilePath <> "" AndAlso File.Exists(selectedFilePath) Then
            Dim fi As New IO.FileInfo(selectedFilePath)
            ' 15728640 is 15 × 1024 × 1024 bytes. A 15728641-byte file shows the message and
            ' returns before any database work, and the limit also keeps CInt(fi.Length) within
            ' Integer range.
            If fi.Length > 15728640L Then
                MessageBox.Show("File must be max 15 MB")
                Exit Sub
            End If

            fileData = File.ReadAllBytes(selectedFilePath)
            fileName = fi.Name
            ' An extension of ".PDF" is stored as "pdf". A file with no extension gives an empty
            ' string.
            fileType = fi.Extension.Replace(".", "").ToLower()
            fileSize = CInt(fi.Length)
            includeFile = True
        End If

        Using con As New MySqlConnection(GetConnectionString())
            con.Open()

            ' The file columns are appended only when includeFile is True, and the matching @f
            ' parameters are bound under the same condition below.
            Dim sql As String =
            "UPDATE water_analysis SET
            doc_name=@doc,
            sample_date=@sample,
            valid_until=@valid,
            days_left=@days,
            status=@status,
            priority=@prio,
            notes=@notes,
            operator=@op" &
            If(includeFile,
               ", file_name=@fname,
               file_type=@ftype,
               file_size=@fsize,
               file_blob=@fblob", "") &
            " WHERE id=@id"

            Using cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@doc", txtDocName.Text)
                cmd.Parameters.AddWithValue("@sample", dtSample.Value.Date)

                ' With expiry off, both columns are set to NULL. With it on, CInt needs
                ' txtDaysLeft to hold a whole number, as RecalcExpiry writes in that case.
                If chkExpire.Checked Then
                    cmd.Parameters.AddWithValue("@valid", dtValidUntil.Value.Date)
                    cmd.Parameters.AddWithValue("@days", CInt(txtDaysLeft.Text))
                Else
                    cmd.Parameters.AddWithValue("@valid", DBNull.Value)
                    cmd.Parameters.AddWithValue("@days", DBNull.Value)
                End If

                cmd.Parameters.AddWithValue("@status", txtStatus.Text)
                ' Priority is stored in lower case on both save paths.
                cmd.Parameters.AddWithValue("@prio", cmbprio.Text.ToLower())
                cmd.Parameters.AddWithValue("@notes", txtnotes.Text)
                cmd.Parameters.AddWithValue("@op", txtoperation.Text)
                cmd.Parameters.AddWithValue("@id", EditId)

                If includeFile Then
                    cmd.Parameters.AddWithValue("@fname", fileName)
                    cmd.Parameters.AddWithValue("@ftype", fileType)
                    cmd.Parameters.AddWithValue("@fsize", fileSize)
                    ' The byte array is added with an explicit LongBlob type instead of
                    ' AddWithValue, so the column type does not depend on inference.
                    cmd.Parameters.Add("@fblob", MySqlDbType.LongBlob).Value = fileData
                End If

                cmd.ExecuteNonQuery()
            End Using
        End Using

        ' The message and close run only after the Using blocks have disposed the command and
        ' connection.
        MessageBox.Show("Record updated successfully.")
        Me.Close()
    End Sub
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles btnsavedata.Click

        ' Edit mode returns before the Try, so an exception from UpdateRecord is not shown by this
        ' handler's Catch.
        If EditMode Then
            UpdateRecord()
            Exit Sub
        End If

        Try
            ' ===== Read file (optional) =====
            Dim fileData As Byte() = Nothing
            Dim fileName As String = Nothing
            Dim fileType As String = Nothing
            Dim fileSize As Integer = 0

            If selectedFilePath <> "" AndAlso File.Exists(selectedFilePath) Then
                Dim fi As New FileInfo(selectedFilePath)
                If fi.Length > 15728640L Then
                    MessageBox.Show("File must be max 15 MB")
                    Exit Sub
                End If

                fileData = File.ReadAllBytes(selectedFilePath)
                fileName = fi.Name
                fileType = fi.Extension.Replace(".", "").ToLower()
                fileSize = CInt(fi.Length)
            End If

            ' ===== Days left logic =====
            Dim daysLeft As Integer? = Nothing
            If chkExpire.Checked Then
                ' Subtracting dates gives whole days: a valid-until date three days after today
                ' gives 3, and yesterday gives -1.
                daysLeft = (dtValidUntil.Value.Date - Date.Today).Days
            End If

            ' ===== Status logic (only meaningful when expire enabled) =====
            Dim statusVal As String = "Valid"

            ' 0 or less gives Expired, 1 to 5 gives Expiring soon, and 6 or more or expiry off
            ' keeps Valid. For example, 3 gives Expiring soon.
            If chkExpire.Checked AndAlso daysLeft IsNot Nothing AndAlso daysLeft <= 0 Then
                statusVal = "Expired"
            ElseIf chkExpire.Checked AndAlso daysLeft IsNot Nothing AndAlso daysLeft <= 5 Then
                statusVal = "Expiring soon"
            End If

            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String =
        "INSERT INTO water_analysis
(user_id, doc_name, document_type, sample_date, valid_until, days_left, status, priority,
 file_name, file_type, file_size, file_blob, notes, operator)
VALUES
(@uid,@doc,@doctype,@sample,@valid,@days,@status,@prio,
 @fname,@ftype,@fsize,@fblob,@notes,@op)"

                Using cmd As New MySqlCommand(sql, conn)
                    ' A local database stores user_id 0. Otherwise the logged-in user's id is
                    ' stored.
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.Parameters.AddWithValue("@doc", txtDocName.Text)
                    cmd.Parameters.AddWithValue("@doctype", CurrentDocumentType)
                    cmd.Parameters.AddWithValue("@sample", dtSample.Value.Date)

                    ' VALID UNTIL controlled by chkExpire
                    cmd.Parameters.AddWithValue("@valid", If(chkExpire.Checked, CType(dtValidUntil.Value.Date, Object), DBNull.Value))

                    ' DAYS LEFT controlled by chkExpire
                    cmd.Parameters.AddWithValue("@days", If(chkExpire.Checked AndAlso daysLeft IsNot Nothing, CType(daysLeft.Value, Object), DBNull.Value))

                    cmd.Parameters.AddWithValue("@status", statusVal)
                    cmd.Parameters.AddWithValue("@prio", cmbprio.Text.ToLower())

                    ' ✅ FILE optional
                    cmd.Parameters.AddWithValue("@fname", If(String.IsNullOrWhiteSpace(fileName), CType(DBNull.Value, Object), CType(fileName, Object)))
                    cmd.Parameters.AddWithValue("@ftype", If(String.IsNullOrWhiteSpace(fileType), CType(DBNull.Value, Object), CType(fileType, Object)))
                    cmd.Parameters.AddWithValue("@fsize", If(fileData Is Nothing, CType(DBNull.Value, Object), CType(fileSize, Object)))
                    cmd.Parameters.Add("@fblob", MySqlDbType.LongBlob).Value = If(fileData Is Nothing, CType(DBNull.Value, Object), CType(fileData, Object))

                    ' ✅ NOTES optional
                    cmd.Parameters.AddWithValue("@notes", If(String.IsNullOrWhiteSpace(txtnotes.Text), CType(DBNull.Value, Object), CType(txtnotes.Text.Trim(), Object)))

                    ' ✅ OPERATOR optional
                    cmd.Parameters.AddWithValue("@op", If(String.IsNullOrWhiteSpace(txtoperation.Text), CType(DBNull.Value, Object), CType(txtoperation.Text.Trim(), Object)))

                    cmd.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("Analysis saved successfully.")
            Me.Close()

        Catch ex As Exception
            ' Any failure inside the Try, such as a file read or a connection error, only shows
            ' its message and leaves the form open.
            MessageBox.Show("Save error: " & ex.Message)
        End Try
    End Sub

    ' ===== CANCEL =====
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Me.Close()
    End Sub

    Private Sub chkExpire_Click(sender As Object, e As EventArgs) Handles chkExpire.Click
    End Sub

    ''' <summary>
    ''' Uses the same thresholds as the insert path but writes text into txtDaysLeft and txtStatus,
    ''' which UpdateRecord later saves. For example, an expiry ten days ahead shows "10" and
    ''' "Valid".
    ''' </summary>
    Private Sub RecalcExpiry()

        If Not chkExpire.Checked Then
            txtDaysLeft.Text = ""
            txtStatus.Text = "Valid (no expiry)"
            Exit Sub
        End If

        Dim today = Date.Today
        Dim expDate = dtValidUntil.Value.Date

        Dim days As Integer = (expDate - today).Days
        txtDaysLeft.Text = days.ToString()

        If days <= 0 Then
            txtStatus.Text = "Expired"
        ElseIf days <= 5 Then
            txtStatus.Text = "Expiring soon"
        Else
            txtStatus.Text = "Valid"
        End If

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the seven listed panels, then shows the given one and brings it to the front. Panels
    ''' not in the list keep their current visibility.
    ''' </summary>
    Public Sub ShowOnly(panelToShow As Panel)
        haccp_plan_panel.Visible = False

        hacpp_record_panel.Visible = False
        haccp_operating_license_panel.Visible = False
        haccp_health_permin_panel.Visible = False
        Guna2Panel1.Visible = False
        FSCI.Visible = False
        RiskAssessmentpanel.Visible = False
        panelToShow.Visible = True
        panelToShow.BringToFront()
    End Sub

    Private Sub WaterAnalisisNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pre-fills the operator box with the logged-in user's display name.
        operatortxt.Text = LoggedInDisplayName

        hdatetimepicker.Value = DateTime.Now
        dtSample.Value = DateTime.Now
        recort_datapicker.Value = DateTime.Now

        dtSample.Value = Date.Today

        txtDaysLeft.Text = ""
        ' Matches the text RecalcExpiry writes when expiry is off.
        txtStatus.Text = "Valid (no expiry)"

        ' ===== SET DEFAULT DATES =====

        dtSample.Value = Date.Now

        dtValidUntil.Value = Date.Now.AddDays(30)

        hdatetimepicker.Value = DateTime.Now

        recort_datapicker.Value = DateTime.Now

        issueddata.Value = Date.Now   ' issued
        validuntil.Value = Date.Now.AddDays(30) ' expires

        ' These assignments replace the two just above, so issueddata and validuntil both start at
        ' the current time.
        issueddata.Value = DateTime.Now
        validuntil.Value = DateTime.Now

        peritissueddata.Value = DateTime.Now
        permitvaliduntil.Value = DateTime.Now

        dtRiskDate.Value = DateTime.Now
        dtRiskValidUntil.Value = DateTime.Now

        dtFireIssued.Value = DateTime.Now
        dtFireValidUntil.Value = DateTime.Now

        dtEnvIssued.Value = DateTime.Now
        dtEnvValidUntil.Value = DateTime.Now
        recort_datapicker.Value = DateTime.Now
        hdatetimepicker.Value = DateTime.Now
        dtSample.Value = DateTime.Now
        ' These last assignments are the values the pickers keep unless LoadForEdit changes them.
        dtValidUntil.Value = DateTime.Now

        ' LoadForEdit runs after all defaults are set, so the loaded record's values take
        ' precedence over them.
        If EditMode AndAlso EditId > 0 Then
            LoadForEdit()
        End If

    End Sub


End Class
