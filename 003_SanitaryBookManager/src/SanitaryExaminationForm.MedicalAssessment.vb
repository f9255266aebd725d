Imports Guna.UI2.WinForms
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail


Partial Public Class SanitaryExaminationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The panel is cleared before the selection is checked, so rows from the previous examination
    ''' disappear even when nothing is selected.
    ''' </summary>
    Private Sub LoadClinicalFindings()
        flpClinicalFindings.Controls.Clear()

        If cmbExamination.SelectedItem Is Nothing Then Exit Sub

        Dim selectedExam = DirectCast(cmbExamination.SelectedItem, ExaminationItem)
        Dim examId As Integer = selectedExam.Id

        Dim connStr = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                Dim query As String =
                "SELECT id,
                        disease_or_carrier,
                        clinical_finding,
                        notes
                 FROM sanitary_clinical_findings
                 WHERE examination_id = @exam
                 ORDER BY id ASC;"

                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@exam", examId)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()

                            Dim row As New UC_ClinicalFindingRow() With {
                            .DiseaseName = reader("disease_or_carrier").ToString(),
                            .ClinicalFinding = reader("clinical_finding").ToString(),
                            .NotesValue = reader("notes").ToString(),
                            .Tag = Convert.ToInt32(reader("id"))
                        }

                            ' same width everywhere
                            row.Width = flpClinicalFindings.ClientSize.Width - 5
                            row.Margin = New Padding(0, 0, 0, 3)

                            ' The delete request is handled by the row's own ClickedItem. The form
                            ' does not subscribe, so it does not reload this list afterwards.
                            AddHandler row.DeleteRequested, AddressOf row.ClickedItem

                            flpClinicalFindings.Controls.Add(row)

                        End While
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
            "Error loading clinical findings:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbExamination_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExamination.SelectedIndexChanged
        LoadClinicalFindings()

    End Sub

    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click

    End Sub

    ' The caption takes the user to its box.
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        txtNoseProtocol.Focus()
    End Sub

    ''' <summary>
    ''' Runs on every repaint of the list and keeps each row as wide as the list leaves it, as
    ''' AddMicrobiologyRowFromDatabase sizes a new row.
    ''' </summary>
    Private Sub flpMicrobiology_Paint(sender As Object, e As PaintEventArgs) Handles flpMicrobiology.Paint
        For Each row As UC_MicrobiologyRow In flpMicrobiology.Controls.OfType(Of UC_MicrobiologyRow)()
            row.Width = flpMicrobiology.ClientSize.Width - 5
        Next
    End Sub

    ''' <summary>
    ''' The item texts are compared literally in cmbFitnessStatus_SelectedIndexChanged and
    ''' SaveMedicalAssessment, so a new wording must be changed in all three places.
    ''' </summary>
    Private Sub LoadFitnessStatus()
        cmbFitnessStatus.Items.Clear()
        cmbFitnessStatus.Items.Add("Fit for work")
        cmbFitnessStatus.Items.Add("Temporarily unfit for work")
        cmbFitnessStatus.Items.Add("Pending")

        ' Setting index 0 raises SelectedIndexChanged, which disables the restriction date picker
        ' for "Fit for work".
        cmbFitnessStatus.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' The newest examination comes first, so index 0 preselects the latest one. This method has no
    ''' Try, so a database error goes to the caller.
    ''' </summary>
    Private Sub LoadMedicalExaminations()
        cmbMedicalExamination.Items.Clear()

        Dim connStr = GetConnectionString()

        Using conn As New MySqlConnection(connStr)
            conn.Open()

            Dim query As String =
            "SELECT id, examination_date, protocol_number
             FROM sanitary_examinations
             WHERE health_book_id = @hb
             ORDER BY examination_date DESC, id DESC;"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@hb", HealthBookId)

                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    While reader.Read()

                        Dim item As New ExaminationItem() With {
                        .Id = Convert.ToInt32(reader("id")),
                        .DisplayText =
                            Convert.ToDateTime(reader("examination_date")).ToString("dd.MM.yyyy.") &
                            " - Protocol " &
                            reader("protocol_number").ToString()
                    }

                        cmbMedicalExamination.Items.Add(item)

                    End While
                End Using
            End Using
        End Using

        If cmbMedicalExamination.Items.Count > 0 Then
            cmbMedicalExamination.SelectedIndex = 0
        End If
    End Sub
    Private Sub cmbFitnessStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFitnessStatus.SelectedIndexChanged
        ' The check is on the displayed text, so it has to match the item added in
        ' LoadFitnessStatus exactly.
        Dim showRestriction As Boolean =
        cmbFitnessStatus.Text = "Temporarily unfit for work"

        dtpRestrictionUntil.Enabled = showRestriction
        lblRestrictionUntil.Enabled = showRestriction

    End Sub
    ''' <summary>
    ''' All input is validated before any connection is opened. Then the assessment, the
    ''' microbiology check and the book status are handled in one transaction, and the email and the
    ''' result dialogs follow only after Commit.
    ''' </summary>
    Private Sub SaveMedicalAssessment()

        If cmbMedicalExamination.SelectedItem Is Nothing Then
            MessageBox.Show(
            "Please select an examination.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If cmbFitnessStatus.SelectedIndex = -1 Then
            MessageBox.Show(
            "Please select fitness status.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            cmbFitnessStatus.Focus()
            Exit Sub
        End If

        If txtDoctorName.Text.Trim() = "" Then

            MessageBox.Show(
            "Doctor / Examiner is required.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            txtDoctorName.Focus()
            Exit Sub
        End If

        Dim selectedExam = DirectCast(cmbMedicalExamination.SelectedItem, ExaminationItem)
        Dim examId As Integer = selectedExam.Id

        If examId <= 0 Then
            MessageBox.Show(
            "Invalid examination.",
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

            Exit Sub
        End If

        If HealthBookId <= 0 Then
            MessageBox.Show(
            "Invalid health book.",
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

            Exit Sub
        End If

        Dim fitnessStatus As String = ""

        ' These texts must match the items added in LoadFitnessStatus exactly. A renamed item
        ' falls into Case Else and blocks saving.
        Select Case cmbFitnessStatus.Text.Trim()

            Case "Fit for work"
                fitnessStatus = "FIT"

            Case "Temporarily unfit for work"
                fitnessStatus = "TEMPORARILY_UNFIT"

            Case "Pending"
                fitnessStatus = "PENDING"

            Case Else
                MessageBox.Show(
                "Invalid fitness status.",
                "Validation",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
                Exit Sub

        End Select

        ' Any status other than Temporarily unfit writes NULL, so a restriction date from an
        ' earlier save is cleared. restrictionDate carries the same date to the email.
        Dim restrictionValue As Object = DBNull.Value
        Dim restrictionDate As Date? = Nothing

        If fitnessStatus = "TEMPORARILY_UNFIT" Then

            restrictionValue = dtpRestrictionUntil.Value.Date
            restrictionDate = dtpRestrictionUntil.Value.Date
        End If

        Dim medicalNote As String =
        txtMedicalNotes.Text.Trim()

        If fitnessStatus = "TEMPORARILY_UNFIT" Then

            ' A reason is required only for temporary unfitness. For the other statuses the note
            ' may be empty.
            If medicalNote.Length = 0 Then
                MessageBox.Show(
                "Please enter a reason for temporary unfitness.",
                "Validation",
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation)

                txtMedicalNotes.Focus()
                Exit Sub
            End If

        End If

        ' The 500-character limit applies to every status, and it is checked after trimming.
        If medicalNote.Length > 500 Then
            MessageBox.Show(
            "The comment must not exceed 500 characters.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)

            txtMedicalNotes.Focus()
            Exit Sub
        End If

        Dim allNegative As Boolean = False
        Dim clearedForWork As Boolean = False

        Dim userEmail As String = ""
        Dim fullName As String = ""

        Dim nose As String = ""
        Dim throat As String = ""
        Dim stool As String = ""
        Dim parasite As String = ""

        Dim endDate As Date = Date.MinValue

        Dim healthBookStatus As String = ""
        Dim failComment As String = ""

        ' The same local date is used for the history row and the date_history entry, so the two
        ' stay matched.
        Dim failDate As Date = Date.Today
        Dim wasExpired As Boolean = False

        Dim connStr = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' Every step up to Commit runs in this transaction. An early exit rolls back
                ' explicitly, and an exception leaves the Using blocks without Commit, so no
                ' partial status or history is kept.
                Using tr = conn.BeginTransaction()
                    Dim updateQuery As String =
                    "UPDATE sanitary_examinations
                     SET
                        fitness_status = @fitness,
                        restriction_until = @restriction,
                        doctor_name = @doctor,
                        doctor_title = @doctor_title,
                        medical_notes = @medical_notes
                     WHERE id = @exam_id
                       AND health_book_id = @hb;"

                    Using cmd As New MySqlCommand(updateQuery, conn, tr)

                        cmd.Parameters.AddWithValue("@fitness", fitnessStatus)
                        cmd.Parameters.AddWithValue("@restriction", restrictionValue)
                        cmd.Parameters.AddWithValue("@doctor", txtDoctorName.Text.Trim())
                        cmd.Parameters.AddWithValue("@doctor_title", txtDoctorTitle.Text.Trim())
                        cmd.Parameters.AddWithValue("@medical_notes", medicalNote)
                        cmd.Parameters.AddWithValue("@exam_id", examId)
                        cmd.Parameters.AddWithValue("@hb", HealthBookId)

                        Dim rows As Integer = cmd.ExecuteNonQuery()

                        ' Zero rows means no examination matched both this id and this health
                        ' book, so nothing is written.
                        If rows = 0 Then
                            tr.Rollback()
                            MessageBox.Show(
                            "Medical assessment was not saved. Examination was not found.",
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
                            Exit Sub
                        End If

                    End Using
                    ' Only the first microbiology row of the examination is used. If there is
                    ' none, the whole save is aborted.
                    Using mcmd As New MySqlCommand(
                    "SELECT
                        nose_result,
                        throat_result,
                        stool_culture_result,
                        parasites_result
                     FROM sanitary_microbiology
                     WHERE examination_id = @exam_id
                     LIMIT 1;", conn, tr)

                        mcmd.Parameters.AddWithValue("@exam_id", examId)

                        Using mr = mcmd.ExecuteReader()

                            If Not mr.Read() Then
                                ' The reader must be closed before Rollback, because the
                                ' connection cannot run another command while a reader is open on
                                ' it. Aborting here also undoes the assessment UPDATE above.
                                mr.Close()
                                tr.Rollback()
                                MessageBox.Show(
                                "Microbiological results were not found for this examination.",
                                "Error",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                                Exit Sub
                            End If

                            ' A NULL result becomes "", which is not "Negative", so a missing lab
                            ' result counts as a failed sample.
                            nose =
                            If(IsDBNull(mr("nose_result")), "", mr("nose_result").ToString().Trim())

                            throat =
                            If(IsDBNull(mr("throat_result")), "", mr("throat_result").ToString().Trim())

                            stool =
                            If(IsDBNull(mr("stool_culture_result")), "", mr("stool_culture_result").ToString().Trim())

                            parasite =
                            If(IsDBNull(mr("parasites_result")), "", mr("parasites_result").ToString().Trim())

                        End Using
                    End Using

                    ' All four samples must read exactly "Negative", ignoring case and surrounding
                    ' spaces. Any other text, including an empty result, makes this False.
                    allNegative =
                    nose.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
                    throat.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
                    stool.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
                    parasite.Equals("Negative", StringComparison.OrdinalIgnoreCase)

                    ' Negative samples alone are not enough. A Pending or Temporarily unfit
                    ' assessment keeps the book Invalid.
                    clearedForWork =
                    allNegative AndAlso
                    fitnessStatus = "FIT"

                    ' FOR UPDATE locks this health book row until Commit, so two saves on the same
                    ' book run one after the other. The status read here decides whether a history
                    ' row and a failure count are written, so it has to be read under the lock.
                    Using c = New MySqlCommand(
                    "SELECT
                        first_name,
                        last_name,
                        user_email,
                        end_date,
                        status
                     FROM health_books
                     WHERE id = @hb
                     FOR UPDATE;", conn, tr)

                        c.Parameters.AddWithValue("@hb", HealthBookId)

                        Using reader = c.ExecuteReader()

                            If Not reader.Read() Then
                                ' The reader is closed before Rollback for the same reason. The
                                ' assessment UPDATE is undone as well.
                                reader.Close()
                                tr.Rollback()
                                MessageBox.Show(
                                    "Health book not found.",
                                    "Error",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                                Exit Sub
                            End If

                            fullName =
                                reader("first_name").ToString().Trim() & " " &
                                reader("last_name").ToString().Trim()

                            userEmail =
                                reader("user_email").ToString().Trim()

                            endDate =
                                Convert.ToDateTime(reader("end_date"))

                            healthBookStatus =
                                reader("status").ToString().Trim()

                        End Using
                    End Using

                    ' The book counts as expired only when end_date is strictly before today, so
                    ' on the expiry day itself it is still updated. An expired book keeps its
                    ' status and comment, and only the examination update is committed.
                    wasExpired =
                        endDate.Date < Date.Today

                    If Not wasExpired Then

                        If clearedForWork Then

                            failComment = ""

                            Using cmd As New MySqlCommand(
                        "UPDATE health_books
                             SET
                                status = 'Valid',
                                comment = ''
                             WHERE id = @hb;", conn, tr)

                                cmd.Parameters.AddWithValue("@hb", HealthBookId)
                                cmd.ExecuteNonQuery()
                            End Using
                            ' A history row is written only when the status actually changes to
                            ' Valid, so saving the same cleared result again adds no duplicate
                            ' entry. The comparison ignores case, so "valid" in the database
                            ' counts as already Valid.
                            If Not healthBookStatus.Equals("Valid", StringComparison.OrdinalIgnoreCase) Then
                                Using cmd As New MySqlCommand(
                                "INSERT INTO health_book_history
                                (
                                    health_book_id,
                                    fail_date,
                                    comment
                                )
                                VALUES
                                (
                                    @hb,
                                    @dt,
                                    @cm
                                );", conn, tr)

                                    cmd.Parameters.AddWithValue("@hb", HealthBookId)
                                    cmd.Parameters.AddWithValue("@dt", failDate)
                                    cmd.Parameters.AddWithValue(
                            "@cm",
                            "Marked as valid - all microbiological samples are negative and employee is fit for work.")

                                    cmd.ExecuteNonQuery()
                                End Using
                            End If

                        Else

                            Dim failures As New List(Of String)

                            If Not nose.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                                failures.Add("Nose swab: " & GetResultForText(nose))
                            End If

                            If Not throat.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                                failures.Add("Throat swab: " & GetResultForText(throat))
                            End If

                            If Not stool.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                                failures.Add("Stool culture: " & GetResultForText(stool))
                            End If

                            If Not parasite.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                                failures.Add("Stool parasites: " & GetResultForText(parasite))
                            End If

                            If fitnessStatus = "TEMPORARILY_UNFIT" Then
                                failures.Add("Medical assessment: Temporarily unfit for work until " & dtpRestrictionUntil.Value.ToString("dd.MM.yyyy"))
                            ElseIf fitnessStatus = "PENDING" Then
                                failures.Add("Medical assessment: Pending")
                            End If

                            ' For example, a non-negative nose swab and a temporary restriction
                            ' give "Nose swab: …; Medical assessment: Temporarily unfit for work
                            ' until dd.MM.yyyy".
                            failComment = String.Join("; ", failures)

                            If String.IsNullOrWhiteSpace(failComment) Then
                                failComment = "Medical examination not cleared."
                            End If

                            If Not String.IsNullOrWhiteSpace(medicalNote) Then
                                ' The doctor's note follows after " | ", for example "Throat swab:
                                ' … | Medical assessment: <note>".
                                failComment &= " | Medical assessment: " & medicalNote
                            End If

                            ' The comment is rewritten on every non-cleared save, even when the
                            ' book is already Invalid, so it always shows the latest reasons.
                            Using cmd As New MySqlCommand(
                            "UPDATE health_books
                             SET
                                status = 'Invalid',
                                comment = @cm
                             WHERE id = @hb;", conn, tr)

                                cmd.Parameters.AddWithValue("@cm", failComment)
                                cmd.Parameters.AddWithValue("@hb", HealthBookId)

                                cmd.ExecuteNonQuery()
                            End Using
                            ' The history row, the date_history entry and the total_failure
                            ' increment happen only when the book moves into Invalid. Saving again
                            ' while it is already Invalid rewrites the comment but does not count
                            ' a second failure.
                            If Not healthBookStatus.Equals("Invalid", StringComparison.OrdinalIgnoreCase) Then

                                Using cmd As New MySqlCommand(
                            "INSERT INTO health_book_history
                                (
                                    health_book_id,
                                    fail_date,
                                    comment
                                )
                                VALUES
                                (
                                    @hb,
                                    @dt,
                                    @cm
                                );", conn, tr)

                                    cmd.Parameters.AddWithValue("@hb", HealthBookId)
                                    cmd.Parameters.AddWithValue("@dt", failDate)
                                    ' The "[INVALID] " prefix marks failure entries in the same
                                    ' history table that also stores the Valid transitions.
                                    cmd.Parameters.AddWithValue("@cm", "[INVALID] " & failComment)

                                    cmd.ExecuteNonQuery()
                                End Using
                                ' CONCAT_WS skips a NULL date_history, so the first date is stored
                                ' without a leading comma. Later dates are appended after a comma.
                                Using cmd As New MySqlCommand(
                            "UPDATE health_books
                                 SET date_history =
                                    CONCAT_WS(
                                        ',',
                                        date_history,
                                        @dt
                                    )
                                 WHERE id = @hb;", conn, tr)

                                    cmd.Parameters.AddWithValue("@hb", HealthBookId)
                                    cmd.Parameters.AddWithValue("@dt", failDate)

                                    cmd.ExecuteNonQuery()
                                End Using
                                Using cmd As New MySqlCommand(
                            "UPDATE health_books
                                 SET total_failure =
                                    IFNULL(total_failure, 0) + 1
                                 WHERE id = @hb;", conn, tr)

                                    cmd.Parameters.AddWithValue("@hb", HealthBookId)
                                    cmd.ExecuteNonQuery()
                                End Using
                            End If
                        End If
                    Else

                        failComment = ""

                    End If
                    tr.Commit()
                End Using
            End Using
            ' The email is sent after Commit, outside the transaction. A send failure only shows a
            ' warning, and the saved data stays. A book without an email address is skipped
            ' silently.
            If Not String.IsNullOrWhiteSpace(userEmail) Then

                Try
                    SendSanitaryStatusEmail(
                    userEmail,
                    fullName,
                    clearedForWork,
                    fitnessStatus,
                    nose,
                    throat,
                    stool,
                    parasite,
                    restrictionDate,
                    endDate,
                    medicalNote)
                Catch emailEx As Exception
                    MessageBox.Show(
                    "Medical assessment was saved successfully," & Environment.NewLine &
                    "but the notification email could not be sent." & Environment.NewLine & Environment.NewLine &
                    emailEx.Message,
                    "Email warning",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)

                End Try

            End If

            ' Expired is checked first because clearedForWork can be True on an expired book whose
            ' status was left unchanged.
            If wasExpired Then

                MessageBox.Show(
                "Medical assessment saved successfully." & Environment.NewLine & Environment.NewLine &
                "The sanitary book is currently EXPIRED." & Environment.NewLine & Environment.NewLine &
                "The examination results have been saved." & Environment.NewLine &
                "Renew the sanitary book when the renewal requirements are completed.",
                "Saved",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            ElseIf clearedForWork Then

                MessageBox.Show(
                "Medical assessment saved successfully." & Environment.NewLine & Environment.NewLine &
                "All 4 microbiological samples are negative." & Environment.NewLine &
                "Medical assessment: FIT FOR WORK" & Environment.NewLine & Environment.NewLine &
                "The health book is marked as VALID.",
                "Saved",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            Else

                MessageBox.Show(
                "Medical assessment saved successfully." & Environment.NewLine & Environment.NewLine &
                "The employee is currently NOT cleared for work." & Environment.NewLine & Environment.NewLine &
                "The health book is marked as INVALID.",
                "Saved",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)

            End If
            loadresult()
            Dim view As New SanitaryExaminationView()
            view.examinationId = examId
            view.HealthBookId = Me.HealthBookId
            ' The view is shown modally, so the dashboard refresh and Close below run only after
            ' it is dismissed.
            view.uploadpanelcontrol = 1
            view.ShowDialog()

            ' Only the first open DashboardNew that is not disposed is refreshed.
            For Each openForm As Form In Application.OpenForms
                Dim dashboard = TryCast(openForm, DashboardNew)
                If dashboard IsNot Nothing AndAlso Not dashboard.IsDisposed Then
                    dashboard.RefreshAfterEmployeeEdit()
                    Exit For
                End If
            Next

            Close()
        Catch ex As MySqlException
            MessageBox.Show(
            "Error saving medical assessment:" & Environment.NewLine & Environment.NewLine &
            ex.Message & Environment.NewLine & Environment.NewLine &
            "MySQL error number: " & ex.Number.ToString(),
            "Database Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        Catch ex As Exception
            MessageBox.Show(
            "Error saving medical assessment:" & Environment.NewLine & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub Guna2Button8_Click(sender As Object, e As EventArgs) Handles Guna2Button8.Click
        SaveMedicalAssessment()

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs)

        If cmbExamination.SelectedItem Is Nothing Then

            MessageBox.Show(
            "Please select an examination.",
            "Sanitary Examination",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim selectedExam = DirectCast(cmbExamination.SelectedItem, ExaminationItem)

        Dim view As New SanitaryExaminationView()

        view.examinationId = selectedExam.Id
        view.ShowDialog()
        Me.Close()
    End Sub


    ''' <summary>
    ''' This switches to the results view. The two remaining buttons are moved to fixed positions
    ''' because the add buttons beside them are hidden.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Panel2.Visible = True
        Clinical_Findingspanel.Visible = False
        MICROBIOLOGICALpanel.Visible = False

        t3.Visible = True
        t2.Visible = False
        tab1.Visible = False
        clinicaladdbtn.Visible = False
        Guna2Button1.Visible = False
        Guna2Button8.Visible = True
        Guna2Button2.Location = New Point(280, 12)
        Guna2Button3.Location = New Point(461, 12)
        loadresult()
    End Sub

    ''' <summary>
    ''' Index 0 is the "show all" entry. Every other item is an ExaminationItem whose Id is compared
    ''' with the examination id stored in each row's Tag.
    ''' </summary>
    Private Sub cmbMicrobiologyFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMicrobiologyFilter.SelectedIndexChanged
        If cmbMicrobiologyFilter.SelectedIndex = 0 Then

            For Each row As UC_MicrobiologyRow In flpMicrobiology.Controls.OfType(Of UC_MicrobiologyRow)()
                row.Visible = True
            Next

            Exit Sub
        End If

        Dim selected = TryCast(cmbMicrobiologyFilter.SelectedItem, ExaminationItem)

        If selected Is Nothing Then Exit Sub

        For Each row As UC_MicrobiologyRow In flpMicrobiology.Controls.OfType(Of UC_MicrobiologyRow)()

            ' A row without a Tag keeps whatever visibility it had before.
            If row.Tag Is Nothing Then Continue For

            Dim examId As Integer = Convert.ToInt32(row.Tag)

            row.Visible = (examId = selected.Id)

        Next
    End Sub
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        If HealthBookId <= 0 Then
            MessageBox.Show("Unknown user ID.")
            Exit Sub
        End If

        Dim viewer As New frmResultViewer(HealthBookId)
        viewer.ShowDialog()
    End Sub

    ''' <summary>
    ''' This form closes after the viewer dialog returns, whatever the user did in it.
    ''' </summary>
    Private Sub Guna2Button3_Click_1(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        If cmbExamination.SelectedItem Is Nothing Then

            MessageBox.Show(
            "Please select an examination.",
            "Sanitary Examination",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim selectedExam = DirectCast(cmbExamination.SelectedItem, ExaminationItem)

        Dim view As New SanitaryExaminationView()

        view.examinationId = selectedExam.Id
        view.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form opens on the microbiology tab, so the examinations are loaded here. The four result
    ''' lists take the values of UC_MicrobiologyRow.
    ''' </summary>
    Private Sub SanitaryExaminationForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each cmb In {cmbNoseResult, cmbThroatResult, cmbStoolResult, cmbParasitesResult}
            cmb.Items.AddRange({"Negative", "Positive", "Pending", "Not performed"})
        Next
        loadresult()
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        For Each box In {txtProtocolNumber, txtInstitution, txtNotes, txtNoseProtocol, txtThroatProtocol, txtStoolProtocol, txtParasitesProtocol}
            box.Text = ""
        Next
        For Each cmb In {cmbNoseResult, cmbThroatResult, cmbStoolResult, cmbParasitesResult}
            cmb.SelectedIndex = -1
        Next
        dtpExaminationDate.Value = Date.Today
        MICROBIOLOGICALpanel.Visible = True
    End Sub

    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        MICROBIOLOGICALpanel.Visible = False
    End Sub

    ''' <summary>
    ''' The examination and its four microbiology results are saved in one transaction, so an
    ''' examination is never left without its results.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        If txtProtocolNumber.Text.Trim() = "" OrElse
           {cmbNoseResult, cmbThroatResult, cmbStoolResult, cmbParasitesResult}.Any(Function(c) c.SelectedIndex = -1) Then
            MessageBox.Show(
            "Please enter the protocol number and all four results.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Using tr = conn.BeginTransaction()
                    Dim examId As Integer

                    Using cmd As New MySqlCommand(
                    "INSERT INTO sanitary_examinations
                        (health_book_id, examination_date, protocol_number, institution_name, notes)
                     VALUES (@hb, @date, @protocol, @institution, @notes);
                     SELECT LAST_INSERT_ID();", conn, tr)

                        cmd.Parameters.AddWithValue("@hb", HealthBookId)
                        cmd.Parameters.AddWithValue("@date", dtpExaminationDate.Value.Date)
                        cmd.Parameters.AddWithValue("@protocol", txtProtocolNumber.Text.Trim())
                        cmd.Parameters.AddWithValue("@institution", txtInstitution.Text.Trim())
                        cmd.Parameters.AddWithValue("@notes", txtNotes.Text.Trim())

                        examId = Convert.ToInt32(cmd.ExecuteScalar())
                    End Using

                    Using cmd As New MySqlCommand(
                    "INSERT INTO sanitary_microbiology
                        (examination_id, nose_protocol, nose_result, throat_protocol, throat_result,
                         stool_culture_protocol, stool_culture_result, parasites_protocol, parasites_result)
                     VALUES (@exam, @nose_p, @nose_r, @throat_p, @throat_r, @stool_p, @stool_r, @parasites_p, @parasites_r);", conn, tr)

                        cmd.Parameters.AddWithValue("@exam", examId)
                        cmd.Parameters.AddWithValue("@nose_p", txtNoseProtocol.Text.Trim())
                        cmd.Parameters.AddWithValue("@nose_r", cmbNoseResult.Text)
                        cmd.Parameters.AddWithValue("@throat_p", txtThroatProtocol.Text.Trim())
                        cmd.Parameters.AddWithValue("@throat_r", cmbThroatResult.Text)
                        cmd.Parameters.AddWithValue("@stool_p", txtStoolProtocol.Text.Trim())
                        cmd.Parameters.AddWithValue("@stool_r", cmbStoolResult.Text)
                        cmd.Parameters.AddWithValue("@parasites_p", txtParasitesProtocol.Text.Trim())
                        cmd.Parameters.AddWithValue("@parasites_r", cmbParasitesResult.Text)

                        cmd.ExecuteNonQuery()
                    End Using

                    tr.Commit()
                End Using
            End Using

            MICROBIOLOGICALpanel.Visible = False
            loadresult()

        Catch ex As Exception
            MessageBox.Show(
            "Error saving microbiological examination:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub clinicaladdbtn_Click(sender As Object, e As EventArgs) Handles clinicaladdbtn.Click
        If cmbExamination.SelectedItem Is Nothing Then
            MessageBox.Show(
            "Please select an examination.",
            "Sanitary Examination",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' A new row has no Tag until it is saved.
        Dim row As New UC_ClinicalFindingRow()
        row.Width = flpClinicalFindings.ClientSize.Width - 5
        row.Margin = New Padding(0, 0, 0, 3)
        AddHandler row.DeleteRequested, AddressOf row.ClickedItem

        flpClinicalFindings.Controls.Add(row)
        Guna2Button7.Visible = True
    End Sub

    ''' <summary>
    ''' Saves the new rows (no Tag yet) for the selected examination, then reloads the list so each
    ''' row carries its id.
    ''' </summary>
    Private Sub Guna2Button7_Click(sender As Object, e As EventArgs) Handles Guna2Button7.Click
        If cmbExamination.SelectedItem Is Nothing Then Exit Sub

        Dim newRows = flpClinicalFindings.Controls.OfType(Of UC_ClinicalFindingRow)().Where(Function(r) r.Tag Is Nothing).ToList()

        If newRows.Any(Function(r) r.DiseaseName = "") Then
            MessageBox.Show(
            "Please enter the disease / carrier.",
            "Validation",
            MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                For Each row In newRows
                    Using cmd As New MySqlCommand(
                    "INSERT INTO sanitary_clinical_findings
                        (examination_id, disease_or_carrier, clinical_finding, notes)
                     VALUES (@exam, @disease, @finding, @notes);", conn)

                        cmd.Parameters.AddWithValue("@exam", DirectCast(cmbExamination.SelectedItem, ExaminationItem).Id)
                        cmd.Parameters.AddWithValue("@disease", row.DiseaseName)
                        cmd.Parameters.AddWithValue("@finding", row.ClinicalFinding)
                        cmd.Parameters.AddWithValue("@notes", row.NotesValue)

                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using

            Guna2Button7.Visible = False
            LoadClinicalFindings()

        Catch ex As Exception
            MessageBox.Show(
            "Error saving clinical findings:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try
    End Sub

End Class
