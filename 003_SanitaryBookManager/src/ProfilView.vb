' Shows one health book, keyed by HealthBookId, and runs every action on it against MySQL. Load
' fills the labels, the remaining days, the photo and a history list of Histroy controls. The
' status menu actions write a history row and the status change in one transaction, then reload
' and ask a Dashboard or DashboardNew owner to refresh. Printing through PrintDocument1 and PDF
' export through iTextSharp each re-query the book, its latest sanitary examination with
' microbiology, and that examination's clinical findings, mapping empty values to "-" through
' DbPdfText. JMBG, address and city are added only after a Yes answer; for printing that answer
' waits in _includeSensitivePrintData until PrintPage reads it.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports Font = System.Drawing.Font
Imports Image = System.Drawing.Image
Imports Rectangle = System.Drawing.Rectangle

''' <summary>
''' Every query and action in the form keys on HealthBookId, so the id has to be set before the form
''' loads, through the Integer constructor or the property, because Load reads it at once. Several
''' actions refuse to touch the database when the id is zero or negative. The load path instead
''' finds no row and leaves the labels as they were.
''' </summary>
Public Class ProfilView
    Public Property FullName As String
    Public Property StartDate As String
    Public Property EndDate As String
    Public Property Email As String
    Public Property Status As String
    Public Property CommentText As String
    ''' <summary>
    ''' Primary key of the health_books row this form shows. The same value is used as
    ''' health_book_id when reading or deleting history, examinations and uploaded results, and when
    ''' inserting new history and result rows.
    ''' </summary>
    Public Property HealthBookId As Integer
    Dim hbId As Integer


    ''' <summary>
    ''' Carries the print prompt's answer from PrintToolStripMenuItem_Click to
    ''' PrintDocument1_PrintPage, which cannot take it as an argument. It starts False and keeps its
    ''' last value, so a print started from Guna2Button5_Click without the prompt reuses whatever
    ''' the previous prompt set.
    ''' </summary>
    Private _includeSensitivePrintData As Boolean = False
    Dim currentlySelected As sqldatabaselist = Nothing

    ''' <summary>
    ''' Leaves HealthBookId at 0. A caller using this constructor must set the property before
    ''' showing the form, or the load queries match no row.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function GetFormConnectionString() As String
        If Module1.IsLocalDatabase Then
            ' Uzmi mnogo brže iz registrija
            Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
            Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            ' AllowPublicKeyRetrieval=True lets Connector/NET fetch the server's RSA public key
            ' during login, which password authentication needs when the connection runs without
            ' SSL.
            Return $"Server={server};Port={port};Database={database};Uid={username};Pwd={password};SslMode={sslMode};AllowPublicKeyRetrieval=True;"
        End If

        ' Online iz koda

        Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=dzigalor_healty_book;Uid=dzigalor_admin;Pwd=YOUR_DB_PASSWORD;SslMode=Required;AllowPublicKeyRetrieval=True;"
    End Function
    ''' <summary>
    ''' The signature matches an AppDomain.AssemblyResolve handler. It answers only requests whose
    ''' name contains System.Runtime.CompilerServices.Unsafe, and only when that DLL exists beside
    ''' the executable. Any other request, or a missing file, returns Nothing, so the runtime
    ''' reports its usual load failure.
    ''' </summary>
    Private Function ResolveMissingAssembly(sender As Object,
                                        args As ResolveEventArgs) _
                                        As System.Reflection.Assembly
        If args.Name.Contains("System.Runtime.CompilerServices.Unsafe") Then
            Dim dll As String =
            IO.Path.Combine(Application.StartupPath,
                            "System.Runtime.CompilerServices.Unsafe.dll")
            If IO.File.Exists(dll) Then Return Reflection.Assembly.LoadFrom(dll)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Load runs the whole read path in order: the warning toggle, the database mode, LoadProfile1,
    ''' LoadHistory, then a second query for the personal fields. The status actions call this
    ''' handler directly to refresh the form, so everything here must tolerate running more than
    ''' once on the same instance.
    ''' </summary>
    Private Sub ProfilView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Uses lblStatus.Text as it stands when this handler starts. The query further down
        ' replaces that text, and Guna2Panel1_Paint repeats the same visibility toggle against the
        ' newer text on the next repaint.
        If lblStatus.Text = "Invalid" Then
            Label8.Visible = True
            licencewarning.Visible = True

        Else
            Label8.Visible = False
            licencewarning.Visible = False

        End If

        ' The local/online flag is set from My.Settings.ad before any query below opens a
        ' connection.
        If My.Settings.ad = True Then
            IsLocalDatabase = True
        Else
            IsLocalDatabase = False
        End If

        ' LoadProfile1 fills the name, dates, status, days left and photo. The query after it
        ' writes status, days left and photo again from the same row, and adds JMBG, address and
        ' city.
        LoadProfile1(HealthBookId)
        LoadHistory()

        ' ==== POSTAVKE KONEKCIJE ====
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        ' ==== PUNI constr OVAKO ====
        Dim constr As String = GetConnectionString()

        Using conn As New MySqlConnection(constr)
            conn.Open()
            ' Reads by primary key, so at most one row comes back. When none does, the labels keep
            ' their current text.
            Using cmd As New MySqlCommand("SELECT first_name, last_name, jmbg, address, city, start_date, end_date, status, picture FROM health_books WHERE id = @hb", conn)
                cmd.Parameters.AddWithValue("@hb", HealthBookId)
                Using reader = cmd.ExecuteReader()
                    If reader.Read() Then

                        ' NULL columns become an empty string and real values are trimmed, so the
                        ' next step can treat NULL, empty and whitespace-only alike and show "-"
                        ' for all three.
                        Dim jmbg As String = If(IsDBNull(reader("jmbg")), "", reader("jmbg").ToString().Trim())
                        Dim address As String = If(IsDBNull(reader("address")), "", reader("address").ToString().Trim())
                        Dim city As String = If(IsDBNull(reader("city")), "", reader("city").ToString().Trim())

                        lblJmbg.Text = If(String.IsNullOrWhiteSpace(jmbg), "-", jmbg)
                        lblAddress.Text = If(String.IsNullOrWhiteSpace(address), "-", address)
                        lblCity.Text = If(String.IsNullOrWhiteSpace(city), "-", city)


                        Dim statusText = reader("status").ToString()
                        lblStatus.Text = statusText

                        ' Whole days between today and the expiry date, ignoring the time of day.
                        ' Example: end_date 10 June and today 7 June give 3. A book expiring today
                        ' gives 0, and an end_date of 1 June also ends at 0 after the clamp, so a
                        ' zero does not tell expired from expiring. end_date must be non-NULL, as
                        ' Convert.ToDateTime throws on DBNull.
                        Dim timeLeft As Integer = (Convert.ToDateTime(reader("end_date")).Date - Date.Today).Days
                        If timeLeft < 0 Then timeLeft = 0
                        lblTimeLeft.Text = timeLeft.ToString()
                        ' The bytes are decoded and then copied into a new Bitmap, because a GDI+
                        ' image loaded from a stream needs that stream open for its whole life.
                        ' The copy lets both the MemoryStream and the decoded image be disposed
                        ' here. A NULL picture clears the box.
                        If Not IsDBNull(reader("picture")) Then
                            Dim imgData As Byte() = DirectCast(reader("picture"), Byte())
                            Using ms As New MemoryStream(imgData)
                                Using loadedImage As Image = Image.FromStream(ms)
                                    Me.picProfile.Image = New Bitmap(loadedImage)
                                End Using
                            End Using
                        Else
                            Me.picProfile.Image = Nothing
                        End If
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Stores the id before Load fires, which is the order the read path needs.
    ''' </summary>
    Public Sub New(hbId As Integer)
        InitializeComponent()
        Me.HealthBookId = hbId

    End Sub
    ''' <summary>
    ''' Closes this form without writing anything.
    ''' </summary>
    Private Sub edit_back_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Rebuilds the history panel from scratch. The panel first goes through ClearAndDispose, then
    ''' one Histroy control is added per health_book_history row, newest fail_date first. Every
    ''' delete, status change and edit calls this again, so each call has to start from the cleared
    ''' panel rather than add to it.
    ''' </summary>
    Public Sub LoadHistory()
        ' Očisti prethodne stavke
        ClearAndDispose(flpHistory)

        ' Uzmem ID restrikcije iz prethodne forme
        Dim hbId As Integer = Me.HealthBookId
        Dim constr As String = GetConnectionString()
        Using conn As New MySql.Data.MySqlClient.MySqlConnection(constr)
            conn.Open()
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(
            "SELECT id, fail_date, comment
         FROM health_book_history
         WHERE health_book_id = @hb
         ORDER BY fail_date DESC", conn)

                cmd.Parameters.AddWithValue("@hb", hbId)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        ' Kreiraj novu kontrolu za svako stanje istorije
                        Dim hk As New Histroy()
                        ' The row id travels with the control, so OnHistoryDelete can delete
                        ' exactly this row when the control raises DeleteRequested.
                        hk.RecordId = Convert.ToInt32(rdr("id"))

                        ' Datum i komentar
                        hk.lblDate.Text = Convert.ToDateTime(rdr("fail_date")).ToString("yyyy-MM-dd")
                        ' DBNull.ToString() yields an empty string, so a NULL comment produces no
                        ' icon and empty text rather than an error.
                        Dim commentText As String = rdr("comment").ToString()

                        Dim lowered As String = commentText.ToLowerInvariant()

                        ' The order of the tests decides the icon, because the plain substrings
                        ' overlap: "invalid" contains "valid", so it is tested first. "[INVALID]
                        ' Marked as invalid." gets the spam icon. "Marked as valid." falls past
                        ' update and create and gets the checkmark. "Updated, now valid" gets the
                        ' update icon because that branch comes earlier. A comment with none of
                        ' the words leaves the control's own icon.
                        If lowered.Contains("[invalid]") OrElse lowered.Contains("invalid") Then
                            hk.picIcon.Image = My.Resources.icons8_spam_30px
                        ElseIf lowered.Contains("[update]") OrElse lowered.Contains("update") Then
                            hk.picIcon.Image = My.Resources.icons8_update_left_rotation_30px
                        ElseIf lowered.Contains("[create]") OrElse lowered.Contains("create") Then
                            hk.picIcon.Image = My.Resources.icons8_checkmark_30px
                        ElseIf lowered.Contains("[valid]") OrElse lowered.Contains("valid") Then
                            hk.picIcon.Image = My.Resources.icons8_checkmark_30px

                        End If
                        ' Tekst komentara (preskoči [invalid] deo)
                        If commentText.StartsWith("[") AndAlso commentText.Contains("]") Then
                            Dim closeIndex = commentText.IndexOf("]"c)
                            hk.komentari.Text = commentText.Substring(closeIndex + 1).Trim()
                        Else
                            hk.komentari.Text = commentText
                        End If

                        ' The handler is attached per control. Each rebuild adds new controls, and
                        ' each one gets its own subscription.
                        AddHandler hk.DeleteRequested, AddressOf OnHistoryDelete

                        ' Dodaj kontrolu u flowLayoutPanel
                        flpHistory.Controls.Add(hk)
                    End While
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' The sender is a history row (Histroy or Usercreated). Its row is deleted by RecordId only
    ''' after the user answers Yes, then the whole list is rebuilt.
    ''' </summary>
    Friend Sub OnHistoryDelete(sender As Object, e As EventArgs)
        ' hk is typed Object and RecordId is read late-bound, so any sender with a RecordId member
        ' works. A sender without it throws a MissingMemberException at run time.
        Dim hk As Object = sender
        If MessageBox.Show("Are you sure you want to delete this record??", "",
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
            Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
            Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Dim constr As String = GetConnectionString()
            Using conn As New MySqlConnection(constr)
                conn.Open()
                ' Deletes by primary key, so at most one history row is removed. The list rebuild
                ' that follows also replaces the control that raised the event.
                Using cmd As New MySqlCommand("DELETE FROM health_book_history WHERE id = @id", conn)
                    cmd.Parameters.AddWithValue("@id", hk.RecordId)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            LoadHistory()
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole row by id and refreshes only the full-name label and the two dates in
    ''' yyyy-MM-dd. The name label gets the first name alone, unlike LoadProfile1, which joins first
    ''' and last name. When no row matches, this method shows an error and closes the form.
    ''' updatebtn_Click calls it after the edit dialog returns.
    ''' </summary>
    Private Sub LoadProfile(id As Integer)
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim constr As String = GetConnectionString()

        Using conn As New MySqlConnection(constr)
            conn.Open()
            Using cmd As New MySqlCommand("SELECT * FROM health_books WHERE id=@id", conn)
                cmd.Parameters.AddWithValue("@id", id)
                Using rdr As MySqlDataReader = cmd.ExecuteReader()

                    If rdr.Read() Then
                        lblFullName.Text = rdr("first_name").ToString()
                        lblStartDate.Text = Convert.ToDateTime(rdr("start_date")).ToString("yyyy-MM-dd")
                        lblEndDate.Text = Convert.ToDateTime(rdr("end_date")).ToString("yyyy-MM-dd")

                    Else
                        MessageBox.Show("Error.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub Guna2Button8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Guna2Button2_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Gathers all data first inside one Try, then draws. If any query or image decode fails, a
    ''' message is shown and the page stays blank. Every PrintPage event reruns the queries, so a
    ''' preview followed by a print reads the database twice. The output is always one page, since
    ''' HasMorePages is set False on both exits. The layout moves down through yTop, which the row
    ''' helpers advance by ByRef.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim hbId As Integer = Me.HealthBookId

        ' Data from health_books
        Dim firstName As String = ""
        Dim lastName As String = ""
        Dim endDateText As String = "-"
        Dim startDateText As String = "-"
        Dim status As String = "-"
        Dim jmbg As String = "-"
        Dim address As String = "-"
        Dim city As String = "-"
        Dim img As Image = Nothing

        ' Latest sanitary examination data
        Dim latestExaminationId As Integer = 0
        Dim examinationDateText As String = "-"
        Dim protocolNumber As String = "-"
        Dim institutionName As String = "-"
        Dim examinationNotes As String = "-"

        ' Microbiology data
        Dim noseProtocol As String = "-"
        Dim noseResult As String = "-"
        Dim throatProtocol As String = "-"
        Dim throatResult As String = "-"
        Dim stoolCultureProtocol As String = "-"
        Dim stoolCultureResult As String = "-"
        Dim parasitesProtocol As String = "-"
        Dim parasitesResult As String = "-"

        ' Medical assessment
        Dim fitnessStatusText As String = "-"
        Dim restrictionUntilText As String = "-"
        Dim doctorName As String = "-"
        Dim doctorTitle As String = "-"
        Dim medicalNotes As String = "-"

        ' Clinical findings list:
        Dim clinicalFindings As New List(Of Tuple(Of String, String, String))()

        Dim constr As String = GetConnectionString()

        Try
            Using conn As New MySql.Data.MySqlClient.MySqlConnection(constr)
                conn.Open()

                ' Basic health book + picture
                Dim sqlHealthBook As String =
"SELECT
    first_name,
    last_name,
    jmbg,
    address,
    city,
    start_date,
    end_date,
    status,
    picture
 FROM health_books
 WHERE id = @hb
 LIMIT 1;"

                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlHealthBook, conn)
                    cmd.Parameters.AddWithValue("@hb", hbId)

                    Using rdr = cmd.ExecuteReader()
                        If rdr.Read() Then
                            firstName = rdr("first_name").ToString()
                            lastName = rdr("last_name").ToString()

                            ' Unlike the Load path, NULL dates are checked here and leave "-". The
                            ' format "dd.MM.yyyy." turns 5 March 2025 into "05.03.2025.", the dots
                            ' being literal characters.
                            If Not IsDBNull(rdr("start_date")) Then
                                startDateText =
                                Convert.ToDateTime(rdr("start_date")).ToString("dd.MM.yyyy.")
                            End If

                            If Not IsDBNull(rdr("end_date")) Then
                                endDateText =
                                Convert.ToDateTime(rdr("end_date")).ToString("dd.MM.yyyy.")
                            End If

                            ' Status goes through DbPdfText here, so a NULL or blank status prints
                            ' as "-".
                            status = DbPdfText(rdr("status"))
                            jmbg = DbPdfText(rdr("jmbg"))
                            address = DbPdfText(rdr("address"))
                            city = DbPdfText(rdr("city"))

                            If String.IsNullOrWhiteSpace(jmbg) Then
                                jmbg = "-"
                            End If

                            If String.IsNullOrWhiteSpace(address) Then
                                address = "-"
                            End If

                            If String.IsNullOrWhiteSpace(city) Then
                                city = "-"
                            End If

                            ' Copied into a Bitmap for the same stream-lifetime reason as on Load.
                            ' img outlives this Using block and is disposed after drawing.
                            If Not IsDBNull(rdr("picture")) Then
                                Dim imgData As Byte() = DirectCast(rdr("picture"), Byte())

                                Using ms As New MemoryStream(imgData)
                                    Using originalImage As Image = Image.FromStream(ms)

                                        img = New Bitmap(originalImage)

                                    End Using
                                End Using
                            End If

                        End If
                    End Using
                End Using

                ' Latest sanitary examination + microbiology + medical assessment
                Dim sqlExamination As String =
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

                    sm.nose_protocol,
                    sm.nose_result,
                    sm.throat_protocol,
                    sm.throat_result,
                    sm.stool_culture_protocol,
                    sm.stool_culture_result,
                    sm.parasites_protocol,
                    sm.parasites_result

                 FROM sanitary_examinations se

                 LEFT JOIN sanitary_microbiology sm
                    ON sm.examination_id = se.id

                 WHERE se.health_book_id = @hb

                 ORDER BY
                    se.examination_date DESC,
                    se.id DESC

                 LIMIT 1;"

                ' Picks the single latest examination: newest examination_date first and, for two
                ' on the same date, the higher id. The LEFT JOIN keeps an examination that has no
                ' microbiology row; its microbiology columns then arrive as NULL and DbPdfText
                ' prints them as "-".
                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlExamination, conn)
                    cmd.Parameters.AddWithValue("@hb", hbId)

                    Using rdr = cmd.ExecuteReader()
                        If rdr.Read() Then

                            ' Kept so the findings query can look up rows of this same
                            ' examination.
                            latestExaminationId = Convert.ToInt32(rdr("id"))

                            examinationDateText =
                            Convert.ToDateTime(rdr("examination_date")).ToString("dd.MM.yyyy.")

                            protocolNumber = DbPdfText(rdr("protocol_number"))
                            institutionName = DbPdfText(rdr("institution_name"))
                            examinationNotes = DbPdfText(rdr("notes"))

                            noseProtocol = DbPdfText(rdr("nose_protocol"))
                            noseResult = DbPdfText(rdr("nose_result"))

                            throatProtocol = DbPdfText(rdr("throat_protocol"))
                            throatResult = DbPdfText(rdr("throat_result"))

                            stoolCultureProtocol =
                            DbPdfText(rdr("stool_culture_protocol"))

                            stoolCultureResult =
                            DbPdfText(rdr("stool_culture_result"))

                            parasitesProtocol =
                            DbPdfText(rdr("parasites_protocol"))

                            parasitesResult =
                            DbPdfText(rdr("parasites_result"))

                            Dim fitnessStatus As String =
                            DbPdfText(rdr("fitness_status"))

                            ' Codes are compared upper-cased, so "fit" and "Fit" both become "Fit
                            ' for work". A NULL or blank value comes back from DbPdfText as "-",
                            ' which, like any unknown code, falls to Case Else.
                            Select Case fitnessStatus.ToUpperInvariant()

                                Case "FIT"
                                    fitnessStatusText = "Fit for work"

                                Case "TEMPORARILY_UNFIT"
                                    fitnessStatusText = "Temporarily unfit for work"

                                Case "PENDING"
                                    fitnessStatusText = "Pending"

                                Case Else
                                    fitnessStatusText = "-"

                            End Select

                            ' A NULL restriction date leaves the "-" default.
                            If Not IsDBNull(rdr("restriction_until")) Then
                                restrictionUntilText =
                                Convert.ToDateTime(rdr("restriction_until")).ToString("dd.MM.yyyy.")
                            End If

                            doctorName = DbPdfText(rdr("doctor_name"))
                            doctorTitle = DbPdfText(rdr("doctor_title"))
                            medicalNotes = DbPdfText(rdr("medical_notes"))

                        End If
                    End Using
                End Using

                ' Clinical findings for the latest examination
                If latestExaminationId > 0 Then

                    ' Runs only when an examination was found. Findings are read in id order, and
                    ' each column passes through DbPdfText, so empty notes print as "-".
                    Dim sqlFindings As String =
                    "SELECT
                        disease_or_carrier,
                        clinical_finding,
                        notes
                     FROM sanitary_clinical_findings
                     WHERE examination_id = @exam
                     ORDER BY id ASC;"

                    Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlFindings, conn)
                        cmd.Parameters.AddWithValue("@exam", latestExaminationId)

                        Using rdr = cmd.ExecuteReader()
                            While rdr.Read()
                                clinicalFindings.Add(New Tuple(Of String, String, String)(
                                DbPdfText(rdr("disease_or_carrier")),
                                DbPdfText(rdr("clinical_finding")),
                                DbPdfText(rdr("notes"))
                            ))
                            End While
                        End Using
                    End Using
                End If

            End Using

        Catch ex As Exception
            ' The catch covers connecting, all three queries and decoding the photo. A failure in
            ' any of them ends the page here, before anything is drawn.
            MessageBox.Show(
                "Error loading print data:" &
                Environment.NewLine &
                ex.Message,
                "Print Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )

            e.HasMorePages = False
            Return
        End Try

        ' Printing
        Using newFont As New Font("Arial", 18, FontStyle.Bold),
          captionFont As New Font("Arial", 14, FontStyle.Bold),
          boldFont1 As New Font("Arial", 11, FontStyle.Bold),
          textFont As New Font("Arial", 9, FontStyle.Regular),
          boldFont As New Font("Arial", 9, FontStyle.Bold),
          smallFont As New Font("Arial", 8, FontStyle.Regular),
          boldFontTitle As New Font("Arial", 12, FontStyle.Bold)

            ' All coordinates come from MarginBounds, which PrintPageEventArgs gives in hundredths
            ' of an inch. Example: a Letter page 850 wide with 1-inch margins gives xLeft 100 and
            ' pageWidth 650. Every centred item below uses x = xLeft + (pageWidth - itemWidth) /
            ' 2.
            Dim g = e.Graphics
            Dim xLeft As Integer = e.MarginBounds.Left
            Dim pageWidth As Integer = e.MarginBounds.Width
            Dim xRight As Integer = e.MarginBounds.Right
            Dim yTop As Integer = e.MarginBounds.Top

            ' Company logo and name
            Dim company = GetCompanySettings(Module1.LoggedInUserID)
            Dim CompanyName As String = company.Item1
            Dim logo As Byte() = company.Item2

            ' The logo is drawn into a fixed 50×50 box whatever its aspect ratio. The company name
            ' starts 65 units right of the margin, past that box.
            Dim imageSize As Integer = 50
            Dim logoWidth As Integer = 50

            If logo IsNot Nothing Then
                Using ms As New MemoryStream(logo)
                    Using img2 As Image = Image.FromStream(ms)
                        g.DrawImage(img2, New Rectangle(xLeft, yTop, logoWidth, imageSize))
                    End Using
                End Using
            End If
            g.DrawString(CompanyName, boldFontTitle, Brushes.Black, xLeft + 65, yTop + 15)
            ' yTop moves down 65 whether or not a logo was drawn, so the title's position does not
            ' depend on the logo.
            yTop += 65

            ' Title of the document
            Dim title As String = "SANITARY EXAMINATION RECORD"
            Dim titleSize = g.MeasureString(title, newFont)
            ' Example: with pageWidth 650 and a title measuring 400, x = 100 + (650 - 400) / 2 =
            ' 225.
            g.DrawString(title, newFont, Brushes.Black, xLeft + (pageWidth - titleSize.Width) / 2, yTop)
            ' MeasureString returns a Single height; it is rounded with CInt and 10 units of
            ' spacing are added.
            yTop += CInt(titleSize.Height) + 10

            ' Name Surname
            Dim nameLine As String = firstName & " " & lastName

            Dim nameLineSize = g.MeasureString(nameLine, captionFont)
            g.DrawString(nameLine, captionFont, Brushes.Black, xLeft + (pageWidth - nameLineSize.Width) / 2, yTop)
            yTop += CInt(nameLineSize.Height) + 8

            ' Picture of employee
            If img IsNot Nothing Then
                Dim imgWidth As Integer = 80
                Dim imgHeight As Integer = 80
                ' Integer division centres the 80×80 photo. With pageWidth 650, (650 - 80) \ 2 =
                ' 285, so imgX = 385 when xLeft is 100. Without a photo no space is reserved.
                Dim imgX As Integer = xLeft + (pageWidth - imgWidth) \ 2
                g.DrawImage(img, New Rectangle(imgX, yTop, imgWidth, imgHeight))
                yTop += imgHeight + 12
            End If

            ' Basic Health Book Details Section
            PrintSectionTitle(g, "HEALTH BOOK DETAILS", boldFont1, xLeft, pageWidth, yTop)
            yTop += 22
            ' Each detail row adds exactly 25 to yTop through its ByRef parameter, so these three
            ' rows move the cursor 75.
            PrintDetailRow(g, "Valid from:", startDateText, boldFont, textFont, xLeft, pageWidth, yTop)
            PrintDetailRow(g, "Valid until:", endDateText, boldFont, textFont, xLeft, pageWidth, yTop)
            PrintDetailRow(g, "Status:", status, boldFont, textFont, xLeft, pageWidth, yTop)

            ' The three personal rows are added only when the print prompt was answered Yes;
            ' otherwise the section ends after Status.
            If _includeSensitivePrintData Then
                PrintDetailRow(g, "JMBG:", jmbg, boldFont, textFont, xLeft, pageWidth, yTop)
                PrintDetailRow(g, "Address:", address, boldFont, textFont, xLeft, pageWidth, yTop)
                PrintDetailRow(g, "City:", city, boldFont, textFont, xLeft, pageWidth, yTop)
            End If

            yTop += 10

            ' Sanitary examination section
            If latestExaminationId <= 0 Then

                g.DrawString(
                "No sanitary examination data recorded.",
                textFont,
                Brushes.Black,
                xLeft,
                yTop
            )

                yTop += 30

            Else

                PrintSectionTitle(g, "SANITARY EXAMINATION", boldFont1, xLeft, pageWidth, yTop)
                yTop += 22

                PrintDetailRow(
                g,
                "Examination Date:",
                examinationDateText,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Protocol No.:",
                protocolNumber,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Institution:",
                institutionName,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Notes:",
                examinationNotes,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                yTop += 10

                ' Microbiological examination
                PrintSectionTitle(
                g,
                "MICROBIOLOGICAL EXAMINATION",
                boldFont1,
                xLeft,
                pageWidth,
                yTop
            )

                yTop += 22

                ' The header and the rows use the same 40/27/33 percent column split, so their
                ' cell borders line up. Header rows are 26 units high and data rows 28.
                PrintTableHeader3(
                g,
                "Examination",
                "Protocol No.",
                "Result",
                boldFont,
                xLeft,
                pageWidth,
                yTop
            )

                ' These four rows are always printed, one per test, whatever the query returned;
                ' missing values print as "-".
                PrintTableRow3(
                g,
                "Nose swab",
                noseProtocol,
                noseResult,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintTableRow3(
                g,
                "Throat swab",
                throatProtocol,
                throatResult,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintTableRow3(
                g,
                "Stool culture",
                stoolCultureProtocol,
                stoolCultureResult,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintTableRow3(
                g,
                "Stool parasites",
                parasitesProtocol,
                parasitesResult,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                yTop += 10

                ' Clinical findings of the latest examination
                PrintSectionTitle(
                g,
                "CLINICAL FINDINGS",
                boldFont1,
                xLeft,
                pageWidth,
                yTop
            )

                yTop += 22

                PrintTableHeader3(
                g,
                "Disease / Carrier",
                "Clinical Finding",
                "Notes",
                boldFont,
                xLeft,
                pageWidth,
                yTop
            )

                ' An examination without findings still prints one row, so the table never shows a
                ' bare header.
                If clinicalFindings.Count = 0 Then

                    PrintTableRow3(
                    g,
                    "No clinical findings recorded.",
                    "",
                    "",
                    textFont,
                    xLeft,
                    pageWidth,
                    yTop
                )

                Else

                    For Each finding In clinicalFindings

                        PrintTableRow3(
                        g,
                        finding.Item1,
                        finding.Item2,
                        finding.Item3,
                        textFont,
                        xLeft,
                        pageWidth,
                        yTop
                    )

                    Next

                End If

                yTop += 10

                ' Medical assessment
                PrintSectionTitle(
                g,
                "MEDICAL ASSESSMENT",
                boldFont1,
                xLeft,
                pageWidth,
                yTop
            )

                yTop += 22

                PrintDetailRow(
                g,
                "Fitness Status:",
                fitnessStatusText,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Restricted Until:",
                restrictionUntilText,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Doctor / Examiner:",
                doctorName,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Specialization:",
                doctorTitle,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

                PrintDetailRow(
                g,
                "Medical Notes:",
                medicalNotes,
                boldFont,
                textFont,
                xLeft,
                pageWidth,
                yTop
            )

            End If

            ' The signature block follows the content at the current yTop. MeasureString sizes
            ' both lines of the string, so the block's left edge is placed to centre its wider
            ' line.
            yTop += 20

            ' Footer section
            Dim footer = "_______________________________" &
                     Environment.NewLine &
                     "Signature of the responsible person"

            Dim footerSize = g.MeasureString(footer, textFont)
            g.DrawString(
            footer,
            textFont,
            Brushes.Black,
            xLeft + (pageWidth - footerSize.Width) / 2,
            yTop
        )

            Dim footer1 = "Copyright (c) 2025-2026 Dravevex IT Solutions"
            Dim footer2 = "www.dravevex.example"
            Dim footerSize1 = g.MeasureString(footer1, smallFont)
            Dim footerSize12 = g.MeasureString(footer2, smallFont)

            ' The two small footer lines are anchored to the bottom margin, 30 and 16 units above
            ' it, independent of yTop.
            Dim bottomY = e.MarginBounds.Bottom - 30
            g.DrawString(footer1, smallFont, Brushes.Black, xLeft + (pageWidth - footerSize1.Width) / 2, bottomY)
            g.DrawString(footer2, smallFont, Brushes.Black, xLeft + (pageWidth - footerSize12.Width) / 2, bottomY + 14)

        End Using

        ' Releases the photo Bitmap copied during the data phase.
        If img IsNot Nothing Then
            img.Dispose()
            img = Nothing
        End If

        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Draws the heading at (left, y) and leaves y unchanged despite the ByRef parameter, so
    ''' callers step yTop themselves.
    ''' </summary>
    Private Sub PrintSectionTitle(g As Graphics, text As String, font As Font, left As Integer, pageWidth As Integer, ByRef y As Integer)
        Dim size = g.MeasureString(text, font)
        g.DrawString(text, font, Brushes.Black, left, y)
    End Sub
    ''' <summary>
    ''' Draws a two-cell row: a shaded label cell taking 30 percent of the width and a bordered
    ''' value cell taking the rest. It then moves y down by the 25-unit row height. Example:
    ''' pageWidth 650 gives a label width of 195 and a value width of 455. Text is laid out in a box
    ''' inset 5 units, so it wraps inside the cell and anything taller than the box is clipped.
    ''' </summary>
    Private Sub PrintDetailRow(g As Graphics,
                           labelText As String,
                           valueText As String,
                           labelFont As Font,
                           valueFont As Font,
                           left As Integer,
                           pageWidth As Integer,
                           ByRef y As Integer)

        Dim rowHeight As Integer = 25
        Dim labelWidth As Integer = CInt(pageWidth * 0.3)
        Dim valueWidth As Integer = pageWidth - labelWidth

        Dim labelRect As New Rectangle(left, y, labelWidth, rowHeight)
        Dim valueRect As New Rectangle(left + labelWidth, y, valueWidth, rowHeight)

        g.FillRectangle(Brushes.Gainsboro, labelRect)
        g.DrawRectangle(Pens.Gray, labelRect)
        g.DrawRectangle(Pens.Gray, valueRect)

        g.DrawString(
        labelText,
        labelFont,
        Brushes.Black,
        New RectangleF(labelRect.X + 5, labelRect.Y + 5, labelRect.Width - 10, labelRect.Height - 5)
    )

        g.DrawString(
        valueText,
        valueFont,
        Brushes.Black,
        New RectangleF(valueRect.X + 5, valueRect.Y + 5, valueRect.Width - 10, valueRect.Height - 5)
    )

        y += rowHeight
    End Sub
    ''' <summary>
    ''' Uses the same column arithmetic as PrintTableRow3, so a header lines up with the rows
    ''' beneath it. Example: pageWidth 650 gives 260, then CInt(175.5) = 176 (CInt rounds halves to
    ''' even), then 650 - 260 - 176 = 214. The third width is the remainder, so the three always add
    ''' up to pageWidth. Titles are centred both ways with a StringFormat, which is disposed once
    ''' drawing is done.
    ''' </summary>
    Private Sub PrintTableHeader3(g As Graphics,
                              column1 As String,
                              column2 As String,
                              column3 As String,
                              font As Font,
                              left As Integer,
                              pageWidth As Integer,
                              ByRef y As Integer)

        Dim rowHeight As Integer = 26
        Dim col1Width As Integer = CInt(pageWidth * 0.4)
        Dim col2Width As Integer = CInt(pageWidth * 0.27)
        Dim col3Width As Integer = pageWidth - col1Width - col2Width

        Dim rect1 As New Rectangle(left, y, col1Width, rowHeight)
        Dim rect2 As New Rectangle(left + col1Width, y, col2Width, rowHeight)
        Dim rect3 As New Rectangle(left + col1Width + col2Width, y, col3Width, rowHeight)

        g.FillRectangle(Brushes.Gainsboro, rect1)
        g.FillRectangle(Brushes.Gainsboro, rect2)
        g.FillRectangle(Brushes.Gainsboro, rect3)

        g.DrawRectangle(Pens.Gray, rect1)
        g.DrawRectangle(Pens.Gray, rect2)
        g.DrawRectangle(Pens.Gray, rect3)

        Dim format As New StringFormat()
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        g.DrawString(column1, font, Brushes.Black, rect1, format)
        g.DrawString(column2, font, Brushes.Black, rect2, format)
        g.DrawString(column3, font, Brushes.Black, rect3, format)

        format.Dispose()

        y += rowHeight
    End Sub
    ''' <summary>
    ''' Draws one unshaded three-cell row 28 units high and advances y by that height. Text boxes
    ''' are inset 4 units at the sides and 5 at the top, so long values wrap within their column and
    ''' are clipped at the cell bottom.
    ''' </summary>
    Private Sub PrintTableRow3(g As Graphics,
                           column1 As String,
                           column2 As String,
                           column3 As String,
                           font As Font,
                           left As Integer,
                           pageWidth As Integer,
                           ByRef y As Integer)

        Dim rowHeight As Integer = 28
        Dim col1Width As Integer = CInt(pageWidth * 0.4)
        Dim col2Width As Integer = CInt(pageWidth * 0.27)
        Dim col3Width As Integer = pageWidth - col1Width - col2Width

        Dim rect1 As New Rectangle(left, y, col1Width, rowHeight)
        Dim rect2 As New Rectangle(left + col1Width, y, col2Width, rowHeight)
        Dim rect3 As New Rectangle(left + col1Width + col2Width, y, col3Width, rowHeight)

        g.DrawRectangle(Pens.Gray, rect1)
        g.DrawRectangle(Pens.Gray, rect2)
        g.DrawRectangle(Pens.Gray, rect3)

        g.DrawString(
        column1,
        font,
        Brushes.Black,
        New RectangleF(rect1.X + 4, rect1.Y + 5, rect1.Width - 8, rect1.Height - 5)
    )

        g.DrawString(
        column2,
        font,
        Brushes.Black,
        New RectangleF(rect2.X + 4, rect2.Y + 5, rect2.Width - 8, rect2.Height - 5)
    )

        g.DrawString(
        column3,
        font,
        Brushes.Black,
        New RectangleF(rect3.X + 4, rect3.Y + 5, rect3.Width - 8, rect3.Height - 5)
    )

        y += rowHeight
    End Sub

    ''' <summary>
    ''' Marks the book Valid inside one transaction. The end_date is read with FOR UPDATE, which
    ''' holds a row lock for the transaction. A missing book, or an expiry before today, rolls back.
    ''' The history row is written first and the status update second; if the update touches no row,
    ''' the rollback removes the history row too, so history never records a change that was not
    ''' applied. On success the history list and a Dashboard owner are refreshed.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs)
        If HealthBookId <= 0 Then
            MessageBox.Show(If(My.Settings.Language = "sr",
                           "Unknown sanitary book ID.",
                           "Unknown sanitary book ID."),
                        "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim constr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(constr)
                conn.Open()
                Using tran = conn.BeginTransaction()
                    ' 1) Check expiration (end_date from DB)
                    Dim expDate As Date
                    ' ExecuteScalar gives Nothing when no row matches and DBNull when end_date is
                    ' NULL; both are treated as not found.
                    Using cmdGet As New MySqlCommand("SELECT end_date FROM health_books WHERE id=@hb FOR UPDATE;", conn, tran)
                        cmdGet.Parameters.AddWithValue("@hb", HealthBookId)
                        Dim obj = cmdGet.ExecuteScalar()
                        If obj Is Nothing OrElse obj Is DBNull.Value Then
                            tran.Rollback()
                            MessageBox.Show(If(My.Settings.Language = "sr",
                                               "Health book not found.",
                                               "Health book not found."),
                                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                        ' Only the date part is compared later, so a book whose end_date is today
                        ' can still be marked Valid.
                        expDate = Convert.ToDateTime(obj)
                    End Using

                    ' If it has expired → do not allow the status to be changed to Valid.
                    If expDate.Date < Date.Today Then
                        tran.Rollback()
                        MessageBox.Show(If(My.Settings.Language = "sr",
                                           "The health book is expired and cannot be marked as valid. (Renew/extend first.)",
                                           "The health book is expired and cannot be marked as valid. (Renew/extend first.)"),
                                        If(My.Settings.Language = "sr", "Expired", "Expired"),
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If

                    ' 2) Write to the history: "Marked as valid"
                    Using ins As New MySqlCommand(
                    "INSERT INTO health_book_history (health_book_id, fail_date, comment)
         VALUES (@hb, @dt, @cm);", conn, tran)
                        ins.Parameters.AddWithValue("@hb", HealthBookId)
                        ' The date is passed as a yyyy-MM-dd string, which MySQL converts to a
                        ' DATE value.
                        ins.Parameters.AddWithValue("@dt", Date.Now.ToString("yyyy-MM-dd"))
                        ins.Parameters.AddWithValue("@cm", If(My.Settings.Language = "sr",
                                                             "Marked as valid.",
                                                             "Marked as valid."))
                        ins.ExecuteNonQuery()
                    End Using

                    ' 3) Change main status only if it has not expired
                    Using up As New MySqlCommand(
                    "UPDATE health_books
            SET status = 'Valid', comment = ''
          WHERE id = @hb AND end_date >= CURDATE();", conn, tran)
                        ' The end_date >= CURDATE() condition repeats the expiry test with the
                        ' server's date inside the statement, so the server's clock, not the
                        ' client's, makes the final decision.
                        up.Parameters.AddWithValue("@hb", HealthBookId)
                        Dim affected = up.ExecuteNonQuery()
                        If affected = 0 Then
                            ' perhaps it remained from before, or it was expired in the meantime
                            tran.Rollback()
                            MessageBox.Show(If(My.Settings.Language = "sr",
                                               "Update not applied because the health book expired in the meantime.",
                                               "Update not applied because the health book expired in the meantime."),
                                            "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return
                        End If
                    End Using

                    tran.Commit()
                End Using
            End Using

            ' 4) Refresh UI
            MessageBox.Show(If(My.Settings.Language = "sr",
                           "The sanitary book is now marked as ""Valid"" and recorded in history.",
                           "The sanitary book is now marked as ""Valid"" and recorded in history."),
                        If(My.Settings.Language = "sr", "Success", "Success"),
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The refresh goes through LoadHistory and, for a Dashboard owner, its LoadEmployees.
            ' The labels are not re-queried here, unlike in MakeAsPositiveToolStripMenuItem_Click.
            LoadHistory()


            ' The TypeOf test skips the refresh when the form has no owner or an owner of another
            ' type.
            If TypeOf Me.Owner Is Dashboard Then
                DirectCast(Me.Owner, Dashboard).LoadEmployees()
            End If

        Catch ex As MySqlException
            MessageBox.Show("SQL error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Unexpected error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Shows the preview and prints when it returns OK, without asking about sensitive data, so
    ''' _includeSensitivePrintData keeps its previous value. The preview itself raises PrintPage, so
    ''' the data is read once for the preview and again for the printer.
    ''' </summary>
    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs)
        PrintPreviewDialog1.Document = PrintDocument1
        If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
    ''' <summary>
    ''' Writes the same record as the printed page into an A4 PDF with 45-point margins, creating or
    ''' overwriting filePath. The header and title are added before the database is read. Any
    ''' exception propagates to the caller, which reports it. includeSensitiveData alone decides
    ''' whether JMBG, address and city appear. The sections follow the same order as on the printed
    ''' page.
    ''' </summary>
    Private Sub ExportToPdf(filePath As String, Optional includeSensitiveData As Boolean = False)
        Dim doc As New iTextSharp.text.Document(PageSize.A4, 45, 45, 45, 45)

        Using fs As New FileStream(filePath, FileMode.Create)
            Dim writer = PdfWriter.GetInstance(doc, fs)
            doc.Open()

            Dim titleFont = FontFactory.GetFont("Helvetica", 20, iTextSharp.text.Font.BOLD)
            Dim sectionFont = FontFactory.GetFont("Helvetica", 13, iTextSharp.text.Font.BOLD)
            Dim normalFont = FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL)
            Dim boldFont = FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD)
            Dim smallFont = FontFactory.GetFont("Helvetica", 9, iTextSharp.text.Font.NORMAL)

            Dim company = GetCompanySettings(Module1.LoggedInUserID)
            Dim CompanyName As String = company.Item1
            Dim logoBytes As Byte() = company.Item2

            ' Two borderless cells in a 1:4 width ratio give the logo column 20 percent of the
            ' page width and the company name 80 percent. Without a logo, an empty cell keeps the
            ' name in the second column.
            Dim headerTable As New PdfPTable(2)
            headerTable.WidthPercentage = 100
            headerTable.SetWidths(New Single() {1, 4})

            If logoBytes IsNot Nothing Then
                Dim logo As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(logoBytes)
                ' ScaleToFit keeps the aspect ratio inside a 60×60-point box.
                logo.ScaleToFit(60, 60)

                Dim logoCell As New PdfPCell(logo)
                logoCell.Border = 0
                logoCell.VerticalAlignment = Element.ALIGN_MIDDLE
                headerTable.AddCell(logoCell)
            Else
                Dim emptyCell As New PdfPCell(New Phrase(""))
                emptyCell.Border = 0
                headerTable.AddCell(emptyCell)
            End If

            ' The company name cell is borderless and vertically centred to match the logo cell;
            ' an empty name leaves it blank.
            Dim companyCell As New PdfPCell(New Phrase(CompanyName, FontFactory.GetFont("Helvetica", 14, iTextSharp.text.Font.BOLD)))
            companyCell.Border = 0
            companyCell.VerticalAlignment = Element.ALIGN_MIDDLE
            companyCell.HorizontalAlignment = Element.ALIGN_LEFT
            headerTable.AddCell(companyCell)

            doc.Add(headerTable)

            Dim title As New Paragraph("SANITARY EXAMINATION RECORD", titleFont)
            title.Alignment = Element.ALIGN_CENTER
            title.SpacingBefore = 10
            title.SpacingAfter = 15
            doc.Add(title)

            ' Photo bytes are kept raw here; iTextSharp decodes them later, when the image is
            ' added.
            Dim imgData As Byte() = Nothing

            Dim employeeName As String = ""
            Dim startDateText As String = ""
            Dim endDateText As String = ""
            Dim statusText As String = ""
            Dim jmbgText As String = "-"
            Dim addressText As String = "-"
            Dim cityText As String = "-"

            Dim examId As Integer = 0
            Dim examDateText As String = "-"
            Dim protocolText As String = "-"
            Dim institutionText As String = "-"
            Dim notesText As String = "-"

            Dim noseProtocol As String = "-"
            Dim noseResult As String = "-"
            Dim throatProtocol As String = "-"
            Dim throatResult As String = "-"
            Dim stoolCultureProtocol As String = "-"
            Dim stoolCultureResult As String = "-"
            Dim parasitesProtocol As String = "-"
            Dim parasitesResult As String = "-"

            Dim fitnessStatusText As String = "-"
            Dim restrictionText As String = "-"
            Dim doctorName As String = "-"
            Dim doctorTitle As String = "-"
            Dim medicalNotes As String = "-"

            Dim findings As New List(Of Tuple(Of String, String, String))

            Dim constr As String = GetConnectionString()

            Using conn As New MySqlConnection(constr)
                conn.Open()

                Dim healthCmd As String =
"SELECT
    first_name,
    last_name,
    jmbg,
    address,
    city,
    start_date,
    end_date,
    status,
    picture
 FROM health_books
 WHERE id = @id
 LIMIT 1;"

                Using cmd As New MySqlCommand(healthCmd, conn)
                    cmd.Parameters.AddWithValue("@id", HealthBookId)

                    Using rdr = cmd.ExecuteReader()
                        If rdr.Read() Then
                            ' These two dates are converted without a DBNull check, so start_date
                            ' and end_date must be set. Status is taken with ToString, so NULL
                            ' gives an empty cell rather than "-".
                            employeeName = rdr("first_name").ToString() & " " & rdr("last_name").ToString()
                            startDateText = Convert.ToDateTime(rdr("start_date")).ToString("dd.MM.yyyy.")
                            endDateText = Convert.ToDateTime(rdr("end_date")).ToString("dd.MM.yyyy.")
                            statusText = rdr("status").ToString()

                            jmbgText = DbPdfText(rdr("jmbg"))
                            addressText = DbPdfText(rdr("address"))
                            cityText = DbPdfText(rdr("city"))

                            If String.IsNullOrWhiteSpace(jmbgText) Then jmbgText = "-"
                            If String.IsNullOrWhiteSpace(addressText) Then addressText = "-"
                            If String.IsNullOrWhiteSpace(cityText) Then cityText = "-"

                            If Not IsDBNull(rdr("picture")) Then
                                imgData = DirectCast(rdr("picture"), Byte())
                            End If
                        End If
                    End Using
                End Using

                Dim examinationCmd As String =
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

                    sm.nose_protocol,
                    sm.nose_result,

                    sm.throat_protocol,
                    sm.throat_result,

                    sm.stool_culture_protocol,
                    sm.stool_culture_result,

                    sm.parasites_protocol,
                    sm.parasites_result

                 FROM sanitary_examinations se

                 LEFT JOIN sanitary_microbiology sm
                    ON sm.examination_id = se.id

                 WHERE se.health_book_id = @hb

                 ORDER BY
                    se.examination_date DESC,
                    se.id DESC

                 LIMIT 1;"

                ' Same latest-examination query as the printed page: newest examination_date
                ' first, ties broken by the higher id, and a LEFT JOIN that keeps an examination
                ' without microbiology data.
                Using cmd As New MySqlCommand(examinationCmd, conn)
                    cmd.Parameters.AddWithValue("@hb", HealthBookId)

                    Using rdr = cmd.ExecuteReader()
                        If rdr.Read() Then
                            examId = Convert.ToInt32(rdr("id"))
                            examDateText = Convert.ToDateTime(rdr("examination_date")).ToString("dd.MM.yyyy.")
                            protocolText = DbPdfText(rdr("protocol_number"))
                            institutionText = DbPdfText(rdr("institution_name"))
                            notesText = DbPdfText(rdr("notes"))

                            noseProtocol = DbPdfText(rdr("nose_protocol"))
                            noseResult = DbPdfText(rdr("nose_result"))
                            throatProtocol = DbPdfText(rdr("throat_protocol"))
                            throatResult = DbPdfText(rdr("throat_result"))
                            stoolCultureProtocol = DbPdfText(rdr("stool_culture_protocol"))
                            stoolCultureResult = DbPdfText(rdr("stool_culture_result"))
                            parasitesProtocol = DbPdfText(rdr("parasites_protocol"))
                            parasitesResult = DbPdfText(rdr("parasites_result"))

                            Dim fitnessStatus As String = DbPdfText(rdr("fitness_status"))

                            Select Case fitnessStatus.ToUpperInvariant()
                                Case "FIT"
                                    fitnessStatusText = "Fit for work"
                                Case "TEMPORARILY_UNFIT"
                                    fitnessStatusText = "Temporarily unfit for work"
                                Case "PENDING"
                                    fitnessStatusText = "Pending"
                                Case Else
                                    fitnessStatusText = "-"
                            End Select

                            If Not IsDBNull(rdr("restriction_until")) Then
                                restrictionText = Convert.ToDateTime(rdr("restriction_until")).ToString("dd.MM.yyyy.")
                            End If

                            doctorName = DbPdfText(rdr("doctor_name"))
                            doctorTitle = DbPdfText(rdr("doctor_title"))
                            medicalNotes = DbPdfText(rdr("medical_notes"))
                        End If
                    End Using
                End Using

                ' examId stays 0 when no examination exists. That both skips this query and
                ' selects the short "no data" paragraph below.
                If examId > 0 Then
                    Dim findingCmd As String =
                    "SELECT
                        disease_or_carrier,
                        clinical_finding,
                        notes
                     FROM sanitary_clinical_findings
                     WHERE examination_id = @exam
                     ORDER BY id ASC;"

                    Using cmd As New MySqlCommand(findingCmd, conn)
                        cmd.Parameters.AddWithValue("@exam", examId)

                        Using rdr = cmd.ExecuteReader()
                            While rdr.Read()
                                findings.Add(New Tuple(Of String, String, String)(
                                DbPdfText(rdr("disease_or_carrier")),
                                DbPdfText(rdr("clinical_finding")),
                                DbPdfText(rdr("notes"))
                            ))
                            End While
                        End Using
                    End Using
                End If
            End Using

            ' With no matching book row, employeeName is still "" and an empty centred paragraph
            ' is added.
            Dim nameParagraph As New Paragraph(employeeName, FontFactory.GetFont("Helvetica", 16, iTextSharp.text.Font.BOLD))
            nameParagraph.Alignment = Element.ALIGN_CENTER
            nameParagraph.SpacingAfter = 10
            doc.Add(nameParagraph)

            If imgData IsNot Nothing Then
                Using ms As New MemoryStream(imgData)
                    ' ToArray copies the bytes already held, and GetInstance detects the image
                    ' format from those bytes.
                    Dim empImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ms.ToArray())
                    empImage.ScaleToFit(100, 100)
                    empImage.Alignment = Element.ALIGN_CENTER
                    empImage.SpacingAfter = 15
                    doc.Add(empImage)
                End Using
            End If

            Dim detailsTitle As New Paragraph("Health Book Details", sectionFont)
            detailsTitle.SpacingBefore = 5
            detailsTitle.SpacingAfter = 6
            doc.Add(detailsTitle)

            Dim detailsTable As New PdfPTable(2)
            detailsTable.WidthPercentage = 100
            ' A width ratio of 1.4 : 3.6 gives the label column 28 percent and the value column 72
            ' percent.
            detailsTable.SetWidths(New Single() {1.4F, 3.6F})
            detailsTable.SpacingAfter = 15

            AddPdfDetailRow(detailsTable, "Valid from:", startDateText, boldFont, normalFont)
            AddPdfDetailRow(detailsTable, "Valid until:", endDateText, boldFont, normalFont)
            AddPdfDetailRow(detailsTable, "Status:", statusText, boldFont, normalFont)

            If includeSensitiveData Then
                AddPdfDetailRow(detailsTable, "JMBG:", jmbgText, boldFont, normalFont)
                AddPdfDetailRow(detailsTable, "Address:", addressText, boldFont, normalFont)
                AddPdfDetailRow(detailsTable, "City:", cityText, boldFont, normalFont)
            End If

            doc.Add(detailsTable)

            ' Without an examination, one paragraph replaces all four examination sections, as on
            ' the printed page.
            If examId <= 0 Then
                Dim emptyText As New Paragraph("No sanitary examination data recorded.", normalFont)
                emptyText.SpacingAfter = 15
                doc.Add(emptyText)
            Else


                Dim sanitaryTitle As New Paragraph("SANITARY EXAMINATION", sectionFont)
                sanitaryTitle.SpacingBefore = 5
                sanitaryTitle.SpacingAfter = 7
                doc.Add(sanitaryTitle)

                Dim sanitaryDetailsTable As New PdfPTable(2)
                sanitaryDetailsTable.WidthPercentage = 100
                sanitaryDetailsTable.SetWidths(New Single() {1.4F, 3.6F})
                sanitaryDetailsTable.SpacingAfter = 15

                AddPdfDetailRow(sanitaryDetailsTable, "Examination Date:", examDateText, boldFont, normalFont)
                AddPdfDetailRow(sanitaryDetailsTable, "Protocol No.:", protocolText, boldFont, normalFont)
                AddPdfDetailRow(sanitaryDetailsTable, "Institution:", institutionText, boldFont, normalFont)
                AddPdfDetailRow(sanitaryDetailsTable, "Notes:", notesText, boldFont, normalFont)

                doc.Add(sanitaryDetailsTable)

                Dim microbiologyTitle As New Paragraph("MICROBIOLOGICAL EXAMINATION", sectionFont)
                microbiologyTitle.SpacingBefore = 5
                microbiologyTitle.SpacingAfter = 7
                doc.Add(microbiologyTitle)

                Dim microbiologyTable As New PdfPTable(3)
                microbiologyTable.WidthPercentage = 100
                ' Relative widths 2.3 : 1.4 : 1.5 sum to 5.2, so the columns take about 44, 27 and
                ' 29 percent of the table.
                microbiologyTable.SetWidths(New Single() {2.3F, 1.4F, 1.5F})
                microbiologyTable.SpacingAfter = 15

                AddPdfHeaderCell(microbiologyTable, "Examination", boldFont)
                AddPdfHeaderCell(microbiologyTable, "Protocol No.", boldFont)
                AddPdfHeaderCell(microbiologyTable, "Result", boldFont)

                AddPdfTableRow(microbiologyTable, "Nose swab", noseProtocol, noseResult, normalFont)
                AddPdfTableRow(microbiologyTable, "Throat swab", throatProtocol, throatResult, normalFont)
                AddPdfTableRow(microbiologyTable, "Stool culture", stoolCultureProtocol, stoolCultureResult, normalFont)
                AddPdfTableRow(microbiologyTable, "Stool parasites", parasitesProtocol, parasitesResult, normalFont)

                doc.Add(microbiologyTable)

                Dim findingsTitle As New Paragraph("CLINICAL FINDINGS", sectionFont)
                findingsTitle.SpacingBefore = 5
                findingsTitle.SpacingAfter = 7
                doc.Add(findingsTitle)

                Dim findingsTable As New PdfPTable(3)
                findingsTable.WidthPercentage = 100
                ' Widths 2.2 : 1.6 : 2.2 sum to 6, giving roughly 37, 27 and 37 percent.
                findingsTable.SetWidths(New Single() {2.2F, 1.6F, 2.2F})
                findingsTable.SpacingAfter = 15

                AddPdfHeaderCell(findingsTable, "Disease / Carrier", boldFont)
                AddPdfHeaderCell(findingsTable, "Clinical Finding", boldFont)
                AddPdfHeaderCell(findingsTable, "Notes", boldFont)

                If findings.Count = 0 Then
                    Dim noFindingsCell As New PdfPCell(New Phrase("No clinical findings recorded.", normalFont))
                    ' A PdfPTable renders only complete rows, so the placeholder spans all three
                    ' columns to fill its row on its own.
                    noFindingsCell.Colspan = 3
                    noFindingsCell.Padding = 6
                    findingsTable.AddCell(noFindingsCell)
                Else
                    For Each finding In findings
                        AddPdfTableRow(findingsTable, finding.Item1, finding.Item2, finding.Item3, normalFont)
                    Next
                End If

                doc.Add(findingsTable)

                Dim medicalTitle As New Paragraph("MEDICAL ASSESSMENT", sectionFont)
                medicalTitle.SpacingBefore = 5
                medicalTitle.SpacingAfter = 7
                doc.Add(medicalTitle)

                Dim medicalTable As New PdfPTable(2)
                medicalTable.WidthPercentage = 100
                ' Widths 1.6 : 3.4 give 32 and 68 percent, a wider label column than in the
                ' details table.
                medicalTable.SetWidths(New Single() {1.6F, 3.4F})
                medicalTable.SpacingAfter = 20

                AddPdfDetailRow(medicalTable, "Fitness Status:", fitnessStatusText, boldFont, normalFont)
                AddPdfDetailRow(medicalTable, "Restricted Until:", restrictionText, boldFont, normalFont)
                AddPdfDetailRow(medicalTable, "Doctor / Examiner:", doctorName, boldFont, normalFont)
                AddPdfDetailRow(medicalTable, "Specialization:", doctorTitle, boldFont, normalFont)
                AddPdfDetailRow(medicalTable, "Medical Notes:", medicalNotes, boldFont, normalFont)

                doc.Add(medicalTable)
            End If

            ' vbLf breaks lines inside a single Paragraph; the leading one puts a blank line above
            ' the signature rule.
            Dim footer As New Paragraph(vbLf & "_______________________________" &
                        vbLf & "Signature of the responsible person", normalFont)
            footer.Alignment = Element.ALIGN_CENTER
            footer.SpacingBefore = 15
            footer.SpacingAfter = 20
            doc.Add(footer)

            Dim footerFont As New Paragraph("Copyright (c) 2025-2026 Dravevex IT Solutions" & vbLf &
                        "www.dravevex.example", smallFont)
            footerFont.Alignment = Element.ALIGN_CENTER
            doc.Add(footerFont)

            ' Close writes the end of the PDF. It has to run before the FileStream is disposed at
            ' End Using, or the file is left incomplete.
            doc.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Normalises a database value for output: Nothing, DBNull, empty and whitespace-only all
    ''' become "-", and anything else is converted with ToString and trimmed. Examples: "  A12 "
    ''' gives "A12", "   " gives "-", and an integer 0 gives "0".
    ''' </summary>
    Private Function DbPdfText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return "-"
        End If

        Dim text = value.ToString().Trim()

        If text = "" Then
            Return "-"
        End If

        Return text
    End Function

    ''' <summary>
    ''' Appends a label cell with a light grey background (RGB 245) and a value cell, both padded 5
    ''' points. In a two-column table each call completes exactly one row.
    ''' </summary>
    Private Sub AddPdfDetailRow(table As PdfPTable,
                            labelText As String,
                            valueText As String,
                            labelFont As iTextSharp.text.Font,
                            valueFont As iTextSharp.text.Font)

        Dim labelCell As New PdfPCell(New Phrase(labelText, labelFont))
        labelCell.Padding = 5
        labelCell.BackgroundColor = New BaseColor(245, 245, 245)
        table.AddCell(labelCell)

        Dim valueCell As New PdfPCell(New Phrase(valueText, valueFont))
        valueCell.Padding = 5
        table.AddCell(valueCell)
    End Sub

    ''' <summary>
    ''' Header cells are centred, use a slightly darker grey (RGB 235) and get 6-point padding.
    ''' Three calls fill one header row of a three-column table.
    ''' </summary>
    Private Sub AddPdfHeaderCell(table As PdfPTable,
                             text As String,
                             font As iTextSharp.text.Font)

        Dim headerCell As New PdfPCell(New Phrase(text, font))
        headerCell.Padding = 6
        headerCell.HorizontalAlignment = Element.ALIGN_CENTER
        headerCell.BackgroundColor = New BaseColor(235, 235, 235)
        table.AddCell(headerCell)
    End Sub

    ''' <summary>
    ''' Adds three padded cells, which completes one row of a three-column table; in a table with
    ''' another column count the cells would spread across rows.
    ''' </summary>
    Private Sub AddPdfTableRow(table As PdfPTable,
                           col1 As String,
                           col2 As String,
                           col3 As String,
                           font As iTextSharp.text.Font)

        Dim c1 As New PdfPCell(New Phrase(col1, font))
        c1.Padding = 5
        table.AddCell(c1)

        Dim c2 As New PdfPCell(New Phrase(col2, font))
        c2.Padding = 5
        table.AddCell(c2)

        Dim c3 As New PdfPCell(New Phrase(col3, font))
        c3.Padding = 5
        table.AddCell(c3)
    End Sub

    ''' <summary>
    ''' Returns the company name and logo bytes stored for userId. With no row, the defaults come
    ''' back: an empty name and Nothing for the logo. A failure also returns the defaults; it shows
    ''' a message and is not rethrown, so printing and export go on with an empty name and no logo.
    ''' </summary>
    Public Function GetCompanySettings(userId As Integer) As (String, Byte())
        Dim name As String = ""
        Dim logo As Byte() = Nothing

        Try
            Using conn As New MySql.Data.MySqlClient.MySqlConnection(GetConnectionString())
                conn.Open()

                Dim sql As String = "SELECT company_name, company_logo FROM company_settings WHERE user_id = @uid LIMIT 1"
                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", userId)

                    Using rdr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader()
                        If rdr.Read() Then
                            If Not IsDBNull(rdr("company_name")) Then name = rdr("company_name").ToString()
                            If Not IsDBNull(rdr("company_logo")) Then logo = CType(rdr("company_logo"), Byte())
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Company load error: " & ex.Message)
        End Try

        Return (name, logo)
    End Function

    ''' <summary>
    ''' Exports without asking and always leaves the personal fields out. The suggested file name
    ''' embeds the id, for example Health_Book_42.pdf.
    ''' </summary>
    Private Sub Guna2Button7_Click(sender As Object, e As EventArgs)
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "PDF Files (*.pdf)|*.pdf"
        sfd.FileName = String.Format("Health_Book_{0}.pdf", HealthBookId)

        If sfd.ShowDialog() = DialogResult.OK Then
            Try
                ExportToPdf(sfd.FileName, False)
                MessageBox.Show(String.Format("PDF successfully saved: {0}", sfd.FileName), "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(String.Format("Error while exporting PDF: {0}", ex.Message), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the history rows first and the book row second, as two separate statements without a
    ''' transaction, both keyed on the same id. Afterwards the form closes and a Dashboard owner is
    ''' told to reload.
    ''' </summary>
    Private Sub Guna2Button6_Click(sender As Object, e As EventArgs)
        If HealthBookId <= 0 Then
            MessageBox.Show("Unknown health book ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim dr = MessageBox.Show(
        "Are you sure you want to delete this health book and its entire history?",
        "Delete Confirmation",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning
    )
        ' Only a Yes answer continues to the delete.
        If dr <> DialogResult.Yes Then Return

        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim constr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(constr)
                conn.Open()

                ' 1) First delete the history related to this health book
                Using cmdHist As New MySqlCommand("DELETE FROM health_book_history 
                  WHERE health_book_id = @hb", conn)
                    cmdHist.Parameters.AddWithValue("@hb", HealthBookId)
                    cmdHist.ExecuteNonQuery()
                End Using

                ' 2) Then delete the sanitary book itself
                Using cmdBook As New MySqlCommand("DELETE FROM health_books 
                  WHERE id = @hb", conn)
                    cmdBook.Parameters.AddWithValue("@hb", HealthBookId)
                    cmdBook.ExecuteNonQuery()
                End Using
            End Using

            MessageBox.Show("The health book was successfully deleted.",
                        "Success",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

            ' refresh the list on the dashboard
            Me.Close()

            If TypeOf Me.Owner Is Dashboard Then
                DirectCast(Me.Owner, Dashboard).LoadEmployees()
            End If

        Catch ex As Exception
            MessageBox.Show("Error while deleting: " & ex.Message,
                        "Error",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the name, status, dates, days left and photo for the given id, clamping days left at 0
    ''' exactly as the Load handler does. The history panel goes through ClearAndDispose first. A
    ''' missing row leaves every label unchanged.
    ''' </summary>
    Private Sub LoadProfile1(hbId As Integer)
        ClearAndDispose(flpHistory)

        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim constr As String = GetConnectionString()

        Using conn As New MySqlConnection(constr)
            conn.Open()

            '--- Load employee data from health_books ---
            Using cmd As New MySqlCommand(
            "SELECT first_name, last_name, start_date, end_date, status, picture 
               FROM health_books 
              WHERE id = @hb", conn)
                cmd.Parameters.AddWithValue("@hb", hbId)
                Using rdr = cmd.ExecuteReader()

                    If rdr.Read() Then
                        Dim fn = rdr("first_name").ToString()
                        Dim ln = rdr("last_name").ToString()
                        Me.lblFullName.Text = fn & " " & ln

                        Dim statusText = rdr("status").ToString()
                        Me.lblStatus.Text = statusText

                        Dim sd = Convert.ToDateTime(rdr("start_date"))
                        Dim ed = Convert.ToDateTime(rdr("end_date"))
                        Me.lblStartDate.Text = sd.ToString("yyyy-MM-dd")
                        Me.lblEndDate.Text = ed.ToString("yyyy-MM-dd")
                        Dim daysLeft As Integer = (ed.Date - Date.Today).Days
                        If daysLeft < 0 Then daysLeft = 0
                        Me.lblTimeLeft.Text = daysLeft.ToString()

                        If Not IsDBNull(rdr("picture")) Then
                            Dim imgData = DirectCast(rdr("picture"), Byte())
                            Using ms As New IO.MemoryStream(imgData)
                                Using loadedImage As Image = Image.FromStream(ms)
                                    Me.picProfile.Image = New Bitmap(loadedImage)
                                End Using
                            End Using
                        Else
                            Me.picProfile.Image = Nothing
                        End If
                    End If
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' The edit dialog is modal, so the reload runs only after it closes, whether or not anything
    ''' was saved.
    ''' </summary>
    Private Sub updatebtn_Click(sender As Object, e As EventArgs)
        Dim edit = New EditEmployeeForm()
        edit.edit_book_id = Me.HealthBookId
        edit.Owner = Me
        edit.ShowDialog()


        Me.LoadProfile(Me.HealthBookId)
        Me.LoadHistory()
    End Sub

    ''' <summary>
    ''' Same transactional validation as Guna2Button3_Click: locked read, expiry check, history
    ''' insert, guarded update, and rollback when nothing was updated. The difference is the
    ''' refresh. This handler reruns ProfilView_Load, which rereads labels, photo and history, and
    ''' then notifies a Dashboard or DashboardNew owner.
    ''' </summary>
    Private Sub MakeAsPositiveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakeAsPositiveToolStripMenuItem.Click
        If HealthBookId <= 0 Then
            MessageBox.Show(If(My.Settings.Language = "sr",
                           "Unknown sanitary book ID.",
                           "Unknown sanitary book ID."),
                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "dzigalor_healty_book")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("DbUser", "dzigalor_admin")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim constr As String = GetConnectionString()
        Try
            Using conn As New MySqlConnection(constr)
                conn.Open()
                Using tran = conn.BeginTransaction()
                    ' 1) Check expiration (end_date from DB)
                    Dim expDate As Date
                    Using cmdGet As New MySqlCommand("SELECT end_date FROM health_books WHERE id=@hb FOR UPDATE;", conn, tran)
                        cmdGet.Parameters.AddWithValue("@hb", HealthBookId)
                        Dim obj = cmdGet.ExecuteScalar()
                        If obj Is Nothing OrElse obj Is DBNull.Value Then
                            tran.Rollback()
                            MessageBox.Show(If(My.Settings.Language = "sr",
                                               "Health book not found.",
                                               "Health book not found."),
                                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return
                        End If
                        expDate = Convert.ToDateTime(obj)
                    End Using

                    ' If it has expired → do not allow the status to be changed to Valid.
                    If expDate.Date < Date.Today Then
                        tran.Rollback()
                        MessageBox.Show(If(My.Settings.Language = "sr",
                                           "The health book is expired and cannot be marked as valid. (Renew/extend first.)",
                                           "The health book is expired and cannot be marked as valid. (Renew/extend first.)"),
                                        If(My.Settings.Language = "sr", "Expired", "Expired"),
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If

                    ' 2) Write to the history: "Marked as valid"
                    Using ins As New MySqlCommand(
                    "INSERT INTO health_book_history (health_book_id, fail_date, comment)
         VALUES (@hb, @dt, @cm);", conn, tran)
                        ins.Parameters.AddWithValue("@hb", HealthBookId)
                        ins.Parameters.AddWithValue("@dt", Date.Now.ToString("yyyy-MM-dd"))
                        ins.Parameters.AddWithValue("@cm", If(My.Settings.Language = "sr",
                                                             "Marked as valid.",
                                                             "Marked as valid."))
                        ins.ExecuteNonQuery()
                    End Using

                    ' 3) Change main status only if it has not expired
                    Using up As New MySqlCommand(
                    "UPDATE health_books
            SET status = 'Valid', comment = ''
          WHERE id = @hb AND end_date >= CURDATE();", conn, tran)
                        up.Parameters.AddWithValue("@hb", HealthBookId)
                        Dim affected = up.ExecuteNonQuery()
                        If affected = 0 Then
                            ' perhaps it remained from before, or it was expired in the meantime
                            tran.Rollback()
                            MessageBox.Show(If(My.Settings.Language = "sr",
                                               "Update not applied because the health book expired in the meantime.",
                                               "Update not applied because the health book expired in the meantime."),
                                            "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return
                        End If
                    End Using

                    tran.Commit()
                End Using
            End Using

            ' 4) Refresh UI
            MessageBox.Show(If(My.Settings.Language = "sr",
                           "The sanitary book is now marked as ""Valid"" and recorded in history.",
                           "The sanitary book is now marked as ""Valid"" and recorded in history."),
                        If(My.Settings.Language = "sr", "Success", "Success"),
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Calling the Load handler directly reruns the whole read path, including the
            ' local/online switch and the warning-label toggle.
            ProfilView_Load(Me, EventArgs.Empty)


            If TypeOf Me.Owner Is Dashboard Then
                DirectCast(Me.Owner, Dashboard).LoadEmployees()
            End If
            If TypeOf Me.Owner Is DashboardNew Then DirectCast(Me.Owner, DashboardNew).RefreshAfterEmployeeEdit()

        Catch ex As MySqlException
            MessageBox.Show("SQL error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Unexpected error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the book Invalid and logs it with the "[INVALID] " prefix the history icons key on,
    ''' both in one transaction.
    ''' </summary>
    Private Sub MakeAsInvalidToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakeAsInvalidToolStripMenuItem.Click
        If HealthBookId <= 0 Then
            MessageBox.Show("Unknown sanitary book ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Using tran = conn.BeginTransaction()
                    ' No expiry check is made on this path; the history insert and the status
                    ' update commit together or not at all.
                    Using ins As New MySqlCommand("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@hb, @dt, @cm);", conn, tran)
                        ins.Parameters.AddWithValue("@hb", HealthBookId)
                        ins.Parameters.AddWithValue("@dt", Date.Now.ToString("yyyy-MM-dd"))
                        ins.Parameters.AddWithValue("@cm", "[INVALID] Marked as invalid.")
                        ins.ExecuteNonQuery()
                    End Using
                    ' Only the status column is set; unlike the Valid path, the comment column is
                    ' not cleared.
                    Using up As New MySqlCommand("UPDATE health_books SET status = 'Invalid' WHERE id = @hb;", conn, tran)
                        up.Parameters.AddWithValue("@hb", HealthBookId)
                        up.ExecuteNonQuery()
                    End Using
                    tran.Commit()
                End Using
            End Using

            MessageBox.Show("The sanitary book is now marked as ""Invalid"" and recorded in history.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ProfilView_Load(Me, EventArgs.Empty)

            If TypeOf Me.Owner Is Dashboard Then
                ' Both owner types are tested independently, so whichever one opened the form gets
                ' its own refresh call.
                DirectCast(Me.Owner, Dashboard).LoadEmployees()
            End If
            If TypeOf Me.Owner Is DashboardNew Then DirectCast(Me.Owner, DashboardNew).RefreshAfterEmployeeEdit()

        Catch ex As Exception
            MessageBox.Show("Unexpected error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the record editor modally, then reruns the full Load path, so the header, photo and
    ''' history match the database as it stands after the dialog closes.
    ''' </summary>
    Private Sub UpdateHealthBookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateHealthBookToolStripMenuItem.Click

        Dim edit = New EditEmployeeForm()
        edit.edit_book_id = Me.HealthBookId
        edit.Owner = Me
        edit.ShowDialog()


        ProfilView_Load(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Removes the book and every dependent row in one transaction, children first. Microbiology
    ''' results and clinical findings are found through a join on sanitary_examinations by
    ''' health_book_id, so they must be deleted while those examination rows still exist.
    ''' Examinations, history and uploaded results follow, and the health_books row goes last. On
    ''' any failure the inner handler rolls back, ignores a failing rollback, and rethrows the
    ''' original error. The outer handler then shows it and keeps the form open.
    ''' </summary>
    Private Sub DeleteThisUserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteThisUserToolStripMenuItem.Click
        If HealthBookId <= 0 Then
            MessageBox.Show("Unknown health book ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim dr = MessageBox.Show(
        "Are you sure you want to delete this health book and ALL related data?" & Environment.NewLine &
        Environment.NewLine &
        "This will delete:" & Environment.NewLine &
        "- History" & Environment.NewLine &
        "- Uploaded results" & Environment.NewLine &
        "- Sanitary examinations" & Environment.NewLine &
        "- Microbiological results" & Environment.NewLine &
        "- Clinical findings" & Environment.NewLine &
        "- Medical assessment",
        "Delete Confirmation",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning
    )

        If dr <> DialogResult.Yes Then Return

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Using tran = conn.BeginTransaction()

                    Try

                        ' Delete microbiological results
                        Using cmdMicrobiology As New MySqlCommand(
                        "DELETE sm
                         FROM sanitary_microbiology sm
                         INNER JOIN sanitary_examinations se
                            ON se.id = sm.examination_id
                         WHERE se.health_book_id = @hb;", conn, tran)

                            cmdMicrobiology.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdMicrobiology.ExecuteNonQuery()
                        End Using

                        ' Delete clinical findings
                        Using cmdClinical As New MySqlCommand(
                        "DELETE scf
                         FROM sanitary_clinical_findings scf
                         INNER JOIN sanitary_examinations se
                            ON se.id = scf.examination_id
                         WHERE se.health_book_id = @hb;", conn, tran)

                            cmdClinical.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdClinical.ExecuteNonQuery()
                        End Using

                        ' Delete sanitary examinations
                        Using cmdExamination As New MySqlCommand(
                        "DELETE FROM sanitary_examinations
                         WHERE health_book_id = @hb;", conn, tran)

                            cmdExamination.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdExamination.ExecuteNonQuery()
                        End Using

                        ' Delete sanitary book history
                        Using cmdHistory As New MySqlCommand(
                        "DELETE FROM health_book_history
                         WHERE health_book_id = @hb;", conn, tran)

                            cmdHistory.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdHistory.ExecuteNonQuery()
                        End Using

                        ' Delete uploaded sanitary book results
                        Using cmdResults As New MySqlCommand(
                        "DELETE FROM health_book_results
                         WHERE health_book_id = @hb;", conn, tran)

                            cmdResults.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdResults.ExecuteNonQuery()
                        End Using

                        ' Delete main health book record
                        Using cmdBook As New MySqlCommand(
                        "DELETE FROM health_books
                         WHERE id = @hb;", conn, tran)

                            cmdBook.Parameters.AddWithValue("@hb", HealthBookId)
                            cmdBook.ExecuteNonQuery()
                        End Using

                        tran.Commit()

                    Catch
                        Try
                            tran.Rollback()
                        Catch
                        End Try

                        ' Throw without an argument rethrows the same exception with its original
                        ' stack trace.
                        Throw
                    End Try

                End Using

            End Using

            MessageBox.Show(
            "User and all related sanitary examination data were deleted successfully.",
            "Success",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            ' The owner's list is refreshed before the form closes, while it still has its Owner.
            If TypeOf Me.Owner Is Dashboard Then
                DirectCast(Me.Owner, Dashboard).LoadEmployees()
            End If
            If TypeOf Me.Owner Is DashboardNew Then DirectCast(Me.Owner, DashboardNew).RefreshAfterEmployeeEdit()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(
            "Error while deleting:" & Environment.NewLine & ex.Message,
            "Error",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try

    End Sub

    ''' <summary>
    ''' The file is chosen first and the sensitive-data question is asked only afterwards, so
    ''' cancelling the save dialog asks nothing. The answer goes straight to ExportToPdf as a
    ''' parameter.
    ''' </summary>
    Private Sub ExportToPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToPDFToolStripMenuItem.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "PDF Files (*.pdf)|*.pdf"
        sfd.FileName = String.Format("Health_Book_{0}.pdf", HealthBookId)

        If sfd.ShowDialog() = DialogResult.OK Then
            Dim exportIncludesSensitiveData As Boolean = AskIncludeSensitiveData()

            Try
                ExportToPdf(sfd.FileName, exportIncludesSensitiveData)

                MessageBox.Show(
                String.Format("PDF successfully saved: {0}", sfd.FileName),
                "Success",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information
            )
            Catch ex As Exception
                MessageBox.Show(
                String.Format("Error while exporting PDF: {0}", ex.Message),
                "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks about the personal fields every time and stores the answer in
    ''' _includeSensitivePrintData before the preview, because PrintDocument1_PrintPage reads the
    ''' field while drawing.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        Dim result As DialogResult = MessageBox.Show(
        "Do you want to include JMBG, address and city on the printed document?" &
        Environment.NewLine &
        Environment.NewLine &
        "These are sensitive personal data.",
        "Sensitive data",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning
    )

        ' The first "=" assigns and the second compares, so the field becomes True only for a Yes
        ' answer.
        _includeSensitivePrintData = result = DialogResult.Yes

        PrintPreviewDialog1.Document = PrintDocument1

        If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub guna2ControlBox1_Click(sender As Object, e As EventArgs) Handles guna2ControlBox1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores a chosen PDF or image as a blob in health_book_results. The size test is &gt; 4 *
    ''' 1024 * 1024 = 4,194,304 bytes, so a file of exactly 4 MB is accepted. Only the bare file
    ''' name and the lower-cased extension, dot included (".pdf", ".jpg"), are saved with the bytes.
    ''' Nothing on the form is refreshed afterwards.
    ''' </summary>
    Private Sub UploadNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadNewToolStripMenuItem.Click

        If Me.HealthBookId <= 0 Then
            MessageBox.Show("Invalid profile ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "All Results|*.pdf;*.jpg;*.jpeg;*.png|PDF Files|*.pdf|Images|*.jpg;*.jpeg;*.png"
        Dim load As DialogResult = ofd.ShowDialog()


        If load = DialogResult.OK Then
            Dim fileInfo As New IO.FileInfo(ofd.FileName)
            If fileInfo.Length > (4 * 1024 * 1024) Then
                MessageBox.Show("The selected file is too large. Max allowed size is 4 MB.")
                Exit Sub
            End If

            Dim fileName As String = IO.Path.GetFileName(ofd.FileName)
            Dim fileExtension As String = IO.Path.GetExtension(ofd.FileName).ToLower()

            Try
                Dim fileBytes() As Byte = IO.File.ReadAllBytes(ofd.FileName)
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()

                    Dim sql As String = "INSERT INTO health_book_results 
                (health_book_id, file, file_name, file_type) 
                 VALUES (@hb, @file, @name, @type)"
                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@hb", HealthBookId)
                        ' The blob parameter is typed explicitly as LongBlob rather than inferred
                        ' through AddWithValue.
                        cmd.Parameters.Add("@file", MySqlDbType.LongBlob).Value = fileBytes
                        cmd.Parameters.AddWithValue("@name", fileName)
                        cmd.Parameters.AddWithValue("@type", fileExtension)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using

                MessageBox.Show("Result uploaded successfully.", "Upload", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Upload error: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens SanitaryExaminationForm modally for this book and closes this form once that dialog
    ''' returns.
    ''' </summary>
    Private Sub ShowMeAllTestResultToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMeAllTestResultToolStripMenuItem.Click
        If HealthBookId <= 0 Then
            MessageBox.Show(
            "Health book ID is missing.",
            "Sanitary Examination",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
            Return
        End If

        Dim examinationForm As New SanitaryExaminationForm()
        examinationForm.HealthBookId = HealthBookId
        examinationForm.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same upload path as UploadNewToolStripMenuItem_Click: the same file filter, the 4 MB limit
    ''' and the same insert.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs)
        If Me.HealthBookId <= 0 Then
            MessageBox.Show("Invalid profile ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "All Results|*.pdf;*.jpg;*.jpeg;*.png|PDF Files|*.pdf|Images|*.jpg;*.jpeg;*.png"
        Dim load As DialogResult = ofd.ShowDialog()


        If load = DialogResult.OK Then
            Dim fileInfo As New IO.FileInfo(ofd.FileName)
            If fileInfo.Length > (4 * 1024 * 1024) Then
                MessageBox.Show("The selected file is too large. Max allowed size is 4 MB.")
                Exit Sub
            End If

            Dim fileName As String = IO.Path.GetFileName(ofd.FileName)
            Dim fileExtension As String = IO.Path.GetExtension(ofd.FileName).ToLower()


            Try
                Dim fileBytes() As Byte = IO.File.ReadAllBytes(ofd.FileName)
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()

                    Dim sql As String = "INSERT INTO health_book_results 
                (health_book_id, file, file_name, file_type) 
                 VALUES (@hb, @file, @name, @type)"
                    Using cmd As New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@hb", HealthBookId)
                        cmd.Parameters.Add("@file", MySqlDbType.LongBlob).Value = fileBytes
                        cmd.Parameters.AddWithValue("@name", fileName)
                        cmd.Parameters.AddWithValue("@type", fileExtension)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using

                MessageBox.Show("Result uploaded successfully.", "Upload", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Upload error: " & ex.Message)
            End Try
        End If

    End Sub

    Private Sub Guna2Button5_Click_1(sender As Object, e As EventArgs) Handles Guna2Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as ShowMeAllTestResultToolStripMenuItem_Click: it opens the examination form for this
    ''' id, then closes this form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        If HealthBookId <= 0 Then
            MessageBox.Show(
                "Health book ID is missing.",
                "Sanitary Examination",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return
        End If

        Dim examinationForm As New SanitaryExaminationForm()
        examinationForm.HealthBookId = HealthBookId
        examinationForm.ShowDialog()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Identical in effect to Button1_Click: it rejects a missing id, opens the examination form,
    ''' then closes this form.
    ''' </summary>
    Private Sub Guna2Button2_Click_3(sender As Object, e As EventArgs)

        If HealthBookId <= 0 Then
            MessageBox.Show(
                "Health book ID is missing.",
                "Sanitary Examination",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return
        End If

        Dim examinationForm As New SanitaryExaminationForm()
        examinationForm.HealthBookId = HealthBookId
        examinationForm.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every repaint of the panel and keys only on the exact, case-sensitive text of
    ''' lblStatus. "Invalid" shows the two warning controls. The second If alone decides the colour:
    ''' green only for exactly "Valid", orange for any other text.
    ''' </summary>
    Private Sub Guna2Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel1.Paint
        If lblStatus.Text = "Invalid" Then
            Label8.Visible = True
            licencewarning.Visible = True
            lblStatus.ForeColor = Color.Orange

        Else
            Label8.Visible = False
            licencewarning.Visible = False

        End If

        If lblStatus.Text = "Valid" Then
            lblStatus.ForeColor = Color.Green

        Else
            lblStatus.ForeColor = Color.Orange
        End If
    End Sub

    ''' <summary>
    ''' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter leaves the personal
    ''' fields out; the function returns True only for Yes.
    ''' </summary>
    Private Function AskIncludeSensitiveData() As Boolean
        Dim result = MessageBox.Show(
        "Do you want to include JMBG, address and city in this document?" &
        Environment.NewLine &
        Environment.NewLine &
        "These are sensitive personal data.",
        "Sensitive data",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning,
        MessageBoxDefaultButton.Button2
    )

        Return result = DialogResult.Yes
    End Function

End Class
