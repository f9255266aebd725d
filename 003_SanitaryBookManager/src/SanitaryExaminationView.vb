' Loads one sanitary examination into a read-only view and lets the user attach a result file to a
' health book. On load, LoadExamination fills the labels from the examination, the worker's name
' and the optional microbiology row, then LoadClinicalFindings adds one read-only row control per
' finding to a flow panel. Both methods read examinationId, so the caller must set it before the
' form loads. Later repaints of Panel1 restyle the result labels and show a warning when any
' result reads "Positive". A button stores a PDF or image of up to 4 MB against HealthBookId.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class SanitaryExaminationView

    ''' <summary>
    ''' Key of the sanitary_examinations row to show; zero or less makes LoadExamination close the
    ''' form and LoadClinicalFindings add nothing.
    ''' </summary>
    Public Property examinationId As Integer
    ''' <summary>
    ''' Used only by the upload button; neither load query sets it, so the caller must supply it for
    ''' uploads to work.
    ''' </summary>
    Public Property HealthBookId As Integer
    ''' <summary>
    ''' A value of 1 shows uploadmorepanel when Guna2Panel1 paints; any other value hides it.
    ''' </summary>
    Public Property uploadpanelcontrol As Integer = 0

    ''' <summary>
    ''' The two loads run one after the other, and each checks examinationId on its own.
    ''' </summary>
    Private Sub SanitaryExaminationView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadExamination()
        LoadClinicalFindings()
    End Sub
    Private Sub LoadExamination()
        If examinationId <= 0 Then
            MessageBox.Show("Examination ID is missing.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        Dim connStr As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()

                ' The INNER JOIN means an examination with no matching health_books row returns
                ' nothing and is reported as not found. The LEFT JOIN keeps examinations that have
                ' no microbiology row; their sm columns come back DBNull, and DbText shows them as
                ' "-".
                Dim query As String =
                    "SELECT
        se.id,
        se.examination_date,
        se.protocol_number,
        se.institution_name,
        se.notes,

        se.fitness_status,
        se.restriction_until,
        se.doctor_name,
        se.doctor_title,
        se.medical_notes,

        hb.first_name,
        hb.last_name,

        sm.nose_protocol,
        sm.nose_result,
        sm.throat_protocol,
        sm.throat_result,
        sm.stool_culture_protocol,
        sm.stool_culture_result,
        sm.parasites_protocol,
        sm.parasites_result

     FROM sanitary_examinations se

     INNER JOIN health_books hb
        ON hb.id = se.health_book_id

     LEFT JOIN sanitary_microbiology sm
        ON sm.examination_id = se.id

     WHERE se.id = @exam

     LIMIT 1;"


                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@exam", examinationId)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        If reader.Read() Then

                            lblEmployee.Text =
                            reader("first_name").ToString() & " " & reader("last_name").ToString()
                            ' Convert.ToDateTime throws on DBNull, so a null examination_date ends
                            ' in the catch message. The format pads day and month and keeps a
                            ' trailing dot, for example day 5 of month 3 becomes "05.03." followed
                            ' by the year and a dot.
                            lblExaminationDate.Text = Convert.ToDateTime(
                            reader("examination_date")).ToString("dd.MM.yyyy.")
                            lblProtocolNumber.Text = reader("protocol_number").ToString()
                            lblInstitution.Text = reader("institution_name").ToString()
                            ' Empty notes give an empty label here, unlike the DbText fields
                            ' below, which show "-".
                            lblGeneralNotes.Text = If(IsDBNull(reader("notes")), "", reader("notes").ToString())

                            lblNoseProtocol.Text =
                            DbText(reader("nose_protocol"))
                            lblNoseResult.Text =
                            DbText(reader("nose_result"))
                            lblThroatProtocol.Text =
                            DbText(reader("throat_protocol"))
                            lblThroatResult.Text =
                            DbText(reader("throat_result"))
                            lblStoolProtocol.Text =
                            DbText(reader("stool_culture_protocol"))
                            lblStoolResult.Text =
                            DbText(reader("stool_culture_result"))
                            lblParasitesProtocol.Text =
                            DbText(reader("parasites_protocol"))
                            ' Label19 holds the parasites result; Panel1_Paint styles and checks
                            ' it along with the other three result labels.
                            Label19.Text =
                            DbText(reader("parasites_result"))
                            Dim fitness As String =
                            DbText(reader("fitness_status"))

                            ' DbText turns a null or blank status into "-", which falls to Case
                            ' Else. Matching ignores case, so "fit" also gives "Fit for work".
                            Select Case fitness.ToUpperInvariant

                                Case "FIT"
                                    lblFitnessStatus.Text = "Fit for work"

                                Case "TEMPORARILY_UNFIT"
                                    lblFitnessStatus.Text = "Temporarily unfit for work"

                                Case "PENDING"
                                    lblFitnessStatus.Text = "Pending"

                                Case Else
                                    lblFitnessStatus.Text = "-"

                            End Select

                            ' A missing restriction date shows "-" rather than reaching
                            ' Convert.ToDateTime, which would throw.
                            If IsDBNull(reader("restriction_until")) Then

                                lblRestrictionUntil.Text = "-"

                            Else

                                lblRestrictionUntil.Text =
                                Convert.ToDateTime(reader("restriction_until")).ToString("dd.MM.yyyy.")

                            End If

                            lblDoctorName.Text =
                            DbText(reader("doctor_name"))

                            lblDoctorTitle.Text =
                            DbText(reader("doctor_title"))

                            lblMedicalNotes.Text =
                            DbText(reader("medical_notes"))

                        Else

                            ' Reached when no row matches, including when the health book join
                            ' fails.
                            MessageBox.Show(
                            "Examination was not found.",
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

                            Me.Close()

                        End If

                    End Using

                End Using

            End Using

        Catch ex As Exception

            ' Errors do not close the form; labels not yet filled keep their designer text.
            MessageBox.Show(
            "Error loading examination:" &
             Environment.NewLine &
             Environment.NewLine &
             ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Turns Nothing, DBNull or whitespace-only text into "-" and trims everything else, so "
    ''' Negative " becomes "Negative". The trimmed value is what SetResultStyle and the warning
    ''' check later compare.
    ''' </summary>
    Private Function DbText(value As Object) As String
        If value Is Nothing _
        OrElse IsDBNull(value) Then
            Return "-"
        End If
        Dim txt As String = value.ToString().Trim()
        If txt = "" Then
            Return "-"
        End If
        Return txt
    End Function

    Private Sub LoadClinicalFindings()
        ' Clearing first means a repeated call replaces the rows instead of adding a second copy.
        flpViewClinical.Controls.Clear()
        If examinationId <= 0 Then
            Exit Sub
        End If
        Dim connStr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(connStr)
                conn.Open()
                ' Sorting by id lists findings in ascending id order.
                Dim query As String =
                    "SELECT
                    id,
                    disease_or_carrier,
                    clinical_finding,
                    notes
                 FROM sanitary_clinical_findings
                 WHERE examination_id = @exam
                 ORDER BY id ASC;"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@exam", examinationId)
                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim row As New UC_ClinicalFindingRow
                            row.DiseaseName =
                            If(IsDBNull(reader("disease_or_carrier")), "", reader("disease_or_carrier").ToString())
                            row.ClinicalFinding =
                            If(IsDBNull(reader("clinical_finding")), "", reader("clinical_finding").ToString())
                            row.NotesValue =
                            If(IsDBNull(reader("notes")), "", reader("notes").ToString())
                            ' The row must be switched to read-only before it is shown, since this
                            ' form only views findings.
                            row.SetReadOnlyMode()
                            ' Width is taken from the panel once, at load, and leaves 5 pixels of
                            ' slack; rows do not follow later resizes.
                            row.Width = flpViewClinical.ClientSize.Width - 5
                            row.Margin = New Padding(0, 0, 0, 3)
                            flpViewClinical.Controls.Add(row)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error loading clinical findings:" & Environment.NewLine & ex.Message,
                        "Error",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every repaint of Panel1, so the styling and warning always match the current label
    ''' text rather than a one-time check at load.
    ''' </summary>
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        SetResultStyle(lblNoseResult)
        SetResultStyle(lblThroatResult)
        SetResultStyle(lblStoolResult)
        SetResultStyle(Label19)

        ' The warning shows if any of the four results equals "Positive" after trimming, ignoring
        ' case; "-" and other values never trigger it.
        licencewarning.Visible =
        lblNoseResult.Text.Trim().Equals("Positive", StringComparison.OrdinalIgnoreCase) _
        OrElse lblThroatResult.Text.Trim().Equals("Positive", StringComparison.OrdinalIgnoreCase) _
        OrElse lblStoolResult.Text.Trim().Equals("Positive", StringComparison.OrdinalIgnoreCase) _
        OrElse Label19.Text.Trim().Equals("Positive", StringComparison.OrdinalIgnoreCase)
    End Sub
    ''' <summary>
    ''' Compares in lower case, so "POSITIVE" and "positive" get the same style. Any other text,
    ''' including "-", resets the label to black on transparent with no border.
    ''' </summary>
    Private Sub SetResultStyle(lbl As Label)

        Dim txt As String = lbl.Text.Trim().ToLower()

        Select Case txt

            Case "positive"
                lbl.ForeColor = Color.DarkRed
                lbl.BackColor = Color.FromArgb(255, 225, 225)
                lbl.BorderStyle = BorderStyle.FixedSingle


            Case "negative"
                lbl.ForeColor = Color.DarkGreen
                lbl.BackColor = Color.FromArgb(225, 245, 230)
                lbl.BorderStyle = BorderStyle.FixedSingle

            Case Else
                lbl.ForeColor = Color.Black
                lbl.BackColor = Color.Transparent
                lbl.BorderStyle = BorderStyle.None

        End Select

    End Sub

    ''' <summary>
    ''' Visibility is reapplied on each repaint, so a change to uploadpanelcontrol takes effect at
    ''' the next paint.
    ''' </summary>
    Private Sub Guna2Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel1.Paint
        If uploadpanelcontrol = 1 Then

            uploadmorepanel.Visible = True

        Else
            uploadmorepanel.Visible = False
        End If
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click

        ' The check comes before the dialog opens, so no file is picked for an invalid profile.
        If HealthBookId <= 0 Then
            MessageBox.Show("Invalid profile ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim ofd As New OpenFileDialog
        ' The first filter entry, the default, combines all three accepted types.
        ofd.Filter = "All Results|*.pdf;*.jpg;*.jpeg;*.png|PDF Files|*.pdf|Images|*.jpg;*.jpeg;*.png"

        If ofd.ShowDialog <> DialogResult.OK Then Exit Sub

        Dim finfo As New FileInfo(ofd.FileName)

        ' The limit is 4 × 1024 × 1024 = 4,194,304 bytes; a file of exactly that size is accepted.
        If finfo.Length > (4 * 1024 * 1024) Then
            MessageBox.Show("The selected file is too large. Max allowed size is 4 MB.")
            Exit Sub
        End If

        ' The whole file is read into memory and sent as one parameter.
        Dim filedata As Byte() = File.ReadAllBytes(ofd.FileName)
        Dim filename As String = Path.GetFileName(ofd.FileName)
        ' The extension keeps its dot and is lowercased, so "scan.PDF" is stored with type ".pdf".
        Dim filetype As String = Path.GetExtension(ofd.FileName).ToLower

        Try
            Using conn As New MySqlConnection(GetConnectionString)
                conn.Open()

                Dim query As String =
                    "INSERT INTO health_book_results 
                (health_book_id, file, file_name, file_type) 
                 VALUES (@hb, @file, @name, @type)"

                Using cmd As New MySqlCommand(query, conn)

                    cmd.Parameters.AddWithValue("@hb", HealthBookId)
                    ' Typing the parameter as LongBlob sends the byte array as binary data.
                    cmd.Parameters.Add("@file", MySqlDbType.LongBlob).Value = filedata
                    cmd.Parameters.AddWithValue("@name", filename)
                    cmd.Parameters.AddWithValue("@type", filetype)
                    cmd.ExecuteNonQuery()

                End Using
            End Using

            MessageBox.Show("Result uploaded successfully.", "Upload", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Read or insert failures only show the message; no row is inserted unless
            ' ExecuteNonQuery succeeds.
            MessageBox.Show("Upload error: " & ex.Message)
        End Try

    End Sub

End Class
