' Edits one sanitary book row from the health_books table. Load reads the row named by
' edit_book_id into the controls, and the date, JMBG and picture handlers keep those controls
' consistent while the user edits. The main save button checks the input and then, inside one
' transaction, reads the latest microbiology results. Only if all four are Negative does it write
' the row with status Valid and add a history entry. After a successful save, the owning profile
' or dashboard forms are refreshed and the form closes. My.Settings.days sets the default gap
' between start date and end date, and IsLocalDatabase, set at Load, decides which server
' GetFormConnectionString targets.
Imports System.DirectoryServices.AccountManagement
Imports System.IO
Imports System.Net.Mail
Imports Guna.UI2.WinForms
Imports MySql.Data.MySqlClient
Public Class EditEmployeeForm
    Public oldFirstName As String
    Public oldLastName As String
    ''' <summary>
    ''' Primary key of the health_books row being edited. The caller sets it before the form loads;
    ''' Load reads the row only when it is above zero, the main save refuses zero or less, and it
    ''' becomes health_book_id in every history insert.
    ''' </summary>
    Public edit_book_id As Integer
    ''' <summary>
    ''' Book id used only by btnConfirmValid_Click; it is separate from edit_book_id, so setting one
    ''' does not set the other.
    ''' </summary>
    Public Property CurrentHealthBookId As Integer

    ''' <summary>
    ''' Builds a MySQL connection string. When IsLocalDatabase is True, each part comes from
    ''' RegistrySecureSettings, falling back to a local server on port 3306. Otherwise it uses
    ''' My.Settings.GlobalServer with a fixed port, database and SSL mode. The handlers in this form
    ''' open their connections with GetConnectionString instead.
    ''' </summary>
    Public Function GetFormConnectionString() As String

        ' IsLocalDatabase is assigned in EditEmployeeForm_Load from My.Settings.ad, so the branch
        ' chosen here depends on Load having run.
        If IsLocalDatabase = True Then


            Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim dbPass As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim dbSslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Return $"Server={dbServer};Port={dbPort};Database={dbName};Uid={dbUser};Pwd={dbPass};SslMode={dbSslMode};AllowPublicKeyRetrieval=True;"

        Else

            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=obvevan_healty_book;Uid=YOUR_DB_USER;Pwd=YOUR_DB_PASSWORD;SslMode=Preferred;AllowPublicKeyRetrieval=True;"

        End If

    End Function
    ''' <summary>
    ''' Writes the edited name, dates, email, comment and picture, then inserts a
    ''' health_book_results row and a history row. These are three separate statements on one open
    ''' connection with no transaction, so if a later insert fails, the UPDATE already done stays in
    ''' the database.
    ''' </summary>
    Private Sub edit_save_Click(sender As Object, e As EventArgs)

        Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "YOUR_DB_USER")
        Dim dbPass As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim dbSslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim connectionString As String = GetConnectionString()

        Try
            Using cn As New MySqlConnection(connectionString)
                cn.Open()

                Dim query As String = "UPDATE health_books 
         SET first_name = @first_name,
             last_name  = @last_name,
             start_date = @start_date,
             end_date   = @end_date,
             user_email = @user_email,
             comment    = @comment,
             status     = @status,
             picture    = @picture
         WHERE id = @book_id"


                Using cm As New MySqlCommand(query, cn)
                    ' The picture is re-encoded as JPEG from the current PictureBox image, so a
                    ' PNG chosen in the picker is stored as JPEG bytes; with no image the
                    ' parameter value is Nothing.
                    Dim pictureData As Byte() = Nothing
                    If picturebox_img.Image IsNot Nothing Then
                        Using ms As New System.IO.MemoryStream()
                            Using bmp As New Bitmap(picturebox_img.Image)
                                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                            End Using
                            pictureData = ms.ToArray()
                        End Using
                    End If

                    cm.Parameters.AddWithValue("@book_id", edit_book_id)
                    cm.Parameters.AddWithValue("@first_name", edit_name.Text)
                    cm.Parameters.AddWithValue("@last_name", edit_lastname.Text)
                    cm.Parameters.AddWithValue("@start_date", edit_startdate.Value.ToString("yyyy-MM-dd"))
                    ' DateTime.Parse throws on unreadable end-date text; the outer Catch reports
                    ' it and the form stays open.
                    cm.Parameters.AddWithValue("@end_date", DateTime.Parse(edit_enddate.Text).ToString("yyyy-MM-dd"))
                    cm.Parameters.AddWithValue("@user_email", edit_email.Text)
                    cm.Parameters.AddWithValue("@comment", edit_comment.Text)
                    cm.Parameters.AddWithValue("@picture", pictureData)

                    Dim rowsAffected As Integer = cm.ExecuteNonQuery()

                    ' A zero count ends the handler before the results and history inserts,
                    ' leaving the form open for another try.
                    If rowsAffected = 0 Then
                        MessageBox.Show("No data found to update!", "Warning")
                        Exit Sub
                    End If
                End Using

                Dim qrs As String =
    "INSERT INTO health_book_results 
                 (health_book_id, file, file_name, file_type)
                 VALUES (@hb, @file, @name, @type)"

                Using cmd2 As New MySqlCommand(qrs, cn)

                    cmd2.Parameters.AddWithValue("@hb", edit_book_id)

                    cmd2.ExecuteNonQuery()

                End Using


                ' The history row is dated today as a yyyy-MM-dd string and carries a fixed
                ' comment.
                Using cmd As New MySqlCommand("INSERT INTO health_book_history (health_book_id, fail_date, comment)
             VALUES (@hb, @dt, @cm)", cn)

                    cmd.Parameters.AddWithValue("@hb", edit_book_id)
                    cmd.Parameters.AddWithValue("@dt", DateTime.Now.ToString("yyyy-MM-dd"))
                    cmd.Parameters.AddWithValue("@cm", "All data updated.")

                    cmd.ExecuteNonQuery()

                End Using


                ' The form may be owned by a profile view or a dashboard, so each owner type is
                ' checked and refreshed on its own.
                If TypeOf Me.Owner Is ProfilView Then
                    CType(Me.Owner, ProfilView).LoadHistory()
                End If

                If TypeOf Me.Owner Is Dashboard Then
                    CType(Me.Owner, Dashboard).LoadEmployees()
                End If

                MessageBox.Show("User data updated successfully!", "Success")

                AddNotification(LoggedInUserID, "success", "Update completed for: " & edit_name.Text)


                ' Close runs only on the success path; on an exception the user keeps the entered
                ' values.
                Me.Close()
            End Using
        Catch ex As Exception
            ' Every failure is both shown and recorded through AddNotification under
            ' LoggedInUserID.
            MessageBox.Show("Error: " & ex.Message, "Error")
            AddNotification(LoggedInUserID, "error", ex.Message)
        End Try

    End Sub

    Private Sub edit_back_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Order matters here. The phone prefixes are bound first. Setting the start date fires
    ''' edit_startdate_ValueChanged, which fills a default end date of today plus My.Settings.days.
    ''' Then, when a book id is set, the stored values overwrite those defaults.
    ''' </summary>
    Private Sub EditEmployeeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        edit_startdate.Value = DateTime.Now

        LoadEuropeanPhonePrefixes()

        edit_startdate.Value = DateTime.Now

        ' IsLocalDatabase is shared state outside this form; setting it here changes what
        ' GetFormConnectionString returns for the rest of the session.
        If My.Settings.ad = True Then

            IsLocalDatabase = True

        Else
            IsLocalDatabase = False

        End If

        ' Both language branches produce the same label text, for example "(+ 180 days)" when days
        ' is 180.
        If My.Settings.Language = "sr" Then

            Label14.Text = "(+ " & My.Settings.days & " days)"

        Else
            Label14.Text = "(+ " & My.Settings.days & " days)"



        End If


        ' With no book id the form keeps its defaults. There is no Try here, so a connection or
        ' read error escapes the Load handler.
        If edit_book_id > 0 Then

            ' --- Učitavanje iz baze ---
            Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
            Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "YOUR_DB_USER")
            Dim dbPass As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
            Dim dbSslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Dim connectionString As String = GetConnectionString()

            Using cn As New MySqlConnection(connectionString)
                cn.Open()

                Using cm As New MySqlCommand("SELECT first_name, last_name, jmbg, jmbg_custom_length, address, city, start_date, end_date, user_email, phone_number, comment, status, picture FROM health_books WHERE id = @id", cn)
                    cm.Parameters.AddWithValue("@id", edit_book_id)

                    Using dr As MySqlDataReader = cm.ExecuteReader()
                        If dr.Read() Then
                            edit_name.Text = dr("first_name").ToString()
                            edit_lastname.Text = dr("last_name").ToString()
                            ' jmbg, address and city map NULL to an empty string explicitly; the
                            ' other text columns rely on DBNull.ToString returning an empty
                            ' string.
                            jmbg_txt.Text = If(IsDBNull(dr("jmbg")), "", dr("jmbg").ToString())
                            address_txt.Text = If(IsDBNull(dr("address")), "", dr("address").ToString())
                            city_txt.Text = If(IsDBNull(dr("city")), "", dr("city").ToString())
                            Dim useCustomJmbgLength As Boolean = False
                            ' A NULL jmbg_custom_length counts as off; Convert.ToBoolean turns a
                            ' stored 0 or 1 into False or True.
                            If Not IsDBNull(dr("jmbg_custom_length")) Then
                                useCustomJmbgLength = Convert.ToBoolean(dr("jmbg_custom_length"))
                            End If
                            chkJmbgCustomLength.Checked = useCustomJmbgLength

                            ' MaxLength limits only typing, not text assigned in code. A stored
                            ' JMBG longer than 13 digits with the flag off is therefore shown
                            ' whole here and then fails the 13-digit check on save.
                            If chkJmbgCustomLength.Checked Then
                                jmbg_txt.MaxLength = 30
                            Else
                                jmbg_txt.MaxLength = 13
                            End If
                            ' Setting the start date fires edit_startdate_ValueChanged and
                            ' recomputes the end date, so the stored end_date must be assigned
                            ' after it, as the next line does.
                            edit_startdate.Value = Convert.ToDateTime(dr("start_date"))
                            ' The DateTime is turned into text with the current culture, the same
                            ' culture DateTime.TryParse uses when the main save reads it back.
                            ' Convert.ToDateTime throws if either date column is NULL.
                            edit_enddate.Text = Convert.ToDateTime(dr("end_date"))
                            edit_email.Text = dr("user_email").ToString()
                            edit_comment.Text = dr("comment").ToString()
                            phonenumber_txt.Text = dr("phone_number").ToString()


                            ' GDI+ needs the source stream for as long as an image made by
                            ' Image.FromStream lives. Copying into a new Bitmap lets both the
                            ' stream and the decoded image be disposed right away.
                            If Not IsDBNull(dr("picture")) Then
                                Dim pictureData As Byte() = DirectCast(dr("picture"), Byte())
                                Using ms As New MemoryStream(pictureData)
                                    Using img As Image = Image.FromStream(ms)
                                        picturebox_img.Image = New Bitmap(img)
                                    End Using
                                End Using
                            End If
                        End If
                    End Using
                End Using
            End Using
        End If

    End Sub

    ''' <summary>
    ''' The UI culture must be set before InitializeComponent so the localized resources load in
    ''' that language. "en" selects English, and any other setting value, empty included, selects
    ''' "sr".
    ''' </summary>
    Public Sub New()
        Dim curLang As String = My.Settings.Language
        If curLang = "en" Then

            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("sr")
        End If
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Reveals the changeday box where the user types a new default number of days.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1ed.LinkClicked

        changeday.Visible = True

    End Sub

    ''' <summary>
    ''' The new day count is saved only when the box holds a numeric value; otherwise the box stays
    ''' visible and nothing changes. My.Settings.Save persists it, so later forms use it too. The
    ''' end date is not recomputed until the start date changes.
    ''' </summary>
    Private Sub changeday_MouseLeave(sender As Object, e As EventArgs) Handles changeday.MouseLeave

        If changeday.Text = "" OrElse Not IsNumeric(changeday.Text) Then



        Else
            changeday.Visible = False
            My.Settings.days = changeday.Text
            My.Settings.Save()
            changeday.Visible = False
            Label14.Text = "(+ " & My.Settings.days & " days)"

        End If


    End Sub

    ''' <summary>
    ''' Default end date is the start date plus My.Settings.days. With days at 30, a start on the
    ''' 1st of a 31-day month gives the 31st. The result is culture-formatted text that includes the
    ''' time of day.
    ''' </summary>
    Private Sub edit_startdate_ValueChanged(sender As Object, e As EventArgs) Handles edit_startdate.ValueChanged
        edit_enddate.Text = edit_startdate.Value.AddDays(My.Settings.days)
    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the file locked while the image lives. Copying into a new Bitmap and
    ''' disposing the loaded image releases the lock. The previous picture is disposed only after
    ''' the new one is displayed, so the PictureBox never holds a disposed image.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Dim fileDialog As New OpenFileDialog()
        ' Filtriraj slike (opcionalno)
        fileDialog.Filter = "Image Files (*.jpg;*.jpeg;*.png)|*.jpg;*.jpeg;*.png"
        ' Prikazi dijalog za izbor fajla
        If fileDialog.ShowDialog() = DialogResult.OK Then
            ' Ucitaj sliku u PictureBox
            Dim oldImage As Image = picturebox_img.Image
            Using img As Image = Image.FromFile(fileDialog.FileName)
                picturebox_img.Image = New Bitmap(img)
            End Using
            If oldImage IsNot Nothing Then oldImage.Dispose()
            edit_picture1.Text = fileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Sets the book named by CurrentHealthBookId to the status in its SQL and clears its comment.
    ''' It checks no microbiology results and writes no history. It catches only MySqlException, so
    ''' other exceptions leave the handler.
    ''' </summary>
    Private Sub btnConfirmValid_Click(sender As Object, e As EventArgs)

        ' A zero or negative id stops here before any connection is opened.
        If CurrentHealthBookId <= 0 Then
            MessageBox.Show("Nije poznat ID sanitarne knjižice.", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "YOUR_DB_USER")
        Dim dbPass As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim dbSslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim connectionString As String = GetConnectionString()

        Try
            Using cn As New MySqlConnection(connectionString)
                cn.Open()
                Using cm As New MySqlCommand("UPDATE health_books SET status = 'Validno', comment = '' WHERE id = @hb", cn)
                    cm.Parameters.AddWithValue("@hb", CurrentHealthBookId)
                    cm.ExecuteNonQuery()
                End Using
            End Using

            ' Only the Dashboard owner type is refreshed here; a ProfilView owner is not reloaded
            ' by this handler.
            MessageBox.Show("Sanitarna knjižica je sada označena kao ""Validna"".", "Uspjeh", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If TypeOf Me.Owner Is Dashboard Then
                CType(Me.Owner, Dashboard).LoadEmployees()
            End If
            ' Po želji: zatvori formu
            Me.Close()

        Catch ex As MySqlException

            MessageBox.Show("ERROR: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbphonenumbercountry.SelectedIndexChanged

    End Sub

    Private Sub changeday_TextChanged(sender As Object, e As EventArgs) Handles changeday.TextChanged

    End Sub

    ''' <summary>
    ''' This renews the sanitary book from the main Save changes button. All input checks run before
    ''' any connection is opened. The status becomes Valid only if the latest microbiology results
    ''' are all Negative. The other edits (names, start date, comment, picture) are stored with it,
    ''' as edit_save_Click stored them.
    ''' </summary>
    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles edit_saveed.Click

        ' Checks run in this order: book id, email, empty JMBG, non-digits, JMBG length, end date.
        ' The first failure shows a message, focuses its control where one applies, and exits
        ' before any database work.
        If Me.edit_book_id <= 0 Then
            MessageBox.Show("Invalid sanitary book ID.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only these five values are trimmed before storing; first name, last name and comment are
        ' written exactly as typed.
        Dim jmbg As String = jmbg_txt.Text.Trim()
        Dim address As String = address_txt.Text.Trim()
        Dim city As String = city_txt.Text.Trim()
        Dim userEmail As String = edit_email.Text.Trim()
        Dim phoneNumber As String = phonenumber_txt.Text.Trim()

        If String.IsNullOrWhiteSpace(userEmail) Then
            MessageBox.Show("Please enter email address.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            edit_email.Focus()
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(jmbg) Then
            MessageBox.Show("Please enter JMBG.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            jmbg_txt.Focus()
            Exit Sub
        End If

        ' Char.IsDigit also accepts Unicode digits from other scripts, so this loop and the
        ' KeyPress filter both let them through.
        For Each ch As Char In jmbg
            If Not Char.IsDigit(ch) Then
                MessageBox.Show("JMBG can contain only numbers.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        Next

        ' With the flag off, exactly 13 digits are required, so a 12-digit "123456789012" is
        ' rejected. With it on, any length from 1 to 30 digits passes.
        If Me.chkJmbgCustomLength.Checked = False Then
            If jmbg.Length <> 13 Then
                MessageBox.Show("JMBG must contain exactly 13 digits.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        Else
            If jmbg.Length < 1 OrElse jmbg.Length > 30 Then
                MessageBox.Show("Custom JMBG / ID can contain maximum 30 digits.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        End If

        Dim newEndDate As DateTime

        ' TryParse uses the current culture, matching how Load and the start-date handler wrote
        ' the text; unreadable text stops the save before connecting.
        If Not DateTime.TryParse(edit_enddate.Text, newEndDate) Then
            MessageBox.Show("Please enter a valid end date.", "Invalid date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim connectionString As String = GetConnectionString()

        Try

            Using cn As New MySqlConnection(connectionString)
                cn.Open()

                ' The results read, the UPDATE and the history insert all run in this transaction.
                ' Each early exit rolls back explicitly, and if an exception escapes before
                ' Commit, disposing the uncommitted transaction rolls it back, so no partial save
                ' remains.
                Using tx As MySqlTransaction = cn.BeginTransaction()
                    Dim hasMicrobiological As Boolean = False
                    Dim allTestsNegative As Boolean = False
                    Dim noseResult As String = ""
                    Dim throatResult As String = ""
                    Dim stoolCultureResult As String = ""
                    Dim parasitesResult As String = ""
                    ' The inner join skips examinations with no microbiology row, so this picks
                    ' the newest examination that has results, using the higher id to break a tie
                    ' on examination_date.
                    Dim querySelectMicrobiology As String =
"SELECT sm.nose_result, sm.throat_result, sm.stool_culture_result, sm.parasites_result FROM sanitary_examinations se INNER JOIN sanitary_microbiology sm ON sm.examination_id = se.id WHERE se.health_book_id = @hb ORDER BY se.examination_date DESC, se.id DESC LIMIT 1;"

                    Using cmSelectMicrobiology As New MySqlCommand(querySelectMicrobiology, cn, tx)
                        cmSelectMicrobiology.Parameters.AddWithValue("@hb", edit_book_id)

                        ' The reader is closed by its Using block before the UPDATE runs, which is
                        ' required because a MySQL connection cannot run another command while a
                        ' reader is open.
                        Using dr As MySqlDataReader = cmSelectMicrobiology.ExecuteReader()
                            If dr.Read() Then
                                hasMicrobiological = True

                                ' A NULL result becomes an empty string, which does not equal
                                ' Negative and so blocks activation.
                                noseResult = If(IsDBNull(dr("nose_result")), "", dr("nose_result").ToString().Trim())
                                throatResult = If(IsDBNull(dr("throat_result")), "", dr("throat_result").ToString().Trim())
                                stoolCultureResult = If(IsDBNull(dr("stool_culture_result")), "", dr("stool_culture_result").ToString().Trim())
                                parasitesResult = If(IsDBNull(dr("parasites_result")), "", dr("parasites_result").ToString().Trim())

                                ' The match is trimmed and case-insensitive. " negative " passes,
                                ' while "Positive", "Pending" or an empty value fails that test
                                ' and makes the whole check false.
                                allTestsNegative =
noseResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
throatResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
stoolCultureResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) AndAlso
parasitesResult.Equals("Negative", StringComparison.OrdinalIgnoreCase)
                            End If
                        End Using
                    End Using

                    ' With no results at all, the rollback leaves the book untouched and the form
                    ' stays open.
                    If Not hasMicrobiological Then


                        tx.Rollback()
                        MessageBox.Show("No microbiological examination was found." & Environment.NewLine & Environment.NewLine & "The sanitary book cannot be activated.", "Medical examination required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    If Not allTestsNegative Then
                        ' Lists each failing test by name. For example, a Positive nose swab with
                        ' the other three Negative shows only "Nose swab: Positive", and a missing
                        ' value shows "No result".
                        Dim nonNegativeResults As New List(Of String)

                        If Not noseResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                            nonNegativeResults.Add("Nose swab: " & If(String.IsNullOrWhiteSpace(noseResult), "No result", noseResult))
                        End If

                        If Not throatResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                            nonNegativeResults.Add("Throat swab: " & If(String.IsNullOrWhiteSpace(throatResult), "No result", throatResult))
                        End If

                        If Not stoolCultureResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                            nonNegativeResults.Add("Stool culture: " & If(String.IsNullOrWhiteSpace(stoolCultureResult), "No result", stoolCultureResult))
                        End If

                        If Not parasitesResult.Equals("Negative", StringComparison.OrdinalIgnoreCase) Then
                            nonNegativeResults.Add("Stool parasites: " & If(String.IsNullOrWhiteSpace(parasitesResult), "No result", parasitesResult))
                        End If

                        tx.Rollback()
                        MessageBox.Show("The sanitary book cannot be activated." & Environment.NewLine & Environment.NewLine & "All 4 microbiological test results must be Negative." & Environment.NewLine & Environment.NewLine & String.Join(Environment.NewLine, nonNegativeResults), "Positive test result", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    ' Status is set to 'Valid' in the same statement. phone_number stores the phone
                    ' text box value as typed, without the selected country prefix.
                    Dim query As String =
        "UPDATE health_books SET first_name = @first_name, last_name = @last_name, start_date = @start_date, jmbg = @jmbg, jmbg_custom_length = @jmbg_custom_length, address = @address, city = @city, end_date = @end_date, user_email = @user_email, phone_number = @phone_number, status = 'Valid', comment = @comment, picture = @picture WHERE id = @hb;"

                    ' The picture is re-encoded as JPEG from the PictureBox, as in
                    ' edit_save_Click, and goes as Nothing when no image is shown.
                    Using cmUpdate As New MySqlCommand(query, cn, tx)
                        Dim pictureData As Byte() = Nothing
                        If picturebox_img.Image IsNot Nothing Then
                            Using ms As New System.IO.MemoryStream()
                                Using bmp As New Bitmap(picturebox_img.Image)
                                    bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                                End Using
                                pictureData = ms.ToArray()
                            End Using
                        End If
                        cmUpdate.Parameters.AddWithValue("@first_name", edit_name.Text)
                        cmUpdate.Parameters.AddWithValue("@last_name", edit_lastname.Text)
                        cmUpdate.Parameters.AddWithValue("@start_date", edit_startdate.Value.ToString("yyyy-MM-dd"))
                        cmUpdate.Parameters.AddWithValue("@comment", edit_comment.Text)
                        cmUpdate.Parameters.AddWithValue("@picture", pictureData)
                        cmUpdate.Parameters.AddWithValue("@jmbg", jmbg)
                        ' The checkbox is stored as 1 or 0, which Load reads back through
                        ' Convert.ToBoolean.
                        cmUpdate.Parameters.AddWithValue("@jmbg_custom_length", If(Me.chkJmbgCustomLength.Checked, 1, 0))
                        cmUpdate.Parameters.AddWithValue("@address", address)
                        cmUpdate.Parameters.AddWithValue("@city", city)
                        ' .Date drops the time of day that the AddDays-based text may carry, so
                        ' only the calendar date is stored.
                        cmUpdate.Parameters.AddWithValue("@end_date", newEndDate.Date)
                        cmUpdate.Parameters.AddWithValue("@user_email", userEmail)
                        cmUpdate.Parameters.AddWithValue("@phone_number", phoneNumber)
                        cmUpdate.Parameters.AddWithValue("@hb", edit_book_id)

                        Dim rows As Integer = cmUpdate.ExecuteNonQuery()

                        ' A zero count is treated as a missing book: the transaction is rolled
                        ' back and nothing from this save remains.
                        If rows = 0 Then
                            tx.Rollback()
                            MessageBox.Show("Sanitary book was not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End Using

                    ' Writing the history entry in the same transaction means a failed insert also
                    ' undoes the status change.
                    Using cmHistory As New MySqlCommand(
        "INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@hb, @dt, @cm);", cn, tx)
                        cmHistory.Parameters.AddWithValue("@hb", edit_book_id)
                        cmHistory.Parameters.AddWithValue("@dt", Date.Today)
                        cmHistory.Parameters.AddWithValue("@cm", "Sanitary book renewed - all microbiological samples are negative. Status changed to Valid.")
                        cmHistory.ExecuteNonQuery()
                    End Using

                    ' Only after Commit are the new status, end date and history entry visible to
                    ' other connections.
                    tx.Commit()
                End Using
            End Using

            ' Owners are refreshed after the connection is closed and the data committed, so they
            ' reload the saved values.
            If TypeOf Me.Owner Is ProfilView Then
                CType(Me.Owner, ProfilView).LoadHistory()
            End If

            ' The dashboard this form (or its profile) was opened from.
            RefreshOpenedDashboard()

            MessageBox.Show("Sanitary book updated successfully." &
                Environment.NewLine & Environment.NewLine &
                "All 4 microbiological results are Negative." & Environment.NewLine &
                "Status: Valid" & Environment.NewLine &
                "New expiration date: " & newEndDate.ToString("yyyy-MM-dd"),
                "Sanitary book activated",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            ' The notification uses the name as typed in the form, not a value read back from the
            ' database.
            AddNotification(LoggedInUserID, "success", "Sanitary book activated for: " & edit_name.Text)
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddNotification(LoggedInUserID, "error", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Control characters such as Backspace pass through. Text pasted with Ctrl+V is not filtered
    ''' here, which is why the save handler checks the digits again.
    ''' </summary>
    Private Sub jmbg_txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles jmbg_txt.KeyPress

        If Char.IsControl(e.KeyChar) Then Exit Sub

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Turning the flag off cuts the text to its first 13 characters; for example, 15 digits keep
    ''' the leading 13, with the caret moved to the end.
    ''' </summary>
    Private Sub chkJmbgCustomLength_CheckedChanged(sender As Object, e As EventArgs) Handles chkJmbgCustomLength.CheckedChanged

        If Me.chkJmbgCustomLength.Checked Then
            Me.jmbg_txt.MaxLength = 30
        Else
            Me.jmbg_txt.MaxLength = 13

            If Me.jmbg_txt.Text.Length > 13 Then
                Me.jmbg_txt.Text = Me.jmbg_txt.Text.Substring(0, 13)
                Me.jmbg_txt.SelectionStart = Me.jmbg_txt.Text.Length
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving; no changes are written.
    ''' </summary>
    Private Sub Guna2Button2_Click_1(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Refreshes the dashboard this form was opened from, directly or through the profile it was
    ''' opened from.
    ''' </summary>
    Private Sub RefreshOpenedDashboard()
        ' When the owner is a profile view, the dashboard is that profile's own owner; otherwise
        ' it is the direct owner.
        Dim frm As Form = If(TypeOf Me.Owner Is ProfilView, Me.Owner.Owner, Me.Owner)

        Dim dashboardForm = TryCast(frm, DashboardNew)

        ' A dashboard that has already been closed is skipped. Otherwise it is reloaded and made
        ' visible, and tab2, tab3, tab4 and t6 are hidden.
        If dashboardForm IsNot Nothing AndAlso Not dashboardForm.IsDisposed Then
            dashboardForm.RefreshAfterEmployeeEdit()
            dashboardForm.Visible = True
            dashboardForm.tab2.Visible = False
            dashboardForm.tab3.Visible = False
            dashboardForm.tab4.Visible = False
            dashboardForm.t6.Visible = False
        End If
        ' The older Dashboard type is reloaded separately; frm may be either type or neither.
        If TypeOf frm Is Dashboard Then CType(frm, Dashboard).LoadEmployees()
    End Sub

    Private Sub linkLabel2e_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel2e.LinkClicked

        changeday.Visible = True

    End Sub

    ''' <summary>
    ''' Binding row for the country list; DisplayText is the DisplayMember and Prefix the
    ''' ValueMember, so the combo shows "Serbia (+381)" while SelectedValue is "+381".
    ''' </summary>
    Private Class PhonePrefixItem
        Public Property Country As String
        Public Property Prefix As String

        Public ReadOnly Property DisplayText As String
            Get
                Return $"{Country} ({Prefix})"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Italy and Vatican City share +39, so selecting by value "+39" would land on the first match
    ''' in this list.
    ''' </summary>
    Private Sub LoadEuropeanPhonePrefixes()

        Dim items As New List(Of PhonePrefixItem)()

        items.Add(New PhonePrefixItem With {.Country = "Albania", .Prefix = "+355"})
        items.Add(New PhonePrefixItem With {.Country = "Andorra", .Prefix = "+376"})
        items.Add(New PhonePrefixItem With {.Country = "Armenia", .Prefix = "+374"})
        items.Add(New PhonePrefixItem With {.Country = "Austria", .Prefix = "+43"})
        items.Add(New PhonePrefixItem With {.Country = "Azerbaijan", .Prefix = "+994"})
        items.Add(New PhonePrefixItem With {.Country = "Belarus", .Prefix = "+375"})
        items.Add(New PhonePrefixItem With {.Country = "Belgium", .Prefix = "+32"})
        items.Add(New PhonePrefixItem With {.Country = "Bosnia and Herzegovina", .Prefix = "+387"})
        items.Add(New PhonePrefixItem With {.Country = "Bulgaria", .Prefix = "+359"})
        items.Add(New PhonePrefixItem With {.Country = "Croatia", .Prefix = "+385"})
        items.Add(New PhonePrefixItem With {.Country = "Cyprus", .Prefix = "+357"})
        items.Add(New PhonePrefixItem With {.Country = "Czechia", .Prefix = "+420"})
        items.Add(New PhonePrefixItem With {.Country = "Denmark", .Prefix = "+45"})
        items.Add(New PhonePrefixItem With {.Country = "Estonia", .Prefix = "+372"})
        items.Add(New PhonePrefixItem With {.Country = "Finland", .Prefix = "+358"})
        items.Add(New PhonePrefixItem With {.Country = "France", .Prefix = "+33"})
        items.Add(New PhonePrefixItem With {.Country = "Georgia", .Prefix = "+995"})
        items.Add(New PhonePrefixItem With {.Country = "Germany", .Prefix = "+49"})
        items.Add(New PhonePrefixItem With {.Country = "Greece", .Prefix = "+30"})
        items.Add(New PhonePrefixItem With {.Country = "Hungary", .Prefix = "+36"})
        items.Add(New PhonePrefixItem With {.Country = "Iceland", .Prefix = "+354"})
        items.Add(New PhonePrefixItem With {.Country = "Ireland", .Prefix = "+353"})
        items.Add(New PhonePrefixItem With {.Country = "Italy", .Prefix = "+39"})
        items.Add(New PhonePrefixItem With {.Country = "Kosovo", .Prefix = "+383"})
        items.Add(New PhonePrefixItem With {.Country = "Latvia", .Prefix = "+371"})
        items.Add(New PhonePrefixItem With {.Country = "Liechtenstein", .Prefix = "+423"})
        items.Add(New PhonePrefixItem With {.Country = "Lithuania", .Prefix = "+370"})
        items.Add(New PhonePrefixItem With {.Country = "Luxembourg", .Prefix = "+352"})
        items.Add(New PhonePrefixItem With {.Country = "Malta", .Prefix = "+356"})
        items.Add(New PhonePrefixItem With {.Country = "Moldova", .Prefix = "+373"})
        items.Add(New PhonePrefixItem With {.Country = "Monaco", .Prefix = "+377"})
        items.Add(New PhonePrefixItem With {.Country = "Montenegro", .Prefix = "+382"})
        items.Add(New PhonePrefixItem With {.Country = "Netherlands", .Prefix = "+31"})
        items.Add(New PhonePrefixItem With {.Country = "North Macedonia", .Prefix = "+389"})
        items.Add(New PhonePrefixItem With {.Country = "Norway", .Prefix = "+47"})
        items.Add(New PhonePrefixItem With {.Country = "Poland", .Prefix = "+48"})
        items.Add(New PhonePrefixItem With {.Country = "Portugal", .Prefix = "+351"})
        items.Add(New PhonePrefixItem With {.Country = "Romania", .Prefix = "+40"})
        items.Add(New PhonePrefixItem With {.Country = "Russia", .Prefix = "+7"})
        items.Add(New PhonePrefixItem With {.Country = "San Marino", .Prefix = "+378"})
        items.Add(New PhonePrefixItem With {.Country = "Serbia", .Prefix = "+381"})
        items.Add(New PhonePrefixItem With {.Country = "Slovakia", .Prefix = "+421"})
        items.Add(New PhonePrefixItem With {.Country = "Slovenia", .Prefix = "+386"})
        items.Add(New PhonePrefixItem With {.Country = "Spain", .Prefix = "+34"})
        items.Add(New PhonePrefixItem With {.Country = "Sweden", .Prefix = "+46"})
        items.Add(New PhonePrefixItem With {.Country = "Switzerland", .Prefix = "+41"})
        items.Add(New PhonePrefixItem With {.Country = "Turkey", .Prefix = "+90"})

        items.Add(New PhonePrefixItem With {.Country = "Ukraine", .Prefix = "+380"})
        items.Add(New PhonePrefixItem With {.Country = "United Kingdom", .Prefix = "+44"})
        items.Add(New PhonePrefixItem With {.Country = "Vatican City", .Prefix = "+39"})

        ' Clearing DataSource first resets the old binding before DisplayMember and ValueMember
        ' change, and DropDownList stops free text, so SelectedValue is always one of these
        ' prefixes.
        cmbphonenumbercountry.DataSource = Nothing
        cmbphonenumbercountry.DisplayMember = "DisplayText"
        cmbphonenumbercountry.ValueMember = "Prefix"
        cmbphonenumbercountry.DataSource = items
        cmbphonenumbercountry.DropDownStyle = ComboBoxStyle.DropDownList
        ' "+387" makes Bosnia and Herzegovina the default selection whenever the form loads.
        cmbphonenumbercountry.SelectedValue = "+387"
    End Sub

    ''' <summary>
    ''' Formats the selected prefix and the typed number in international dialling form. With +387
    ''' and "061 123 456", the plus becomes "00" and one leading zero is dropped, giving "00387 61
    ''' 123 456". It returns an empty string when no country is selected or either part is blank.
    ''' </summary>
    Private Function BuildFullPhoneNumber() As String
        If cmbphonenumbercountry.SelectedIndex < 0 Then
            Return ""
        End If

        Dim countryCode As String = ""

        If cmbphonenumbercountry.SelectedValue IsNot Nothing Then
            countryCode = cmbphonenumbercountry.SelectedValue.ToString().Trim()
        Else
            countryCode = cmbphonenumbercountry.Text.Trim()
        End If

        Dim number As String = phonenumber_txt.Text.Trim()

        If String.IsNullOrWhiteSpace(countryCode) OrElse String.IsNullOrWhiteSpace(number) Then
            Return ""
        End If

        If countryCode.StartsWith("+") Then
            countryCode = "00" & countryCode.Substring(1)
        End If

        If number.StartsWith("0") Then
            number = number.Substring(1).TrimStart()
        End If

        Return countryCode & " " & number
    End Function
    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub

    ''' <summary>
    ''' Shows Panel1; both Guna2Button3 and Guna2Button4 hide it again.
    ''' </summary>
    Private Sub Guna2Button5_Click(sender As Object, e As EventArgs) Handles Guna2Button5.Click

        Panel1.Visible = True

    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click

        Panel1.Visible = False

    End Sub

    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click

        Panel1.Visible = False

    End Sub
End Class
