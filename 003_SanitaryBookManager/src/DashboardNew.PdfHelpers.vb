' Builds pieces of a PDF report with iTextSharp: colored status cells, an information box and a
' two-column signature block. All of them are styled through one font helper that loads Segoe UI
' from the Windows fonts folder on first use and falls back to Helvetica. Each row's status comes
' from ResolveStatus, which uses a parseable end date before a raw status word. The same partial
' class also holds dashboard handlers that switch filter modes, tabs and pagination, open the
' settings form on a chosen panel, and log out by clearing the stored device id. Other handlers
' show only the employees who are missing microbiology protocols, then return to the full list.
Imports System.IO
Imports Newtonsoft.Json
Imports Squirrel.SimpleSplat
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices.AccountManagement
Imports System.Security
Imports System.DirectoryServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Guna.UI2.WinForms
Imports System.Net
Imports System.Globalization
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cached base fonts shared by every PdfFont call. EnsurePdfFonts fills both the first time
    ''' text is styled and only reloads while either one is still Nothing.
    ''' </summary>
    Private pdfRegularBaseFont As BaseFont
    Private pdfBoldBaseFont As BaseFont

    ''' <summary>
    ''' Pagination controls. The missing-results view sets this label to "1" and disables both
    ''' arrows, because it shows every matching row at once.
    ''' </summary>
    Friend WithEvents lblCurrentPage As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnNextPage As System.Windows.Forms.PictureBox
    Friend WithEvents btnPreviousPage As System.Windows.Forms.PictureBox

    Private Class TaskLoadItem
        Public Property ID As Integer
        Public Property TaskName As String
        Public Property StartDate As DateTime
        Public Property EndDate As DateTime
        Public Property NotifyBefore As String
        Public Property Notes As String
        Public Property Status As String
    End Class

    Partial Private Class PdfSanitaryBookRow
        ''' <summary>
        ''' One printed report row. Dates stay as display text, StatusKey chooses the colors in
        ''' AddStatusCell, and StatusText is the visible wording.
        ''' </summary>
        Public Property FullName As String
        Public Property StartDate As String
        Public Property EndDate As String
        Public Property Email As String
        Public Property StatusKey As String
        Public Property StatusText As String
    End Class

    ''' <summary>
    ''' Maps the key to a fill and text color after trimming and lower-casing it, so "Expiring" from
    ''' ResolveStatus picks light orange with orange text. "Unknown" and any other key fall to the
    ''' slate fill (241,245,249) with gray text. statusKey must not be Nothing, because Trim is
    ''' called on it directly.
    ''' </summary>
    Private Sub AddStatusCell(table As PdfPTable, statusKey As String, statusText As String)

        Dim fillColor As BaseColor
        Dim textColor As BaseColor

        Select Case statusKey.Trim().ToLowerInvariant()

            Case "valid"
                fillColor = PdfLightGreen
                textColor = PdfGreen

            Case "expiring"
                fillColor = PdfLightOrange
                textColor = PdfOrange

            Case "expired"
                fillColor = PdfLightRed
                textColor = PdfRed

            Case Else
                fillColor = New BaseColor(241, 245, 249)
                textColor = PdfGray

        End Select

        ' The text is 8pt bold through PdfFont, so creating the first status cell can trigger the
        ' font load.
        Dim statusCell As New PdfPCell(
        New Phrase(
            statusText,
            PdfFont(8.0F, True, textColor)
        )
    )

        statusCell.BackgroundColor = fillColor
        ' Only a 0.6pt bottom border is drawn, which gives a row separator line without vertical
        ' grid lines.
        statusCell.Border = Rectangle.BOTTOM_BORDER
        statusCell.BorderColor = PdfBorder
        statusCell.BorderWidthBottom = 0.6F
        statusCell.PaddingTop = 8.0F
        statusCell.PaddingBottom = 8.0F
        statusCell.PaddingLeft = 5.0F
        statusCell.PaddingRight = 5.0F
        statusCell.MinimumHeight = 31.0F
        statusCell.HorizontalAlignment = Element.ALIGN_CENTER
        statusCell.VerticalAlignment = Element.ALIGN_MIDDLE

        table.AddCell(statusCell)

    End Sub

    ''' <summary>
    ''' Uses a full-width one-column table holding a single tinted, padded cell to draw a colored
    ''' box, with 3pt of space before it and 12pt after it.
    ''' </summary>
    Private Sub AddInformationBox(document As Document)

        Dim infoTable As New PdfPTable(1)

        infoTable.WidthPercentage = 100
        infoTable.SpacingBefore = 3.0F
        infoTable.SpacingAfter = 12.0F

        Dim infoCell As New PdfPCell()

        infoCell.BackgroundColor = PdfLightBlue
        infoCell.Border = Rectangle.NO_BORDER
        infoCell.PaddingTop = 9.0F
        infoCell.PaddingBottom = 9.0F
        infoCell.PaddingLeft = 12.0F
        infoCell.PaddingRight = 12.0F

        Dim titleText As New Paragraph(
        "REPORT INFORMATION",
        PdfFont(8.0F, True, PdfPrimary)
    )

        titleText.SpacingAfter = 3.0F

        Dim descriptionText As New Paragraph(
        "This report was generated automatically from the records currently displayed in the application. " &
        "Any active filters in the application are reflected in this PDF.",
        PdfFont(8.5F, False, PdfMuted)
    )

        ' Adding elements to the cell keeps each paragraph's own font and spacing, so the title's
        ' 3pt SpacingAfter separates it from the description.
        infoCell.AddElement(titleText)
        infoCell.AddElement(descriptionText)

        infoTable.AddCell(infoCell)

        document.Add(infoTable)

    End Sub

    ''' <summary>
    ''' Adds a heading and then two equal signature columns. KeepTogether stops the signature table
    ''' from splitting across pages, so it moves whole to the next page when it does not fit.
    ''' </summary>
    Private Sub AddSignatureSection(document As Document)

        Dim sectionTitle As New Paragraph(
        "Authorization",
        PdfFont(10.0F, True, PdfDark)
    )

        sectionTitle.SpacingBefore = 4.0F
        sectionTitle.SpacingAfter = 6.0F

        document.Add(sectionTitle)

        Dim signatureTable As New PdfPTable(2)

        signatureTable.WidthPercentage = 100
        signatureTable.KeepTogether = True
        ' A 1:1 ratio gives each signature block half of the page width.
        signatureTable.SetWidths(New Single() {1.0F, 1.0F})

        signatureTable.AddCell(
        CreateSignatureCell(
            "Prepared by",
            "Name and signature"
        )
    )

        signatureTable.AddCell(
        CreateSignatureCell(
            "Authorized by",
            "Authorized signature and stamp"
        )
    )

        document.Add(signatureTable)

    End Sub

    ''' <summary>
    ''' The outer cell's 26pt top padding leaves blank room for a handwritten signature. A nested
    ''' one-column table then draws only a top border as the signature line, with the title and a
    ''' small hint printed under it.
    ''' </summary>
    Private Function CreateSignatureCell(
    title As String,
    description As String
) As PdfPCell

        Dim cell As New PdfPCell()

        cell.Border = Rectangle.NO_BORDER
        cell.PaddingTop = 26.0F
        cell.PaddingLeft = 8.0F
        cell.PaddingRight = 18.0F
        cell.PaddingBottom = 4.0F

        Dim signatureLineTable As New PdfPTable(1)

        signatureLineTable.WidthPercentage = 100

        ' Left and right padding are zero so the line and its caption start at the same edge.
        Dim lineCell As New PdfPCell()

        lineCell.Border = Rectangle.TOP_BORDER
        lineCell.BorderColor = PdfMuted
        lineCell.BorderWidthTop = 0.8F
        lineCell.PaddingTop = 6.0F
        lineCell.PaddingBottom = 2.0F
        lineCell.PaddingLeft = 0.0F
        lineCell.PaddingRight = 0.0F

        Dim titleText As New Paragraph(
        title,
        PdfFont(8.5F, True, PdfDark)
    )

        titleText.SpacingAfter = 1.0F

        Dim descriptionText As New Paragraph(
        description,
        PdfFont(7.5F, False, PdfMuted)
    )

        lineCell.AddElement(titleText)
        lineCell.AddElement(descriptionText)

        signatureLineTable.AddCell(lineCell)

        cell.AddElement(signatureLineTable)

        Return cell

    End Function

    ''' <summary>
    ''' Decides the status from the end date whenever that date parses. For example, if today is the
    ''' 10th, an end date on the 25th gives 15, so the result is Expiring with "15 days left"; the
    ''' 9th gives -1, so Expired. A date 31 or more days away gives Valid.
    ''' </summary>
    Private Sub ResolveStatus(
    endDateText As String,
    rawStatus As String,
    ByRef statusKey As String,
    ByRef statusText As String
)

        Dim endDate As DateTime

        If TryParseUiDate(endDateText, endDate) Then

            ' Both operands are taken at midnight, so TotalDays is a whole number and the time of
            ' day stored in the end date is ignored.
            Dim daysLeft As Integer = CInt(
            (endDate.Date - DateTime.Today).TotalDays
        )

            If daysLeft < 0 Then

                statusKey = "Expired"
                statusText = "Expired"

            ElseIf daysLeft = 0 Then

                statusKey = "Expiring"
                statusText = "Expires today"

            ElseIf daysLeft <= 30 Then

                statusKey = "Expiring"

                If daysLeft = 1 Then
                    statusText = "1 day left"
                Else
                    statusText = daysLeft.ToString() & " days left"
                End If

            Else

                statusKey = "Valid"
                statusText = "Valid"

            End If

            ' Returning here means a parseable date always overrides whatever rawStatus says.
            Return

        End If

        ' Nothing becomes an empty string, and matching is trimmed and case-insensitive, so "
        ' Running " maps to Valid.
        Select Case If(rawStatus, String.Empty).Trim().ToLowerInvariant()

            Case "valid", "active", "run", "running"

                statusKey = "Valid"
                statusText = "Valid"

            Case "expiring", "warning", "expires soon"

                statusKey = "Expiring"
                statusText = "Expiring"

            Case "expired", "invalid", "inactive"

                statusKey = "Expired"
                statusText = "Expired"

            ' Empty or unrecognised words become Unknown, which AddStatusCell renders gray.
            Case Else

                statusKey = "Unknown"
                statusText = "Unknown"

        End Select

    End Sub

    ''' <summary>
    ''' Tries the exact formats first with the invariant culture, then falls back to a free parse in
    ''' the current culture. Blank input returns False without parsing.
    ''' </summary>
    Private Function TryParseUiDate(
    value As String,
    ByRef parsedDate As DateTime
) As Boolean

        If String.IsNullOrWhiteSpace(value) Then
            Return False
        End If

        ' Formats are tried in list order, so "03/04/2024" is read as 3 April via dd/MM/yyyy.
        ' MM/dd/yyyy only succeeds when the first number cannot be a day, as in 12/25/2024. The
        ' forms with a trailing dot accept text such as "25.12.2024.".
        Dim formats As String() = {
        "dd.MM.yyyy.",
        "dd.MM.yyyy",
        "d.M.yyyy.",
        "d.M.yyyy",
        "yyyy-MM-dd",
        "dd/MM/yyyy",
        "MM/dd/yyyy"
    }

        If DateTime.TryParseExact(
           value.Trim(),
           formats,
           CultureInfo.InvariantCulture,
           DateTimeStyles.AllowWhiteSpaces,
           parsedDate
       ) Then
            Return True
        End If

        ' This fallback depends on the machine's culture settings, so the same text may parse
        ' differently on different machines.
        Return DateTime.TryParse(
           value.Trim(),
           CultureInfo.CurrentCulture,
           DateTimeStyles.AllowWhiteSpaces,
           parsedDate
       )

    End Function

    ''' <summary>
    ''' Bold comes from choosing the separate bold base font while the style stays NORMAL, so the
    ''' heavier weight comes from the font file itself.
    ''' </summary>
    Private Function PdfFont(
    size As Single,
    bold As Boolean,
    color As BaseColor
) As iTextSharp.text.Font

        EnsurePdfFonts()

        Dim baseFont As BaseFont

        If bold Then
            baseFont = pdfBoldBaseFont
        Else
            baseFont = pdfRegularBaseFont
        End If

        Return New iTextSharp.text.Font(baseFont, size, iTextSharp.text.Font.NORMAL, color)

    End Function

    ''' <summary>
    ''' Loads segoeui.ttf and segoeuib.ttf with Identity-H encoding and embedding, so any Unicode
    ''' character the font contains renders and the PDF looks the same on other machines. If either
    ''' load throws, both fonts are replaced with built-in Helvetica in CP1250 without embedding,
    ''' which keeps the regular and bold pair matched.
    ''' </summary>
    Private Sub EnsurePdfFonts()

        If pdfRegularBaseFont IsNot Nothing AndAlso
       pdfBoldBaseFont IsNot Nothing Then

            Exit Sub

        End If

        Try

            Dim systemFonts As String =
            Environment.GetFolderPath(
                Environment.SpecialFolder.Fonts
            )

            Dim regularPath As String =
            Path.Combine(systemFonts, "segoeui.ttf")

            Dim boldPath As String =
            Path.Combine(systemFonts, "segoeuib.ttf")

            pdfRegularBaseFont =
            BaseFont.CreateFont(
                regularPath,
                BaseFont.IDENTITY_H,
                True
            )

            pdfBoldBaseFont =
            BaseFont.CreateFont(
                boldPath,
                BaseFont.IDENTITY_H,
                True
            )

        Catch

            pdfRegularBaseFont =
            BaseFont.CreateFont(
                BaseFont.HELVETICA,
                BaseFont.CP1250,
                False
            )

            pdfBoldBaseFont =
            BaseFont.CreateFont(
                BaseFont.HELVETICA_BOLD,
                BaseFont.CP1250,
                False
            )

        End Try

    End Sub

    ''' <summary>
    ''' Blank or Nothing values print as "-" so table cells are never empty; any other value is only
    ''' trimmed.
    ''' </summary>
    Private Function SafePdfText(value As String) As String

        If String.IsNullOrWhiteSpace(value) Then
            Return "-"
        End If

        Return value.Trim()

    End Function


    ''' <summary>
    ''' Switches to the 30-day expiry view. It repositions the buttons, resets to page 1 and shows
    ''' tab3. Each row's visibility is then set from its end-date text before pagination is
    ''' reapplied.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Guna2Button1.Visible = False
        btnsendalert.Location = New Point(288, 155)
        btnsendalert.Visible = True
        Guna2Button3.Location = New Point(23, 155)
        Guna2Button4.Location = New Point(164, 155)

        activeMemberFilter = MemberFilterMode.Under30Days
        currentPage = 1


        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = True
        tab4.Visible = False
        UpdateTotalCount()

        For Each ctrl As Control In database_load.Controls
            If TypeOf ctrl Is sqldatabaselist Then
                Dim item As sqldatabaselist = DirectCast(ctrl, sqldatabaselist)

                ' Parse konverto nmes tekst liborin leta
                Dim endDate As Date

                If TryParseUiDate(item.enddata.Text, endDate) Then
                    ' Llogarite a ka 30 ditan ose m pak nga data mohim
                    Dim daysLeft As Integer = DateDiff(DateInterval.Day, Today, endDate)

                    ' Rows that expire today through 30 days from now stay visible, while rows
                    ' that are already expired are hidden here.
                    If daysLeft >= 0 AndAlso daysLeft <= 30 Then
                        item.Visible = True ' Shfaqe m nalt

                    Else
                        item.Visible = False ' Fshihe employerin

                    End If
                Else
                    item.Visible = False ' Fshihe nse data nuk njihet
                End If
            End If
        Next
        ApplyPagination()
        UpdateTotalCount()
        ' meni records the active view name; the values set in this class are "soonexpired",
        ' "Invalid", "Expired" and "all".
        meni = "soonexpired"

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    ''' <summary>
    ''' Prepares the settings form with the t2 tab and the mail panel visible before showing it,
    ''' owned by the dashboard.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        SettingsNew.tab1.Visible = False
        SettingsNew.t2.Visible = True
        SettingsNew.t3.Visible = False
        SettingsNew.t4.Visible = False
        SettingsNew.t5.Visible = False
        SettingsNew.t6.Visible = False

        SettingsNew.mailpanel.Visible = True
        SettingsNew.servicepanel.Visible = False
        SettingsNew.login_panel.Visible = False
        SettingsNew.updatepanel.Visible = False
        SettingsNew.aboutpanel.Visible = False

        SettingsNew.Show(Me)
    End Sub

    Private Sub Guna2Button14_Click(sender As Object, e As EventArgs) Handles Guna2Button14.Click
        Dim DbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim DbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim DbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim DbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "YOUR_DB_USER")
        Dim DbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim SslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

        Dim usersExpiring30Days As New List(Of ExpiringUser)
        Dim connectionString As String = GetConnectionString()


        ' Nothing changes unless the user confirms the logout.
        Dim result = MessageBox.Show(
        "Do you want to log out?",
        "Log out",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Question)

        If result = DialogResult.Yes Then

            Try
                Using connection As New MySqlConnection(connectionString)
                    connection.Open()

                    ' Clears device_id for the logged-in user with a parameterised query. A
                    ' failure only shows a message, and the logout still continues.
                    Dim clearDeviceQuery As String =
                    "UPDATE users SET device_id=NULL WHERE id=@userId"

                    Using cmd As New MySqlCommand(clearDeviceQuery, connection)
                        cmd.Parameters.AddWithValue("@userId", LoggedInUserID)
                        cmd.ExecuteNonQuery()
                    End Using

                End Using
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Reset user info & profile picture
            LoggedInUserID = 0
            LoggedInFullName = ""
            LoggedInProfilePicture = Nothing

            ' A new login form is shown and the other forms are closed before Application.Restart
            ' restarts the whole process.
            Dim loginForm As New Form1()

            loginForm.Show()

            ProfilView.Close()
            Settings.Close()
            Activation.Close()
            Add_Employee.Close()
            EditEmployeeForm.Close()
            Application.Restart()

        End If

    End Sub

    ''' <summary>
    ''' Requires a selected member and passes its DatabaseId as the HealthBookId to a modal
    ''' examination form.
    ''' </summary>
    Private Sub Guna2Button15_Click(sender As Object, e As EventArgs) Handles Guna2Button15.Click

        If currentlySelected Is Nothing Then

            MessageBox.Show(
            "Please select a member first.",
            "Sanitary Examination",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            Exit Sub

        End If

        Dim examinationForm As New SanitaryExaminationForm()

        examinationForm.HealthBookId = currentlySelected.DatabaseId
        examinationForm.ShowDialog()

    End Sub

    Private Sub updatebtn_Click(sender As Object, e As EventArgs) Handles updatebtn.Click

        ' SettingsNew here is the form's default instance, so settingsForm and SettingsNew refer
        ' to the same object.
        Dim settingsForm As SettingsNew = SettingsNew

        settingsForm.Show(Me) ' Opens Settings owned by the dashboard

        ' Direct switch to the desired panel
        SettingsNew.tab1.Visible = False
        SettingsNew.t2.Visible = False
        SettingsNew.t3.Visible = False
        SettingsNew.t4.Visible = False
        SettingsNew.t5.Visible = True
        SettingsNew.t6.Visible = False

        ' Ensure other panels are hidden
        SettingsNew.mailpanel.Visible = False
        SettingsNew.servicepanel.Visible = False
        SettingsNew.login_panel.Visible = False
        SettingsNew.updatepanel.Visible = True
        SettingsNew.aboutpanel.Visible = False

        SettingsNew.Panel2.Visible = True

        ' Clicked once its panel shows: a button on a hidden panel ignores PerformClick.
        SettingsNew.Guna2Button1.PerformClick()

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        ' Invalid view: sets the filter and page 1, repaginates, and shows only the t6 tab.
        activeMemberFilter = MemberFilterMode.Invalid
        currentPage = 1
        ApplyPagination()
        UpdateTotalCount()
        t6.Visible = True
        tab1.Visible = False
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        meni = "Invalid"
        Guna2Button4.Location = New Point(164, 155)
        Guna2Button3.Location = New Point(23, 155)

    End Sub

    Private Sub label2da_Click(sender As Object, e As EventArgs) Handles label2da.Click
        ' Expired view: selects tab2 and hides the others after repaginating from page 1.
        activeMemberFilter = MemberFilterMode.Expired
        currentPage = 1
        ApplyPagination()
        tab1.Visible = False
        tab2.Visible = True
        tab3.Visible = False
        tab4.Visible = False
        t6.Visible = False
        meni = "Expired"
    End Sub


    ''' <summary>
    ''' Chooses the local or server loaders according to IsLocalDatabase, then refreshes the count
    ''' and scrollbars. netxttoexpire runs in both cases.
    ''' </summary>
    Public Sub RefreshEmployeesAfterSave()
        If IsLocalDatabase Then

            LoadEmployeesLocal()
            UpdateDashboardStatsLocal()
            UpdateTotalCount()
            SrediScrollBarove()
        Else
            LoadEmployees()
            UpdateDashboardStats()
            UpdateTotalCount()
            SrediScrollBarove()
        End If
        netxttoexpire()
    End Sub
    ''' <summary>
    ''' Counts every row in database_load without uploaded results, whether or not it is currently
    ''' visible. With 3 such rows, the label reads "3 employee(s) are missing...". With none, the
    ''' banner is hidden.
    ''' </summary>
    Private Sub UpdateMissingResultsAlert()

        Dim count As Integer = database_load.Controls.OfType(Of sqldatabaselist)() _
        .Count(Function(x) Not x.HasUploadedResults)

        If count > 0 Then
            pnlMissingResultsAlert.Visible = True
            pnlMissingResultsAlert.Cursor = Cursors.Hand
            lblMissingResultsAlert.Cursor = Cursors.Hand

            lblMissingResultsAlert.Text =
            count.ToString() &
            " employee(s) are missing microbiology protocols. Click to view only those employees."
        Else
            pnlMissingResultsAlert.Visible = False
            lblMissingResultsAlert.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Bound to both the banner panel and its label. Missing rows are recounted at click time, so
    ''' if none remain it only shows a message and changes nothing.
    ''' </summary>
    Private Sub pnlMissingResultsAlert_Click(sender As Object, e As EventArgs) Handles pnlMissingResultsAlert.Click, lblMissingResultsAlert.Click

        Dim missingEmployees = database_load.Controls _
        .OfType(Of sqldatabaselist)() _
        .Where(Function(x) Not x.HasUploadedResults) _
        .ToList()

        If missingEmployees.Count = 0 Then

            MessageBox.Show(
            "There are no employees with missing microbiology protocols.",
            "Information",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )

            Exit Sub

        End If

        ' Layout is suspended so that toggling many rows does not relayout the panel once per row.
        database_load.SuspendLayout()

        Try

            ' Bypasses pagination and shows every employee without results at once, hiding all
            ' other rows.
            For Each item In database_load.Controls.OfType(Of sqldatabaselist)()

                If Not item.HasUploadedResults Then
                    item.Visible = True
                Else
                    item.Visible = False
                End If

            Next

            Label23.Text =
        "Showing " &
        missingEmployees.Count.ToString() &
        " employee(s) with missing microbiology protocols"

            lblCurrentPage.Text = "1"
            btnPreviousPage.Enabled = False
            btnNextPage.Enabled = False

            ' Scrolls back to the top so the first matching row is in view.
            database_load.AutoScrollPosition = New Point(0, 0)

        Finally

            ' The Finally block resumes layout and shows the return controls even if toggling the
            ' rows throws.
            database_load.ResumeLayout(True)
            database_load.PerformLayout()

            Guna2Button6.Visible = True
            Panel1.Visible = True

        End Try

    End Sub

    Private Sub pnlMissingResultsAlert_Paint(sender As Object, e As PaintEventArgs) Handles pnlMissingResultsAlert.Paint

    End Sub

    ''' <summary>
    ''' Returns to the full list from any filtered view, including the missing-results view, whose
    ''' Guna2Button6 and Panel1 it hides again. It reloads rows from the local or server source and
    ''' restores the tab1 button positions.
    ''' </summary>
    Private Sub Guna2Button6_Click_1(sender As Object, e As EventArgs) Handles Guna2Button6.Click, Label23.Click

        refreshbutton.Visible = True
        btnsendalert.Visible = False
        activeMemberFilter = MemberFilterMode.All
        currentPage = 1
        ApplyPagination()
        If IsLocalDatabase Then
            LoadEmployeesLocal()
            UpdateTotalCount()
        Else
            LoadEmployees()
            UpdateTotalCount()
        End If

        tab1.Visible = True
        tab2.Visible = False
        tab3.Visible = False
        tab4.Visible = False
        t6.Visible = False

        ' These positions differ from the ones the filtered views use (23 and 164), because
        ' Guna2Button1 is visible again in this view.
        Guna2Button3.Location = New Point(132, 155)
        Guna2Button4.Location = New Point(271, 155)
        Guna2Button1.Visible = True
        meni = "all"
        Guna2Button6.Visible = False
        Panel1.Visible = False

    End Sub


End Class
