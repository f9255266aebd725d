' Sets up the dashboard form when it opens and supplies the PDF page decoration and CSV export
' helpers. A nested page-event class paints each PDF page's background and footer, and also holds
' the CSV writer for the displayed record controls. The Load handler reads the user's licence
' expiry, lays out the two record panels and switches the UI between organization and global
' database modes. It then checks the appcast feed for a newer version, loads employees and stats,
' and shows a licence warning when few days remain. Finally it ensures the service is installed,
' fills the page-size list and arms a delayed start of the force-logout timer.
Imports System.IO
Imports System.Net.Http
Imports System.Text
Imports System.Text.Json
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data.MySqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.IO.Compression

Partial Public Class DashboardNew
    Inherits Form

    ''' <summary>
    ''' Once attached to a PdfWriter as its page event, OnStartPage paints behind each page's
    ''' content and OnEndPage draws the footer over it. All four styling values are fixed at
    ''' construction.
    ''' </summary>
    Private Class ModernPdfPageEvent
        Inherits PdfPageEventHelper

        Private ReadOnly organizationName As String
        Private ReadOnly footerFont As Font
        Private ReadOnly lineColor As BaseColor
        Private ReadOnly backgroundColor As BaseColor

        Public Sub New(organizationName As String, footerFont As Font, lineColor As BaseColor, backgroundColor As BaseColor)
            Me.organizationName = organizationName
            Me.footerFont = footerFont
            Me.lineColor = lineColor
            Me.backgroundColor = backgroundColor
        End Sub

        Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
            MyBase.OnStartPage(writer, document)

            ' DirectContentUnder is drawn beneath the page's normal content, so the full-page
            ' rectangle becomes a background instead of covering text. SaveState and RestoreState
            ' keep the fill colour from affecting later drawing.
            Dim background As PdfContentByte = writer.DirectContentUnder
            background.SaveState()

            background.SetColorFill(backgroundColor)
            background.Rectangle(0, 0, document.PageSize.Width, document.PageSize.Height)
            background.Fill()

            background.RestoreState()
        End Sub

        Public Overrides Sub OnEndPage(writer As PdfWriter, document As Document)
            MyBase.OnEndPage(writer, document)

            Dim cb As PdfContentByte = writer.DirectContent
            ' GetBottom(n) returns the page bottom plus n. With a bottom of 0, the rule sits at
            ' y=34 and the text baseline at y=21, so the text lies 13 points below the line.
            Dim footerLineY As Single = document.PageSize.GetBottom(34)
            Dim footerTextY As Single = document.PageSize.GetBottom(21)

            cb.SaveState()
            cb.SetColorStroke(lineColor)
            cb.SetLineWidth(0.6F)
            ' The rule spans from the left margin to the page width minus the right margin,
            ' matching the text column. On a 595-point-wide page with 36-point margins, it runs
            ' from x=36 to x=559.
            cb.MoveTo(document.LeftMargin, footerLineY)
            cb.LineTo(document.PageSize.Width - document.RightMargin, footerLineY)
            cb.Stroke()

            Dim leftFooter As New Phrase("Sanitary Book Manager - " & organizationName, footerFont)
            ' During OnEndPage, writer.PageNumber is the number of the page being finished, so
            ' each footer shows its own page.
            Dim rightFooter As New Phrase("Page " & writer.PageNumber.ToString(), footerFont)

            ColumnText.ShowTextAligned(cb, PdfContentByte.ALIGN_LEFT, leftFooter, document.LeftMargin, footerTextY, 0)
            ' ALIGN_RIGHT anchors the end of the text at the given x, so the page number stays
            ' flush with the right margin whatever its digit count.
            ColumnText.ShowTextAligned(cb, PdfContentByte.ALIGN_RIGHT, rightFooter, document.PageSize.Width - document.RightMargin, footerTextY, 0)
            cb.RestoreState()
        End Sub

        ''' <summary>
        ''' Both guards return with a warning before any file is opened, so an empty path or a
        ''' missing panel never creates or truncates a file.
        ''' </summary>
        Private Sub ExportToCsv(csvPath As String, sourcePanel As FlowLayoutPanel)
            If String.IsNullOrWhiteSpace(csvPath) Then
                MessageBox.Show("CSV path is empty.", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            If sourcePanel Is Nothing Then
                MessageBox.Show("Source panel is not available.", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            Try
                ' Hidden and disposed controls are skipped so only what the user sees is exported.
                ' Sorting by Top, then Left, reproduces the on-screen reading order of the flow
                ' panel.
                Dim bookControls As List(Of sqldatabaselist) =
                    sourcePanel.Controls.OfType(Of sqldatabaselist)() _
                        .Where(Function(ctrl) ctrl.Visible AndAlso Not ctrl.IsDisposed) _
                        .OrderBy(Function(ctrl) ctrl.Top) _
                        .ThenBy(Function(ctrl) ctrl.Left) _
                        .ToList()

                ' With no rows to export, the method returns before the StreamWriter is created,
                ' so an existing file at csvPath is left untouched.
                If bookControls.Count = 0 Then
                    MessageBox.Show(If(My.Settings.Language = "sr", "Nema prikazanih stavki za izvoz.", "There are no displayed records to export."), "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' False overwrites any existing file. UTF8Encoding(True) writes a byte-order mark
                ' so Excel detects UTF-8 for non-ASCII names.
                Using writer As New StreamWriter(csvPath, False, New UTF8Encoding(True))
                    Dim headers As String() = {"Full name", "Start date", "End date", "Email", "Status"}
                    writer.WriteLine(String.Join(",", headers.Select(Function(value) EscapeCsvValue(value))))

                    For Each bookControl As sqldatabaselist In bookControls
                        ' The value order must match the header array. Convert.ToString turns a
                        ' Nothing status into an empty string rather than throwing.
                        Dim values As String() = {
                            bookControl.fullname.Text,
                            bookControl.startdata.Text,
                            bookControl.enddata.Text,
                            bookControl.email.Text,
                            Convert.ToString(bookControl.status)
                        }

                        writer.WriteLine(String.Join(",", values.Select(Function(value) EscapeCsvValue(value))))
                    Next
                End Using

                MessageBox.Show($"{bookControls.Count}{If(My.Settings.Language = "sr", " prikazanih stavki je sačuvano.", " displayed records were saved.")}{Environment.NewLine}{csvPath}", "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As IOException
                ' IOException is caught before the general handler because it is the more specific
                ' type; a file held open by another program surfaces here.
                MessageBox.Show("CSV file may already be open in Excel." & Environment.NewLine & ex.Message, "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show("Error exporting CSV:" & Environment.NewLine & ex.Message, "Export CSV", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Every field is wrapped in quotes and inner quotes are doubled, so commas and line breaks
        ''' stay inside one cell. For example, He said "hi" becomes "He said ""hi""", and Nothing
        ''' becomes "".
        ''' </summary>
        Private Function EscapeCsvValue(value As String) As String
            If value Is Nothing Then
                value = String.Empty
            End If

            value = value.Replace("""", """""")
            Return """" & value & """"
        End Function
    End Class

    Private Async Sub DashboardNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.Default
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScaleMode = AutoScaleMode.Dpi
        Dim host As String = RegistrySecureSettings.ReadStringSecure(My.Settings.GlobalServer, "")
        Dim port As Integer = RegistrySecureSettings.ReadIntSecure(3306, 0)
        Dim database As String = RegistrySecureSettings.ReadStringSecure("dzigalor_healty_book", "")
        Dim username As String = RegistrySecureSettings.ReadStringSecure("app_admin", "")
        Dim password As String = RegistrySecureSettings.ReadStringSecure("YOUR_DB_PASSWORD", "")
        Dim registryNone As String = RegistrySecureSettings.ReadStringSecure("None", "")
        Dim licenceexptire As DateTime?
        Dim connStr As String = GetConnectionString()

        Try


            Using conn As MySqlConnection = New MySqlConnection(connStr)
                conn.Open()

                ' The LEFT JOIN keeps the user row even when no licence matches. The displayed
                ' expiry comes from the users table's expires_on.
                Using cmd As MySqlCommand = New MySqlCommand("
            SELECT l.license_key, l.max_users, l.used_users, l.expires_at, u.expires_on
              FROM users u
         LEFT JOIN licenses l ON u.license_key = l.license_key
             WHERE u.id = @uid", conn)
                    cmd.Parameters.AddWithValue("@uid", LoggedInUserID)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        ' When no row matches the user id, the else branch labels the licence by
                        ' database mode instead of showing a date.
                        If reader.Read() Then
                            If Not IsDBNull(reader.Item("expires_on")) Then
                                licenceexptire = Convert.ToDateTime(reader.Item("expires_on"))
                            Else
                                licenceexptire = Nothing
                            End If
                            Dim DaysLeft As Integer = 0
                            If licenceexptire.HasValue Then

                                ' Days truncates the TimeSpan: an expiry 10 days ahead gives 10,
                                ' one already passed gives a negative number. Label12 is only
                                ' updated when a date exists.
                                DaysLeft = (licenceexptire.Value - DateTime.Today).Days
                                Label12.Text = DaysLeft.ToString()

                            End If
                            ' When licenceexptire has no value, the interpolation yields an empty
                            ' string.
                            Label29.Text = $"{licenceexptire:dd.MM.yyyy}"
                        Else


                            If IsLocalDatabase Then
                                Label29.Text = "Licensed under your organization account"
                            Else
                                Label29.Text = "N/A"
                            End If

                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Catch and display any errors
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        Label15.Text = My.Settings.admin_mail

        Guna2VScrollBar1.BindingContainer = database_load
        Guna2VScrollBar2.BindingContainer = nextexpirepanel


        ' Records the panel's current height before the send-alert click changes it to
        ' databaseHeightWithEmailLog.
        databaseExpandedHeight = database_load.Height


        ' A top-down flow without wrapping stacks rows in a single column, which keeps vertical
        ' scrolling usable and makes Top order equal row order for ExportToCsv.
        database_load.FlowDirection = FlowDirection.TopDown
        database_load.WrapContents = False
        database_load.Padding = New Padding(0)


        nextexpirepanel.FlowDirection = FlowDirection.TopDown
        nextexpirepanel.WrapContents = False
        nextexpirepanel.Padding = New Padding(0)

        ' A notifier failure is shown but does not stop the rest of loading.
        Try
            OperatingLicenceNotifier.CheckAndNotify(LoggedInUserID)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        filltreebox()
        ' The My.Forms default instances are created on first access, so these settings apply even
        ' to forms not yet open.
        If IsLocalDatabase Then
            Label45.Text = "Organization DB"
            orgpanel1.Visible = True
            Label11.Visible = False
            updatebtn.Visible = False
            My.Forms.SettingsNew.Guna2Button1.Enabled = False
            My.Forms.SettingsNew.Label42.Text = "Please contact your IT department or Dravevex Support for software updates."
            My.Forms.SettingsNew.txtOldPassword.Enabled = False
            My.Forms.SettingsNew.txtNewPassword.Enabled = False
            My.Forms.SettingsNew.txtConfirmNewPassword.Enabled = False
            My.Forms.SettingsNew.Guna2Button4.Enabled = False
            My.Forms.AdminPanel.Guna2Button1.Enabled = False
            My.Forms.AdminPanel.PictureBox3.Visible = True
            My.Forms.AdminPanel.Label2.Visible = True
        Else
            Label45.Text = "Dravevex DB_Global"
            orgpanel1.Visible = False
        End If



        If IsLocalDatabase Then
            Label11.Visible = False
            updatebtn.Visible = False
        Else
            ' Label11 is hidden first and only shown when a newer version is found. Any network or
            ' parse error is swallowed, so an offline start is unaffected.
            Try
                Label11.Visible = False
                Dim jsonUrl As String = My.Settings.AppcastUrl


                Using client As New HttpClient()
                    Dim json As String = Await client.GetStringAsync(jsonUrl)
                    ' The feed must be a JSON object with a string "version" property; a missing
                    ' property throws and lands in the empty Catch.
                    Dim doc = JsonDocument.Parse(json)
                    Dim latestVersion As String = doc.RootElement.GetProperty("version").GetString()


                    Dim currentVersion As String = Application.ProductVersion


                    If IsNewerThan(currentVersion, latestVersion) Then

                        Label11.Text = $"A new version is now available {latestVersion}"
                        Label11.Visible = True
                        updatebtn.Visible = True
                        UpdateNotif.Show(Me)


                    End If
                End Using
            Catch ex As Exception

            End Try
        End If



        lblusername.Text = LoggedInFullName
        ' IsLocalDatabase is reassigned here from My.Settings.ad after the branches above have
        ' used its earlier value. The loading below and every later check use the new value.
        If My.Settings.ad Then
            IsLocalDatabase = True
            LoadEmployeesLocal()
            UpdateDashboardStatsLocal()


        Else
            IsLocalDatabase = False
            LoadEmployees()
            UpdateDashboardStats()
        End If

        netxttoexpire()
        Updater.CheckForUpdatesSilently()

        ' Both branches set the picture the same way. A decode failure leaves an empty picture
        ' instead of aborting the load.
        If IsLocalDatabase Then

            pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom

            If LoggedInProfilePicture IsNot Nothing AndAlso LoggedInProfilePicture.Length > 0 Then
                Try
                    pictureBoxProfile.Image = BytesToImage(LoggedInProfilePicture)
                Catch
                    pictureBoxProfile.Image = Nothing
                End Try
            Else
                pictureBoxProfile.Image = Nothing
            End If
        Else
            pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom

            If LoggedInProfilePicture IsNot Nothing AndAlso LoggedInProfilePicture.Length > 0 Then
                Try
                    pictureBoxProfile.Image = BytesToImage(LoggedInProfilePicture)
                Catch
                    pictureBoxProfile.Image = Nothing
                End Try
            Else
                pictureBoxProfile.Image = Nothing
            End If
        End If

        ' Label12 holds the days left. Below 20, the expiry date turns red, the warning shows and
        ' a notification is added, once per load.
        If Label12.Text < 20 Then
            Label29.ForeColor = Color.Red
            licencewarning.Visible = True
            AddNotification(LoggedInUserID, "warning", "Please check you licence")
        Else
            Label29.ForeColor = Color.Black
            licencewarning.Visible = False
        End If

        Try
            ' The confirmation appears only when EnsureInstalled returns True.
            Dim serviceWasInstalled As Boolean = SBMServiceInstaller.EnsureInstalled()
            If serviceWasInstalled Then
                MessageBox.Show("SBM Service was installed successfully.", "SBM Service", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch serviceEx As Exception
            MessageBox.Show("SBM Service installation error:" & Environment.NewLine & serviceEx.Message, "SBM Service", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        RefreshServiceFirstRunPanel()


        ' Clearing first prevents duplicate entries if Load runs again. DropDownList blocks typed
        ' values, so the selection is always one of the four items, starting at "10".
        cmbPageSize.Items.Clear()

        cmbPageSize.Items.AddRange(New Object() {"10", "20", "50", "All"})


        cmbPageSize.DropDownStyle = ComboBoxStyle.DropDownList


        cmbPageSize.SelectedItem = "10"

        ' This timer fires once, 8 seconds after load: its tick starts forceLogoutTimer at 5
        ' seconds and then stops itself. The first force-logout tick therefore comes about 13
        ' seconds after load.
        Dim logoutStartTimer As New Timer()
        logoutStartTimer.Interval = 8000
        AddHandler logoutStartTimer.Tick, Sub(s, ev)
                                              forceLogoutTimer.Interval = 5000
                                              forceLogoutTimer.Start()

                                              logoutStartTimer.Stop()

                                          End Sub
        logoutStartTimer.Start()

    End Sub

    Private Async Sub Guna2Button7_Click(sender As Object, e As EventArgs) Handles btnsendalert.Click

        ' Suspending layout applies the height change in a single layout pass before the emails
        ' start.
        database_load.SuspendLayout()
        database_load.Height = databaseHeightWithEmailLog
        database_load.ResumeLayout(True)

        ' Disabling the button while the send is awaited prevents overlapping runs. Finally
        ' re-enables it even if sending throws.
        btnsendalert.Enabled = False

        Try
            Await SendExpirationEmailsAsync()
        Finally
            btnsendalert.Enabled = True
        End Try

    End Sub

End Class
