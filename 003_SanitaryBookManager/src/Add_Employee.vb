' A Windows Forms dialog that collects an employee's details and photo and saves them as a new row
' in the MySQL health_books table, then adds a "created" row to health_book_history. The saved end
' date is read back from enddate_txt, which timepicker's ValueChanged fills by adding the days
' setting to the chosen start date; changeday lets the user change that setting. After a save
' through edit_saveed, the form puts a history entry at the top of an owning ProfilView's list,
' refreshes the first open DashboardNew and clears its fields for the next entry. The stored phone
' number joins the prefix chosen in cmbphonenumbercountry, which Load fills, with the typed
' number.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports Guna.UI2.WinForms
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Linq

Public Class Add_Employee

    Public oldFirstName As String
    Public oldLastName As String
    Private _hbId As Integer
    Private _userId As Integer

    ''' <summary>
    ''' One entry of the country combo box. DisplayText is bound as DisplayMember and Prefix as
    ''' ValueMember, so SelectedValue returns the prefix string.
    ''' </summary>
    Private Class PhonePrefixItem
        Public Property Country As String
        Public Property Prefix As String

        Public ReadOnly Property DisplayText As String
            Get
                ' For example Country "Serbia" and Prefix "+381" display as "Serbia (+381)".
                Return Country & " (" & Prefix & ")"
            End Get
        End Property
    End Class

    Private Sub timepicker_ValueChanged(sender As Object, e As EventArgs) Handles timepicker.ValueChanged
        ' The end date is the start plus the days setting, time of day included. For a start of 1
        ' March and a setting of 180, the box shows 28 August. CStr formats with the current
        ' culture, and the save handlers read the text back with Date.Parse under the same
        ' culture.
        enddate_txt.Text = CStr(timepicker.Value.AddDays(CDbl(My.Settings.days)))
    End Sub

    ''' <summary>
    ''' In local mode each connection part comes from RegistrySecureSettings, with a default for any
    ''' missing value. Otherwise the server comes from the GlobalServer setting, and port, database
    ''' and user are fixed. IsLocalDatabase is set in Load from the ad setting.
    ''' </summary>
    Public Function GetFormConnectionString() As String
        If IsLocalDatabase Then
            Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim database As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim user As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim password As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
            Return String.Format("Server={0};Port={1};Database={2};Uid={3};Pwd={4};SslMode={5};AllowPublicKeyRetrieval=True;", server, port, database, user, password, sslMode)
        Else
            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=obvevan_healty_book;Uid=obvevan_admin;Pwd=<DB_PASSWORD>;SslMode=None;AllowPublicKeyRetrieval=True;"
        End If
    End Function

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that localized designer resources load
    ''' in the chosen language. Any language value other than "en" selects Serbian ("sr").
    ''' </summary>
    Public Sub New()

        Dim lang As String = My.Settings.Language
        If lang = "en" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("sr")
        End If
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub linkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel2e.LinkClicked
        ' Shows the changeday box so the number of validity days can be edited. The box hides
        ' itself again in its MouseLeave handler.
        changeday.Visible = True

    End Sub
    ''' <summary>
    ''' Empty or non-numeric text keeps the box open and leaves the setting unchanged. The
    ''' designer's MaxLength of 3 caps the entry at three characters.
    ''' </summary>
    Private Sub changeday_MouseLeave(sender As Object, e As EventArgs) Handles changeday.MouseLeave
        If changeday.Text = "" OrElse Not IsNumeric(changeday.Text) Then
            Exit Sub
        End If
        changeday.Visible = False
        ' Saving the setting makes it the new default for later forms and the next timepicker
        ' change. The end date already in enddate_txt is not recomputed here.
        My.Settings.days = changeday.Text
        My.Settings.Save()
        changeday.Visible = False

        label9.Text = "(+ " & My.Settings.days & " days)"
    End Sub
    Private Sub Add_Employee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Thirteen digits is the standard JMBG length; chkJmbgCustomLength raises the limit to 30.
        jmbg_txt.MaxLength = 13
        LoadEuropeanPhonePrefixes()

        ' Assigning the current time normally raises ValueChanged, which fills enddate_txt before
        ' the user touches anything.
        timepicker.Value = Now
        ' IsLocalDatabase is shared state. GetFormConnectionString reads it, and the save handlers
        ' use it to choose the stored user_id.
        If My.Settings.ad = True Then
            IsLocalDatabase = True
        Else
            IsLocalDatabase = False
        End If
        Dim currentLanguage As String = My.Settings.Language
        If currentLanguage = "sr" Then
            label9.Text = "(+ " & My.Settings.days & " days)"
            ' status_cmb receives a single item and selects it, so it never starts without a
            ' selection.
            status_cmb.Items.AddRange(New String() {"Active"})
            status_cmb.SelectedIndex = 0
        Else
            label9.Text = "(+ " & My.Settings.days & " days)"
            status_cmb.Items.AddRange(New String() {"Active"})

            status_cmb.SelectedIndex = 0
        End If
    End Sub
    Private Sub back_btn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub changeday_TextChanged(sender As Object, e As EventArgs) Handles changeday.TextChanged
    End Sub
    ''' <summary>
    ''' The picture is a copy of the file's, so the file is not kept open. The size check below only
    ''' warns; the picture and its path stay loaded either way.
    ''' </summary>
    Private Sub insertpicture_btn_Click(sender As Object, e As EventArgs) Handles insertpicture_btn.Click
        ' The filter only offers JPEG and PNG files; the chosen image is re-encoded as JPEG when
        ' saved.
        Dim ofd As New OpenFileDialog With {
            .Filter = "Image Files (*.jpg;*.jpeg;*.png)|*.jpg;*.jpeg;*.png"
        }

        If ofd.ShowDialog() = DialogResult.OK Then
            ' The previous picture is disposed only after the new bitmap has been assigned, so the
            ' control never holds a disposed image.
            Dim oldImage As Image = picturebox_img.Image
            Using img As Image = Image.FromFile(ofd.FileName)
                picturebox_img.Image = New Bitmap(img)
            End Using
            If oldImage IsNot Nothing Then oldImage.Dispose()

            Dim fi As New FileInfo(ofd.FileName)
            picturebox_txt.Text = ofd.FileName

            ' The limit is 4 × 1024 × 1024 = 4,194,304 bytes, so a 5 MB photo triggers the
            ' warning.
            If fi.Length > 4 * 1024 * 1024 Then
                MessageBox.Show("File is too large. Maximum allowed size is 4 MB.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Earlier save path without JMBG, address or city. It requires name, email, a phone country
    ''' and a phone number, inserts the book and its "created" history row, adds an entry to a
    ''' ProfilView owner, posts a success notification and clears the form.
    ''' </summary>
    Private Sub insert_btn_Click(sender As Object, e As EventArgs)
        Dim DbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim DbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim DbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "<DB_PASSWORD>")
        Dim DbSslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim notificationsList As New List(Of ExpiringUser)

        Dim connString As String = GetConnectionString()

        If String.IsNullOrWhiteSpace(firstname_txt.Text) OrElse
           String.IsNullOrWhiteSpace(lastname_txt.Text) OrElse
           String.IsNullOrWhiteSpace(client_email_txt.Text) OrElse
           cmbphonenumbercountry.SelectedIndex < 0 OrElse
           String.IsNullOrWhiteSpace(phonenumber_txt.Text) Then

            MessageBox.Show("Please insert all required fields.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            Using gunaConn As New MySqlConnection(connString)
                gunaConn.Open()


                Dim startDate As DateTime = timepicker.Value.Date
                ' Date.Parse throws a FormatException if the text can no longer be parsed; the
                ' general Catch reports that error.
                Dim origEndDate As Date = Date.Parse(enddate_txt.Text)
                Dim currentdate As DateTime = DateTime.Today
                Dim comparisonResult As Integer = DateTime.Compare(origEndDate, currentdate)

                Dim endDate As DateTime? = Nothing
                Dim statusValue As String

                ' A later end date gives "Valid". An end date equal to or earlier than today gives
                ' "Expired".
                If comparisonResult > 0 Then
                    statusValue = If(My.Settings.Language = "sr", "Valid", "Valid")
                ElseIf comparisonResult = 0 Then
                    statusValue = If(My.Settings.Language = "sr", "Expired", "Expired")
                Else
                    statusValue = If(My.Settings.Language = "sr", "Expired", "Expired")
                End If
                Dim cmbb As Integer
                If IsLocalDatabase = True Then
                    cmbb = 0
                Else
                    cmbb = LoggedInUserID
                End If
                Dim insertQueryTexth As String = "INSERT INTO health_books (first_name, last_name, start_date, end_date, picture, user_email, phone_number, comment, status, user_id) VALUES (@first_name, @last_name, @start_date, @end_date, @picture, @user_email, @phone_number, @comment, @status, @user_id)"
                Dim fullPhoneNumber As String = BuildFullPhoneNumber()

                Dim lastHealthBookID As Integer

                Using cmd As New MySqlCommand(insertQueryTexth, gunaConn)
                    Using ms As New MemoryStream()
                        ' The picture is re-encoded as JPEG whatever the source format was. With
                        ' no picture loaded this line throws, and the general Catch shows the
                        ' error.
                        picturebox_img.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                        cmd.Parameters.AddWithValue("@picture", ms.ToArray())
                    End Using

                    cmd.Parameters.AddWithValue("@first_name", firstname_txt.Text)
                    cmd.Parameters.AddWithValue("@last_name", lastname_txt.Text)
                    ' Dates are sent as yyyy-MM-dd text, so any time of day is dropped from the
                    ' stored values.
                    cmd.Parameters.AddWithValue("@start_date", startDate.ToString("yyyy-MM-dd"))
                    cmd.Parameters.AddWithValue("@end_date", origEndDate.ToString("yyyy-MM-dd"))
                    cmd.Parameters.AddWithValue("@user_email", client_email_txt.Text)
                    cmd.Parameters.AddWithValue("@phone_number", fullPhoneNumber)
                    cmd.Parameters.AddWithValue("@comment", comment_box.Text)
                    cmd.Parameters.AddWithValue("@status", statusValue)
                    cmd.Parameters.AddWithValue("@user_id", LoggedInUserID)
                    cmd.ExecuteNonQuery()
                End Using
                ' LAST_INSERT_ID is tracked per connection, so it must run on the same open
                ' gunaConn, after the insert and before any other insert.
                Using getIdCmd As New MySqlCommand("SELECT LAST_INSERT_ID()", gunaConn)
                    lastHealthBookID = Convert.ToInt32(getIdCmd.ExecuteScalar())
                End Using

                Using histCmd As New MySqlCommand("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@hb, @dt, @cm)", gunaConn)
                    histCmd.Parameters.AddWithValue("@hb", lastHealthBookID)
                    histCmd.Parameters.AddWithValue("@dt", Date.Now)
                    histCmd.Parameters.AddWithValue("@cm", If(My.Settings.Language = "sr",
                                                 "A sanitary book has been created for the employee.",
                                                 "Created"))
                    histCmd.ExecuteNonQuery()
                End Using

                ' The history entry is only added when this form was shown with a ProfilView as
                ' its owner.
                If TypeOf Me.Owner Is ProfilView Then
                    Dim PRV As ProfilView = CType(Me.Owner, ProfilView)


                    Dim kontrolica As New Usercreated

                    kontrolica.lblDate.Text = DateTime.Now.ToString("yyyy-MM-dd")
                    kontrolica.komentari.Text = If(My.Settings.Language = "sr",
                                             "A sanitary book has been created for the employee..",
                                             "Created")

                    PRV.flpHistory.Controls.Add(kontrolica)
                    ' Index 0 places the newest entry first in the flow panel.
                    PRV.flpHistory.Controls.SetChildIndex(kontrolica, 0)
                End If
                AddNotification(LoggedInUserID, "success", "New user is saved: " & firstname_txt.Text)
                ' The form is cleared only after every step above succeeds, so a failed save keeps
                ' the entered data for another attempt.
                ClearForm()
            End Using


        Catch ex As MySqlException
            ' Database errors are only shown to the user; other exceptions are also recorded
            ' through AddNotification.
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception

            MessageBox.Show("Unexpected error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddNotification(LoggedInUserID, "error", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the entry fields after a save. The phone country, the custom-length checkbox and the
    ''' days setting keep their state, so several employees can be entered in a row.
    ''' </summary>
    Private Sub ClearForm()
        ' The picture path keeps its value.
        firstname_txt.Clear()
        lastname_txt.Clear()
        client_email_txt.Clear()
        comment_box.Clear()
        jmbg_txt.Clear()
        address_txt.Clear()
        city_txt.Clear()
        phonenumber_txt.Clear()

        ' With the picture cleared, edit_saveed refuses the next save until a new photo is chosen.
        picturebox_img.Image = Nothing
        ' Setting Value raises ValueChanged and refills enddate_txt for the next save.
        timepicker.Value = DateTime.Now


    End Sub

    Private Sub status_cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles status_cmb.SelectedIndexChanged

    End Sub

    Private Sub Label11e_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Main save handler. It checks, in order, names, email, JMBG presence, JMBG digits, JMBG
    ''' length and the picture. It then inserts the book with the JMBG fields, records a history
    ''' row, adds that row to a ProfilView owner, refreshes the dashboard and clears the form. The
    ''' phone number is optional here, because BuildFullPhoneNumber returns "" when it is empty.
    ''' </summary>
    Private Sub edit_saveed_Click(sender As Object, e As EventArgs) Handles edit_saveed.Click

        Dim connString As String = GetConnectionString()

        Dim firstName As String = firstname_txt.Text.Trim()
        Dim lastName As String = lastname_txt.Text.Trim()
        Dim userEmail As String = client_email_txt.Text.Trim()
        Dim phoneNumber As String = phonenumber_txt.Text.Trim()
        Dim commentText As String = comment_box.Text.Trim()

        Dim jmbgValue As String = jmbg_txt.Text.Trim()
        Dim addressValue As String = address_txt.Text.Trim()
        Dim cityValue As String = city_txt.Text.Trim()

        If firstName = "" OrElse lastName = "" Then
            MessageBox.Show("Please insert all required fields...", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If userEmail = "" Then
            MessageBox.Show("Please insert all required fields...", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' These checks apply the same rules as ValidateJmbg, with titled warning boxes.
        If String.IsNullOrWhiteSpace(jmbgValue) Then
            MessageBox.Show("Please enter JMBG.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            jmbg_txt.Focus()
            Exit Sub
        End If

        ' The KeyPress filter blocks typed non-digits, but text pasted with Ctrl+V still reaches
        ' the box; this loop rejects it.
        For Each c As Char In jmbgValue
            If Not Char.IsDigit(c) Then
                MessageBox.Show("JMBG can contain only numbers.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        Next


        ' Without the checkbox, a 12-digit value such as "123456789012" is rejected. With the
        ' checkbox ticked, any length from 1 to 30 digits passes.
        If chkJmbgCustomLength.Checked = False Then
            If jmbgValue.Length <> 13 Then
                MessageBox.Show("JMBG must contain exactly 13 digits.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        Else
            If jmbgValue.Length < 1 OrElse jmbgValue.Length > 30 Then
                MessageBox.Show("Custom JMBG / ID can contain maximum 30 digits.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                jmbg_txt.Focus()
                Exit Sub
            End If
        End If

        If picturebox_img.Image Is Nothing Then
            MessageBox.Show("Please add employee picture.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            Using gunaConn As New MySqlConnection(connString)
                gunaConn.Open()


                Dim startDate As DateTime = timepicker.Value.Date
                Dim origEndDate As Date = Date.Parse(enddate_txt.Text)
                Dim currentdate As DateTime = DateTime.Today
                ' origEndDate keeps the time of day from timepicker, while today is at midnight.
                ' An end date of today at 14:30 therefore compares greater and is stored as
                ' "Valid"; only an end time of exactly midnight gives 0.
                Dim comparisonResult As Integer = DateTime.Compare(origEndDate, currentdate)

                Dim endDate As DateTime? = Nothing

                Dim statusValue As String

                If comparisonResult > 0 Then
                    statusValue = "Valid"
                Else
                    statusValue = "Expired"
                End If
                Dim cmbb As Integer


                ' Local databases store user_id 0; the remote database stores the logged-in user's
                ' id.
                If IsLocalDatabase = True Then
                    cmbb = 0
                Else
                    cmbb = LoggedInUserID
                End If

                Dim insertQueryTexth As String = "INSERT INTO health_books (first_name, last_name, jmbg, jmbg_custom_length, address, city, start_date, end_date, picture, user_email, phone_number, comment, status, user_id) VALUES (@first_name, @last_name, @jmbg, @jmbg_custom_length, @address, @city, @start_date, @end_date, @picture, @user_email, @phone_number, @comment, @status, @user_id)"
                Dim lastHealthBookID As Integer
                Dim lastHistoryID As Integer

                Using cmd As New MySqlCommand(insertQueryTexth, gunaConn)
                    Using ms As New MemoryStream()
                        picturebox_img.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                        cmd.Parameters.AddWithValue("@picture", ms.ToArray())
                    End Using

                    cmd.Parameters.AddWithValue("@first_name", firstName)
                    cmd.Parameters.AddWithValue("@last_name", lastName)
                    cmd.Parameters.AddWithValue("@jmbg", jmbgValue)
                    ' The checkbox state is stored as 1 or 0 next to the JMBG.
                    cmd.Parameters.AddWithValue("@jmbg_custom_length", If(chkJmbgCustomLength.Checked, 1, 0))
                    cmd.Parameters.AddWithValue("@address", addressValue)
                    cmd.Parameters.AddWithValue("@city", cityValue)
                    cmd.Parameters.AddWithValue("@start_date", startDate.ToString("yyyy-MM-dd"))
                    cmd.Parameters.AddWithValue("@end_date", origEndDate.ToString("yyyy-MM-dd"))
                    cmd.Parameters.AddWithValue("@user_email", userEmail)
                    ' The number with the prefix from cmbphonenumbercountry, "00387 61 234 567".
                    cmd.Parameters.AddWithValue("@phone_number", BuildFullPhoneNumber())
                    cmd.Parameters.AddWithValue("@comment", commentText)
                    cmd.Parameters.AddWithValue("@status", statusValue)
                    cmd.Parameters.AddWithValue("@user_id", cmbb)

                    cmd.ExecuteNonQuery()
                End Using
                Using getIdCmd As New MySqlCommand("SELECT LAST_INSERT_ID()", gunaConn)
                    lastHealthBookID = Convert.ToInt32(getIdCmd.ExecuteScalar())
                End Using

                Using histCmd As New MySqlCommand("INSERT INTO health_book_history (health_book_id, fail_date, comment) VALUES (@hb, @dt, @cm)", gunaConn)
                    histCmd.Parameters.AddWithValue("@hb", lastHealthBookID)
                    histCmd.Parameters.AddWithValue("@dt", Date.Now)
                    histCmd.Parameters.AddWithValue("@cm", If(My.Settings.Language = "sr",
                                                "A sanitary book has been created for the employee.",
                                                "Created"))
                    histCmd.ExecuteNonQuery()
                    ' LastInsertedId on histCmd gives the id of the history row. It becomes the
                    ' control's RecordId, and its DeleteRequested event is wired to
                    ' ProfilView.OnHistoryDelete.
                    lastHistoryID = CInt(histCmd.LastInsertedId)
                End Using

                If TypeOf Me.Owner Is ProfilView Then

                    Dim kontrol As ProfilView = CType(Me.Owner, ProfilView)


                    Dim history As New Usercreated With {.RecordId = lastHistoryID}
                    AddHandler history.DeleteRequested, AddressOf kontrol.OnHistoryDelete

                    history.lblDate.Text = DateTime.Now.ToString("yyyy-MM-dd")
                    history.komentari.Text = If(My.Settings.Language = "sr",
                                                "A sanitary book has been created for the employee.",
                                                "Created")

                    kontrol.flpHistory.Controls.Add(history)
                    kontrol.flpHistory.Controls.SetChildIndex(history, 0)
                End If
                ' Only the first open DashboardNew is refreshed; Exit For stops the search there.
                For Each frm As Form In Application.OpenForms
                    If TypeOf frm Is DashboardNew Then
                        Dim dashboard As DashboardNew = CType(frm, DashboardNew)
                        dashboard.RefreshEmployeesAfterSave()

                        Exit For
                    End If
                Next

                ClearForm()
            End Using

        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Non-database failures are shown and also recorded as an "error" notification for the
            ' logged-in user.
            MessageBox.Show("Unexpected error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddNotification(LoggedInUserID, "error", ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the phone country combo box with European prefixes in alphabetical order and
    ''' preselects "+387". Italy and Vatican City share "+39", so selecting by that value picks the
    ''' first match, Italy.
    ''' </summary>
    Private Sub LoadEuropeanPhonePrefixes()

        Dim prefixes As New List(Of PhonePrefixItem)

        prefixes.Add(New PhonePrefixItem() With {.Country = "Albania", .Prefix = "+355"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Andorra", .Prefix = "+376"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Armenia", .Prefix = "+374"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Austria", .Prefix = "+43"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Azerbaijan", .Prefix = "+994"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Belarus", .Prefix = "+375"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Belgium", .Prefix = "+32"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Bosnia and Herzegovina", .Prefix = "+387"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Bulgaria", .Prefix = "+359"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Croatia", .Prefix = "+385"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Cyprus", .Prefix = "+357"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Czechia", .Prefix = "+420"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Denmark", .Prefix = "+45"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Estonia", .Prefix = "+372"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Finland", .Prefix = "+358"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "France", .Prefix = "+33"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Georgia", .Prefix = "+995"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Germany", .Prefix = "+49"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Greece", .Prefix = "+30"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Hungary", .Prefix = "+36"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Iceland", .Prefix = "+354"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Ireland", .Prefix = "+353"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Italy", .Prefix = "+39"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Kosovo", .Prefix = "+383"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Latvia", .Prefix = "+371"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Liechtenstein", .Prefix = "+423"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Lithuania", .Prefix = "+370"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Luxembourg", .Prefix = "+352"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Malta", .Prefix = "+356"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Moldova", .Prefix = "+373"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Monaco", .Prefix = "+377"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Montenegro", .Prefix = "+382"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Netherlands", .Prefix = "+31"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "North Macedonia", .Prefix = "+389"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Norway", .Prefix = "+47"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Poland", .Prefix = "+48"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Portugal", .Prefix = "+351"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Romania", .Prefix = "+40"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Russia", .Prefix = "+7"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "San Marino", .Prefix = "+378"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Serbia", .Prefix = "+381"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Slovakia", .Prefix = "+421"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Slovenia", .Prefix = "+386"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Spain", .Prefix = "+34"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Sweden", .Prefix = "+46"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Switzerland", .Prefix = "+41"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Turkey", .Prefix = "+90"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Ukraine", .Prefix = "+380"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "United Kingdom", .Prefix = "+44"})
        prefixes.Add(New PhonePrefixItem() With {.Country = "Vatican City", .Prefix = "+39"})
        ' The data source is cleared before the members are set, so the new list is bound with
        ' DisplayText and Prefix already in place.
        cmbphonenumbercountry.DataSource = Nothing
        cmbphonenumbercountry.DisplayMember = "DisplayText"
        cmbphonenumbercountry.ValueMember = "Prefix"
        cmbphonenumbercountry.DataSource = prefixes
        ' DropDownList blocks typed text, so SelectedIndex and SelectedValue always refer to a
        ' list entry once one is selected.
        cmbphonenumbercountry.DropDownStyle = ComboBoxStyle.DropDownList
        ' Selection by value goes through ValueMember, which matches the Bosnia and Herzegovina
        ' entry.
        cmbphonenumbercountry.SelectedValue = "+387"
    End Sub
    ''' <summary>
    ''' Joins the prefix and the number in international "00" form. For "+387" and "061 234 567",
    ''' the plus becomes "00387" and one leading zero is dropped from the number, giving "00387 61
    ''' 234 567". Returns "" when no country is selected or either part is blank.
    ''' </summary>
    Private Function BuildFullPhoneNumber() As String

        If cmbphonenumbercountry.SelectedIndex < 0 Then
            Return ""
        End If

        Dim prefix As String = ""

        ' SelectedValue holds the Prefix through ValueMember; the displayed text is only used when
        ' no value is bound.
        If cmbphonenumbercountry.SelectedValue IsNot Nothing Then
            prefix = cmbphonenumbercountry.SelectedValue.ToString().Trim()
        Else
            prefix = cmbphonenumbercountry.Text.Trim()
        End If

        Dim phone As String = phonenumber_txt.Text.Trim()

        If String.IsNullOrWhiteSpace(prefix) OrElse String.IsNullOrWhiteSpace(phone) Then
            Return ""
        End If

        If prefix.StartsWith("+") Then
            prefix = "00" & prefix.Substring(1)
        End If

        ' Only one leading zero is removed, together with any spaces after it, so "0 61 234"
        ' becomes "61 234".
        If phone.StartsWith("0") Then
            phone = phone.Substring(1).TrimStart()
        End If

        Return prefix & " " & phone
    End Function

    ''' <summary>
    ''' Applies the JMBG rules used in edit_saveed with plain message boxes. It returns False at the
    ''' first failed rule and moves focus back to jmbg_txt.
    ''' </summary>
    Private Function ValidateJmbg() As Boolean

        Dim jmbgValue As String = jmbg_txt.Text.Trim()

        If String.IsNullOrWhiteSpace(jmbgValue) Then
            MessageBox.Show("Please enter JMBG.")
            jmbg_txt.Focus()
            Return False
        End If

        ' All comes from System.Linq and is True only if every character is a digit.
        If Not jmbgValue.All(Function(c) Char.IsDigit(c)) Then
            MessageBox.Show("JMBG can contain only numbers.")
            jmbg_txt.Focus()
            Return False
        End If

        If chkJmbgCustomLength.Checked = False Then
            If jmbgValue.Length <> 13 Then
                MessageBox.Show("JMBG must contain exactly 13 digits.")
                jmbg_txt.Focus()
                Return False
            End If
        Else
            If jmbgValue.Length < 1 OrElse jmbgValue.Length > 30 Then
                MessageBox.Show("Custom JMBG / ID can contain maximum 30 digits.")
                jmbg_txt.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Control characters such as Backspace, Ctrl+C and Ctrl+V pass through. Any other non-digit is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub txtJmbg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles jmbg_txt.KeyPress

        If Char.IsControl(e.KeyChar) Then
            Return
        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Switches the JMBG limit between 13 and 30 characters. MaxLength does not shorten text that
    ''' is already entered, so unticking the box cuts the text to 13 and moves the caret to the end.
    ''' </summary>
    Private Sub chkCustomJmbgLength_CheckedChanged(sender As Object, e As EventArgs) Handles chkJmbgCustomLength.CheckedChanged

        If chkJmbgCustomLength.Checked Then

            jmbg_txt.MaxLength = 30
        Else

            jmbg_txt.MaxLength = 13

            If jmbg_txt.Text.Length > 13 Then
                jmbg_txt.Text = jmbg_txt.Text.Substring(0, 13)
                jmbg_txt.SelectionStart = jmbg_txt.Text.Length
            End If
        End If

    End Sub

    Private Sub Guna2Button1_Click_1(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        ' Panel1 is shown by this button and hidden by Guna2Button3 or Guna2Button4.
        Panel1.Visible = True
    End Sub

    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Panel1.Visible = False
    End Sub

    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click
        Panel1.Visible = False
    End Sub

End Class
