' One row in a list of health-book records, showing status, dates, contact details and a photo,
' and raising events so the owning list can react to clicks, edits, profile views and deletions.
' Two shared flags, IsSearchHighlighted and the uploaded-results flag, choose the row tint through
' ApplyBaseRowColor, which also runs after every hover so the tint comes back. Setting status
' reads the end-date label, so that label must be filled before status is assigned. The delete
' handler removes child rows before parent rows inside one transaction, and the context menu
' reuses the same buttons through PerformClick.
Imports System.Diagnostics.Eventing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient

Public Class sqldatabaselist

    ' IsSelected property – used to remember whether this row is highlighted for editing
    Public Property IsSelected As Boolean = False

    ''' <summary>
    ''' Raised only for left clicks on the row or its labels; right clicks are left to the context
    ''' menu.
    ''' </summary>
    Public Event Clicked As EventHandler

    Public Event EditRequested(sender As Object, e As EventArgs)

    Public Property DatabaseId As Integer

    ''' <summary>
    ''' Raised only after every delete statement has succeeded, so a listener can drop this row from
    ''' the list.
    ''' </summary>
    Public Event Deleted(sender As Object, e As EventArgs)

    Public Property EndDate As Date

    Public Property CommentText As String

    Public Property comment As String

    Public Event ViewProfile As Action(Of Integer)

    ''' <summary>
    ''' Raised by the view-profile button and by the context-menu item, which clicks that button.
    ''' </summary>
    Public Event ViewProfileRequested As EventHandler

    ''' <summary>
    ''' Holds the card opened when the pointer enters the photo; it is Nothing while no card is
    ''' shown.
    ''' </summary>
    Private hoverForm As HoverCard = Nothing

    ''' <summary>
    ''' One menu instance is shared by the row and every nested child control.
    ''' </summary>
    Private rowContextMenu As ContextMenuStrip

    'HIGHLIGHT SEARCH RESULT
    Public Property IsSearchHighlighted As Boolean = False
    ''' <summary>
    ''' Starts True, so a row is not tinted as incomplete until the owner says so.
    ''' </summary>
    Private _hasUploadedResults As Boolean = True

    'HIGHLIGHT INCOMPLETE
    Public Property HasUploadedResults As Boolean
        Get
            Return _hasUploadedResults
        End Get
        Set(value As Boolean)
            _hasUploadedResults = value
            ' Repaints at once. Setting IsSearchHighlighted alone does not repaint, so set it
            ' before this property or before the next mouse leave.
            ApplyBaseRowColor()
        End Set
    End Property

    ''' <summary>
    ''' Picks one fill colour by priority: search highlight first, then missing uploads, then
    ''' transparent. A search hit that also lacks uploads still shows the search colour.
    ''' </summary>
    Private Sub ApplyBaseRowColor()
        ' Search has highest visual priority
        If IsSearchHighlighted Then
            Guna2Panel3.FillColor = Color.FromArgb(255, 250, 220)

            ' Incomplete rows
        ElseIf Not _hasUploadedResults Then
            Guna2Panel3.FillColor = Color.FromArgb(255, 235, 238)

            ' Normal rows
        Else
            Guna2Panel3.FillColor = Color.Transparent
        End If
    End Sub

    'construct connection to database
    Public Function GetFormConnectionString() As String

        ' Local mode reads each part from RegistrySecureSettings and falls back to the given
        ' default when a value is absent. The other mode uses the saved global server with fixed
        ' values for the remaining parts.
        If IsLocalDatabase Then
            Dim server As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim db As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim uid As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim pwd As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Return $"Server={server};Port={port};Database={db};Uid={uid};Pwd={pwd};SslMode={sslMode};AllowPublicKeyRetrieval=True;"

        Else
            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=obvevan_healty_book;Uid=app_admin;Pwd=YOUR_DB_PASSWORD;SslMode=Required;AllowPublicKeyRetrieval=True;"
        End If


    End Function


    ''' <summary>
    ''' Each assignment recolours the status badge, even when the value is unchanged.
    ''' </summary>
    Public Property status As String
        Get
            Return _status
        End Get
        Set(value As String)
            _status = value
            UpdateStatusColor()
        End Set
    End Property
    Private _status As String
    ''' <summary>
    ''' A status of Invalid, matched case-insensitively, wins over the date. Otherwise the end-date
    ''' label decides: a date before today gives Expired, today or later gives Valid, and text that
    ''' will not parse gives Unknown.
    ''' </summary>
    Private Sub UpdateStatusColor()
        If status IsNot Nothing AndAlso status.Equals("Invalid", StringComparison.OrdinalIgnoreCase) Then
            statuspanel.FillColor = Color.MistyRose
            lblstatus.ForeColor = Color.Red
            ' The badge text for an Invalid status is Positive, whatever the end date is.
            lblstatus.Text = "Positive"
            Me.BackColor = Color.White

        Else
            Dim expiryDate As DateTime

            ' Parsing uses the current culture, so the label text must be in a format that culture
            ' accepts; empty text falls to Unknown.
            If DateTime.TryParse(enddata.Text, expiryDate) Then
                ' Only the date parts are compared, so an end date equal to today still counts as
                ' Valid.
                If expiryDate.Date < Date.Today Then
                    statuspanel.FillColor = Color.PeachPuff
                    lblstatus.ForeColor = Color.DarkOrange
                    lblstatus.Text = "Expired"
                Else
                    statuspanel.FillColor = Color.Honeydew
                    lblstatus.ForeColor = Color.Green
                    lblstatus.Text = "Valid"
                End If
            Else
                statuspanel.FillColor = Color.LightGray
                lblstatus.ForeColor = Color.Gray
                lblstatus.Text = "Unknown"
            End If

            Me.BackColor = Color.White
        End If
    End Sub

#Region "Right mouse click"

    ''' <summary>
    ''' One handler covers the row and every label, so a left click anywhere on the row raises
    ''' Clicked once.
    ''' </summary>
    Private Sub sqldatabaselist_Click(sender As Object, e As MouseEventArgs) Handles Me.MouseClick, Guna2Panel3.MouseClick, statuspanel.MouseClick, lblstatus.MouseClick, startdata.MouseClick, fullname.MouseClick, enddata.MouseClick, email.MouseClick, lblphone.MouseClick, lblWarning.MouseClick
        ' The right button opens the row's menu instead.
        If e.Button = MouseButtons.Left Then RaiseEvent Clicked(Me, EventArgs.Empty)
    End Sub

    Private Sub sqldatabaselist_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Built on Load, when the designer has already created the child controls, so the
        ' recursive assignment reaches all of them.
        CreateRowContextMenu()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Profile Operations"
    Public ReadOnly Property ProfileImage As Image
        Get
            Return profilePictureBox.Image
        End Get
    End Property

    ''' <summary>
    ''' The decoded image is copied into a new Bitmap so both the stream and the source image can be
    ''' disposed; GDI+ needs the stream kept open for an image read from it. Null or empty data
    ''' leaves the current picture unchanged.
    ''' </summary>
    Public Sub LoadProfilePicture(imageData As Byte())
        If imageData IsNot Nothing AndAlso imageData.Length > 0 Then
            Using ms As New MemoryStream(imageData)
                Using img As Image = Image.FromStream(ms)
                    profilePictureBox.Image = New Bitmap(img)
                End Using
            End Using
        Else

        End If
    End Sub

#End Region

#Region "Designer properties"
    Private Sub guna2Button1_MouseEnter(sender As Object, e As EventArgs)
        ' A selected row keeps its colour; other rows turn light blue on hover and whitesmoke on
        ' leave.
        If Not IsSelected Then Me.BackColor = Color.LightBlue
    End Sub

    Private Sub guna2Button1_MouseLeave(sender As Object, e As EventArgs)
        If Not IsSelected Then Me.BackColor = Color.WhiteSmoke
    End Sub

    'delete human from database
    Private Sub delete_user_btn_Click(sender As Object, e As EventArgs)

        ' Three deletes run in order on one connection, history and results before the
        ' health_books row. Deleted is raised only if none of them throws.
        Dim result As DialogResult = MessageBox.Show(
        "Are you sure you want to delete this user and ALL related data (history + results)?",
        "Delete Confirmation",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning
    )

        If result <> DialogResult.Yes Then Exit Sub

        Dim connString As String = GetConnectionString()

        Try
            Using conn As New MySqlConnection(connString)
                conn.Open()

                ' 1. Delete history for this user
                Using cmdHistory As New MySqlCommand("DELETE FROM health_book_history 
             WHERE health_book_id = @id", conn)
                    cmdHistory.Parameters.AddWithValue("@id", DatabaseId)
                    cmdHistory.ExecuteNonQuery()
                End Using

                ' 2. Delete results for this user
                Using cmdResults As New MySqlCommand("DELETE FROM health_book_results 
             WHERE health_book_id = @id", conn)
                    cmdResults.Parameters.AddWithValue("@id", DatabaseId)
                    cmdResults.ExecuteNonQuery()
                End Using

                ' 3. Delete the user
                Using cmdUser As New MySqlCommand("DELETE FROM health_books 
             WHERE id = @id", conn)
                    cmdUser.Parameters.AddWithValue("@id", DatabaseId)
                    cmdUser.ExecuteNonQuery()
                End Using

            End Using

            MessageBox.Show("User has been successfully deleted (including history and results).",
            "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

            RaiseEvent Deleted(Me, EventArgs.Empty)

        Catch ex As Exception
            MessageBox.Show("Error while deleting: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub statuspanel_Paint(sender As Object, e As PaintEventArgs)

    End Sub
#End Region

    Private Sub guna2Button2_Click(sender As Object, e As EventArgs)
        RaiseEvent ViewProfileRequested(Me, EventArgs.Empty)

    End Sub

    Private Sub picWarning_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnviewprofile_Click(sender As Object, e As EventArgs)
        RaiseEvent ViewProfileRequested(Me, EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Each entry creates a fresh HoverCard filled with the row's name, dates, remaining days and
    ''' photo, then places it beside the photo inside the screen's work area.
    ''' </summary>
    Private Sub profilePictureBox_MouseEnter(sender As Object, e As EventArgs) Handles profilePictureBox.MouseEnter
        hoverForm = New HoverCard()

        Dim fullNameText As String = Me.fullname.Text
        Dim startDateText As String = Me.startdata.Text
        Dim endDateText As String = Me.enddata.Text

        Dim daysLeft As String = ""
        Dim enddatetext2 As String = Me.enddata.Text
        Dim parsedEndDate As Date = Nothing

        ' Example: an end date three days after today gives a diff of 3, shown as "3 day(s) left".
        ' Today gives "0 day(s) left", and yesterday gives -1, shown as Expired.
        If Date.TryParse(enddatetext2, parsedEndDate) Then
            Dim endDateParsed As Date = Date.Parse(Me.enddata.Text)
            Dim diff As Integer = (endDateParsed - Date.Today).Days
            daysLeft = If(diff >= 0, $"{diff} day(s) left", "Expired")
        Else
            daysLeft = "Unknown"
        End If

        hoverForm.SetData(fullNameText, startDateText, endDateText, daysLeft, Me.profilePictureBox.Image)

        Dim screenPoint As Point = profilePictureBox.PointToScreen(Point.Empty)

        ' Work area of the screen where the control is
        Dim workArea As Rectangle = Screen.FromControl(profilePictureBox).WorkingArea

        ' hoverForm size (after SetData you know it, or use fixed)
        Dim hoverSize As Size = hoverForm.Size

        ' Horizontal position
        Dim x As Integer = screenPoint.X + profilePictureBox.Width + 10
        Dim y As Integer = screenPoint.Y

        ' If HoverCard goes below screen, shift it up
        If y + hoverSize.Height > workArea.Bottom Then
            y = screenPoint.Y - hoverSize.Height
        End If

        ' If HoverCard goes beyond the right edge, shift it to the left
        If x + hoverSize.Width > workArea.Right Then
            x = screenPoint.X - hoverSize.Width - 10
        End If

        hoverForm.Location = New Point(x, y)


        hoverForm.Show()

    End Sub

    ''' <summary>
    ''' Closes and disposes the card, then clears the field so the next hover starts clean.
    ''' </summary>
    Private Sub profilePictureBox_MouseLeave(sender As Object, e As EventArgs)
        If hoverForm IsNot Nothing Then
            hoverForm.Close()
            hoverForm.Dispose()
            hoverForm = Nothing
        End If
    End Sub

    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub

    ''' <summary>
    ''' The hover fill covers any search or incomplete tint until the pointer leaves.
    ''' </summary>
    Private Sub Guna2Panel3_MouseHover(sender As Object, e As EventArgs) Handles Guna2Panel3.MouseHover, statuspanel.MouseHover, lblstatus.MouseHover, startdata.MouseHover, fullname.MouseHover, enddata.MouseHover, email.MouseHover, lblphone.MouseHover, lblWarning.MouseHover
        Guna2Panel3.FillColor = Color.FromArgb(245, 248, 252)
        statuspanel.BackColor = Color.Transparent
    End Sub

    Private Sub lblstatus_MouseLeave(sender As Object, e As EventArgs) Handles Guna2Panel3.MouseLeave, statuspanel.MouseLeave, lblstatus.MouseLeave, startdata.MouseLeave, fullname.MouseLeave, enddata.MouseLeave, email.MouseLeave, lblphone.MouseLeave, lblWarning.MouseLeave
        ' Brings back the search, incomplete or transparent fill that hovering replaced.
        ApplyBaseRowColor()
        statuspanel.BackColor = Color.Transparent
    End Sub

    Private Sub btnedituser_Click(sender As Object, e As EventArgs) Handles btnedituser.Click

        RaiseEvent EditRequested(Me, EventArgs.Empty)
    End Sub

    Private Sub btnviewprofile_Click_1(sender As Object, e As EventArgs) Handles btnviewprofile.Click
        RaiseEvent ViewProfileRequested(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Asks first and does nothing unless the user picks Yes. The six deletes then run in one
    ''' transaction, each row type before the rows it points to: microbiology and clinical findings
    ''' are matched through their examination, then examinations, history, results, and finally the
    ''' health_books row.
    ''' </summary>
    Private Sub delete_user_btn_Click_1(sender As Object, e As EventArgs) Handles delete_user_btn.Click

        Dim result As DialogResult = MessageBox.Show(
        "Are you sure you want to delete this user and ALL related data?" & Environment.NewLine & Environment.NewLine &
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

        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim connString As String = GetConnectionString()

        Try

            Using conn As New MySqlConnection(connString)
                conn.Open()

                ' Every command gets this transaction, so either all six deletes are kept or none
                ' are.
                Using tran As MySqlTransaction = conn.BeginTransaction()
                    Try
                        ' 1. Bacteriological
                        Using cmdSanitaryMicrobiology As New MySqlCommand(
                        "DELETE sm
                         FROM sanitary_microbiology sm
                         INNER JOIN sanitary_examinations se
                            ON se.id = sm.examination_id
                         WHERE se.health_book_id = @id;",
                        conn, tran)

                            cmdSanitaryMicrobiology.Parameters.AddWithValue("@id", DatabaseId)
                            cmdSanitaryMicrobiology.ExecuteNonQuery()
                        End Using

                        ' 2. Clinical findings
                        Using cmdClinicalFindings As New MySqlCommand(
                        "DELETE scf
                         FROM sanitary_clinical_findings scf
                         INNER JOIN sanitary_examinations se
                            ON se.id = scf.examination_id
                         WHERE se.health_book_id = @id;",
                        conn, tran)

                            cmdClinicalFindings.Parameters.AddWithValue("@id", DatabaseId)
                            cmdClinicalFindings.ExecuteNonQuery()
                        End Using

                        ' 3. Sanitary examinations
                        Using cmdExaminations As New MySqlCommand(
                        "DELETE FROM sanitary_examinations
                         WHERE health_book_id = @id;",
                        conn, tran)

                            cmdExaminations.Parameters.AddWithValue("@id", DatabaseId)
                            cmdExaminations.ExecuteNonQuery()
                        End Using

                        ' 4. Health book history
                        Using cmdHistory As New MySqlCommand(
                        "DELETE FROM health_book_history
                         WHERE health_book_id = @id;",
                        conn, tran)

                            cmdHistory.Parameters.AddWithValue("@id", DatabaseId)
                            cmdHistory.ExecuteNonQuery()
                        End Using

                        ' 5. Health book results / files
                        Using cmdResults As New MySqlCommand(
                        "DELETE FROM health_book_results
                         WHERE health_book_id = @id;",
                        conn, tran)

                            cmdResults.Parameters.AddWithValue("@id", DatabaseId)
                            cmdResults.ExecuteNonQuery()
                        End Using

                        ' 6. Main user record
                        Using cmdUser As New MySqlCommand(
                        "DELETE FROM health_books
                         WHERE id = @id;",
                        conn, tran)

                            cmdUser.Parameters.AddWithValue("@id", DatabaseId)
                            cmdUser.ExecuteNonQuery()
                        End Using

                        ' Reached only when all six statements ran without an exception.
                        tran.Commit()

                    Catch ex As Exception
                        ' A failing rollback is swallowed so that the original exception is the
                        ' one rethrown to the outer handler and shown to the user.
                        Try
                            tran.Rollback()
                        Catch
                        End Try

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

            ' Raised only after the commit and the success message; any error skips it.
            RaiseEvent Deleted(Me, EventArgs.Empty)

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
    ''' Closes the card opened by the matching MouseEnter.
    ''' </summary>
    Private Sub profilePictureBox_MouseLeave_1(sender As Object, e As EventArgs) Handles profilePictureBox.MouseLeave
        hoverForm.Close()
    End Sub

#Region "Context menu"
    ''' <summary>
    ''' Each menu item clicks the matching button, so the menu runs the same handlers as the
    ''' buttons, including the delete confirmation.
    ''' </summary>
    Private Sub CreateRowContextMenu()
        rowContextMenu = New ContextMenuStrip()

        ' Options
        Dim viewProfileItem As New ToolStripMenuItem("View profile")
        AddHandler viewProfileItem.Click, Sub() btnviewprofile.PerformClick()
        Dim editItem As New ToolStripMenuItem("Edit employee")
        AddHandler editItem.Click, Sub() btnedituser.PerformClick()
        Dim deleteItem As New ToolStripMenuItem("Delete employee")
        AddHandler deleteItem.Click, Sub() delete_user_btn.PerformClick()


        rowContextMenu.Items.Add(viewProfileItem)
        rowContextMenu.Items.Add(editItem)
        rowContextMenu.Items.Add(New ToolStripSeparator())
        rowContextMenu.Items.Add(deleteItem)

        Me.ContextMenuStrip = rowContextMenu
        SetContextMenuForChildren(Me)
    End Sub

    ''' <summary>
    ''' WinForms children do not take their parent's ContextMenuStrip. Without this walk,
    ''' right-clicking a label or nested panel would show no menu, so the method recurses into every
    ''' container.
    ''' </summary>
    Private Sub SetContextMenuForChildren(parent As Control)
        For Each c As Control In parent.Controls
            c.ContextMenuStrip = rowContextMenu
            If c.HasChildren Then
                SetContextMenuForChildren(c)
            End If
        Next
    End Sub

#End Region
End Class
