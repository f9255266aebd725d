' Loads health-book records from MySQL into the database_load panel as sqldatabaselist cards, in
' one of two modes: rows with user_id 0 when IsLocalDatabase is set, or rows belonging to users of
' the logged-in group otherwise. Each loader first marks overdue books as 'Expire' on the server,
' then reads the rows and builds one card per row. Each card gets a colour, a warning state and
' handlers for click, delete, edit and profile viewing. After loading, the stats, the total count
' and the page-size filter are refreshed; pageSize and selectedPageSizeLabel carry the paging
' state between clicks and reloads, and ReloadEmployeeList sends deletions back to the right
' loader. Smaller helpers build a connection string, check a Windows service, compare version
' strings and fill a fixed document tree.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

Imports Squirrel
Imports System.Management
Imports System.ServiceProcess
Imports System.Text.Json
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing.Printing

Partial Public Class Dashboard
    Inherits Form
    Private WithEvents clearlog As Guna.UI2.WinForms.Guna2Button
    Private WithEvents download_log As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Guna2Button14 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label9 As Label
    Private WithEvents printDoc As New PrintDocument()
    Public Property DashboardRef As Dashboard
    ''' <summary>
    ''' Adds to the same panel that holds the employee cards; ApplyPageSize only counts
    ''' sqldatabaselist controls, so these controls are never hidden by paging.
    ''' </summary>
    Public Sub AddTaskControl(ctrl As TaskControl)
        database_load.Controls.Add(ctrl)
    End Sub

    Public Function GetFormConnectionString() As String

        If IsLocalDatabase Then
            Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            ' AllowPublicKeyRetrieval lets the MySQL connector fetch the server's public key
            ' during authentication when SSL is not used.
            Return $"Server={dbServer};Port={dbPort};Database={dbName};Uid={dbUser};Pwd={dbPassword};SslMode={sslMode};AllowPublicKeyRetrieval=True;"
        Else
            Return $"Server={My.Settings.GlobalServer};Port=3306;Database=obvevan_healty_book;Uid=obvevan_admin;Pwd=YOUR_DB_PASSWORD;SslMode=Required;AllowPublicKeyRetrieval=True;"
        End If
    End Function
    ''' <summary>
    ''' Counts StartPending as running, so a service that is still starting already returns True.
    ''' Any exception, for example a service that is not installed, gives False.
    ''' </summary>
    Private Function IsSBMServiceRunning() As Boolean
        Try
            Using sc As New ServiceController("SBMService")
                ' Refresh makes Status read the service's current state before the comparison.
                sc.Refresh()
                Return sc.Status = ServiceControllerStatus.Running OrElse
                   sc.Status = ServiceControllerStatus.StartPending
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears the panel and rebuilds it from the health_books rows with user_id 0. Every text
    ''' column is guarded against NULL, and missing dates show as empty text.
    ''' </summary>
    Private Sub LoadEmployeesLocal()
        ' Clearing first keeps a reload from stacking a second set of cards on the old ones.
        ClearAndDispose(database_load)
        Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connectionString As String = GetConnectionString()

        Try
            Using connection As New MySqlConnection(connectionString)
                connection.Open()

                ' Runs before the SELECT so that rows already past end_date come back as 'Expire'.
                ' The status <> 'Expire' condition skips rows that need no change. CURDATE uses
                ' the server's date, while the card colouring below uses the local DateTime.Today.
                Using updateCmd As New MySqlCommand("UPDATE health_books
                   SET status = 'Expire'
                 WHERE end_date < CURDATE()
                   AND status <> 'Expire'
                   AND user_id = 0;", connection)
                    updateCmd.ExecuteNonQuery()
                End Using


                ' Sorting by end_date ascending puts the soonest expiries first, so when
                ' ApplyPageSize shows only the first N cards, those are the ones that stay
                ' visible.
                Dim query As String = "SELECT id, first_name, last_name, start_date, end_date, user_email, status, comment, picture
                   FROM health_books
                  WHERE user_id = 0
                  ORDER BY end_date ASC;"

                Using command As New MySqlCommand(query, connection)
                    Using reader As MySqlDataReader = command.ExecuteReader()
                        While reader.Read()

                            Dim sqldatabaselist As New sqldatabaselist()

                            ' NULL columns become empty strings, so the later Trim, Length and
                            ' Equals calls never see DBNull.
                            Dim firstName As String = If(reader.IsDBNull(reader.GetOrdinal("first_name")), "", reader("first_name").ToString())
                            Dim lastName As String = If(reader.IsDBNull(reader.GetOrdinal("last_name")), "", reader("last_name").ToString())
                            Dim userEmail As String = If(reader.IsDBNull(reader.GetOrdinal("user_email")), "", reader("user_email").ToString())
                            Dim status As String = If(reader.IsDBNull(reader.GetOrdinal("status")), "", reader("status").ToString())
                            Dim comment As String = If(reader.IsDBNull(reader.GetOrdinal("comment")), "", reader("comment").ToString())
                            ' DateTime.MinValue marks a missing date. It is shown as empty text
                            ' and left out of the overdue check.
                            Dim startData As DateTime = If(reader.IsDBNull(reader.GetOrdinal("start_date")), DateTime.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim enddata As DateTime = If(reader.IsDBNull(reader.GetOrdinal("end_date")), DateTime.MinValue, Convert.ToDateTime(reader("end_date")))
                            ' Takes the first letter of each non-empty name; first name "Ann" and
                            ' last name "Lee" give "AL", and an empty first name gives just "L".
                            Dim initials As String = ""
                            If firstName.Length > 0 Then initials &= firstName(0)
                            If lastName.Length > 0 Then initials &= lastName(0)

                            ' The picture column is cast straight to a byte array; for NULL,
                            ' Nothing is passed and LoadProfilePicture handles the empty case.
                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim imageBytes As Byte() = DirectCast(reader("picture"), Byte())
                                sqldatabaselist.LoadProfilePicture(imageBytes)
                            Else
                                sqldatabaselist.LoadProfilePicture(Nothing)
                            End If

                            sqldatabaselist.DatabaseId = Convert.ToInt32(reader("id"))
                            ' Trim drops the joining space when one part is empty, so "" and "Lee"
                            ' give "Lee" rather than " Lee".
                            sqldatabaselist.fullname.Text = (firstName & " " & lastName).Trim()
                            sqldatabaselist.startdata.Text = If(startData = DateTime.MinValue, "", startData.ToString("yyyy-MM-dd"))
                            sqldatabaselist.enddata.Text = If(enddata = DateTime.MinValue, "", enddata.ToString("yyyy-MM-dd"))
                            sqldatabaselist.email.Text = userEmail
                            sqldatabaselist.status = status
                            sqldatabaselist.CommentText = comment
                            sqldatabaselist.EndDate = enddata
                            ' Orange means Invalid (in any letter case) or an end date strictly
                            ' before today. An end date of today stays green, and a missing end
                            ' date (MinValue) also stays green.
                            If status.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse (enddata <> DateTime.MinValue AndAlso enddata.Date < DateTime.Today) Then
                                sqldatabaselist.statuspanel.FillColor = Color.Orange
                            Else
                                sqldatabaselist.statuspanel.FillColor = Color.Green
                            End If
                            ' A non-empty comment alone is enough to show the warning, and the
                            ' label text is the same whether the cause is the comment or the
                            ' Invalid status.
                            If status.Equals("Invalid", StringComparison.OrdinalIgnoreCase) OrElse Not String.IsNullOrEmpty(comment) Then
                                sqldatabaselist.picWarning.Visible = True
                                sqldatabaselist.lblWarning.Visible = True
                                sqldatabaselist.lblWarning.Text = "Invalid user, please check !!!"
                            Else
                                sqldatabaselist.picWarning.Visible = False
                                sqldatabaselist.lblWarning.Visible = False
                                sqldatabaselist.lblWarning.Text = ""
                            End If
                            ' Both Clicked handlers run, in the order they are attached. Each load
                            ' creates new cards, so handlers are never attached twice to the same
                            ' card.
                            AddHandler sqldatabaselist.Clicked, AddressOf UserControl_Clicked
                            AddHandler sqldatabaselist.Clicked, AddressOf UserControl1_Clicked
                            ' A deletion reloads through ReloadEmployeeList, which picks this
                            ' loader in local mode.
                            AddHandler sqldatabaselist.Deleted, AddressOf ReloadEmployeeList
                            AddHandler sqldatabaselist.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler sqldatabaselist.ViewProfileRequested, AddressOf OnViewProfileRequested
                            database_load.Controls.Add(sqldatabaselist)
                        End While
                    End Using
                End Using
                ' Called only after every card has been added, so the stats, the count and the
                ' paging all see the full list.
                UpdateDashboardStats()
                UpdateTotalCount()
                ApplyPageSize()
            End Using
        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' ShowDialog opens the profile modally, so the dashboard waits until it is closed.
    ''' </summary>
    Private Sub OnViewProfileRequested(sender As Object, e As EventArgs)
        Dim ucl = DirectCast(sender, sqldatabaselist)
        Dim prof As New ProfilView()
        prof.HealthBookId = ucl.DatabaseId
        prof.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Opens the profile modelessly with Show, which returns at once, so the history rows are
    ''' loaded while the profile form is already on screen.
    ''' </summary>
    Private Sub UserControl1_Clicked(sender As Object, e As EventArgs)
        Dim ucl = DirectCast(sender, sqldatabaselist)
        Dim prof As New ProfilView()
        prof.HealthBookId = ucl.DatabaseId
        prof.Show(Me)
        Dim userControl2 As sqldatabaselist = DirectCast(sender, sqldatabaselist)
        LoadFailedSanitary(ucl.DatabaseId)
    End Sub
    ''' <summary>
    ''' Joins the machine name and the user name with a hyphen; machine "PC01" and user "admin" give
    ''' "PC01-admin".
    ''' </summary>
    Public Function GetDeviceID88() As String
        Return Environment.MachineName & "-" & Environment.UserName
    End Function
    ''' <summary>
    ''' Reads one health book's failure history, newest first, and adds one Histroy control per row
    ''' to ProfilView.flpHistory. Any exception shows a message and stops the remaining rows from
    ''' being added.
    ''' </summary>
    Private Sub LoadFailedSanitary(hbId As Integer)

        Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", My.Settings.GlobalServer)
        Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")


        Dim connectionString As String = GetConnectionString()
        Try
            Using connection As New MySqlConnection(connectionString)
                connection.Open()

                Using cmd As New MySqlCommand("SELECT fail_date, comment
                 FROM health_book_history
                 WHERE health_book_id = @hb
                 ORDER BY fail_date DESC", connection)

                    ' The id goes in as a parameter instead of being joined into the SQL text.
                    cmd.Parameters.AddWithValue("@hb", hbId)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            Dim history As New Histroy
                            ' Dates are shown as yyyy-MM-dd, the same format used on the employee
                            ' cards.
                            history.lblDate.Text = Convert.ToDateTime(reader("fail_date")).ToString("yyyy-MM-dd")
                            history.komentari.Text = reader("comment").ToString()

                            ProfilView.flpHistory.Controls.Add(history)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the panel as a single vertical, non-wrapping, scrollable column, then replaces its
    ''' contents with the given controls in list order. An empty list leaves the panel empty.
    ''' </summary>
    Public Sub LoadUsersIntoPanel(ByVal panel As FlowLayoutPanel, ByVal userControls As List(Of UserControl))
        With panel
            .AutoScroll = True
            .WrapContents = False
            .FlowDirection = FlowDirection.TopDown
            .AutoSize = False
            .Controls.Clear()
            ' Suspending layout after the panel's own settings are applied lets the loop below add
            ' every control without a layout pass for each one.
            .SuspendLayout()
        End With

        For Each uc As UserControl In userControls
            With uc
                ' AutoSize lets each control size itself to its content, and Dock None leaves its
                ' position to the TopDown flow.
                .Margin = New Padding(5)
                .AutoSize = True
                .Dock = DockStyle.None
            End With
            panel.Controls.Add(uc)
        Next

        With panel
            .ResumeLayout()
            ' Scrolls back to the top so a repopulated list starts at its first item.
            .VerticalScroll.Value = .VerticalScroll.Minimum
            .PerformLayout()
            .Refresh()
        End With
    End Sub
    ''' <summary>
    ''' Friend wrapper so other types in the assembly can trigger LoadNotifications.
    ''' </summary>
    Friend Sub ReloadNotifications()
        LoadNotifications()
    End Sub
    ''' <summary>
    ''' Rebuilds a fixed three-category tree: a root, then the categories, then the document names.
    ''' Clearing first makes repeated calls safe. The "folder" and "file" keys refer to images in
    ''' the TreeView's image list.
    ''' </summary>
    Private Sub filltreebox()
        TreeView1.Nodes.Clear()

        ' Root: Documents
        Dim root As TreeNode = TreeView1.Nodes.Add("Documents")
        root.ImageKey = "folder"
        root.SelectedImageKey = "folder"

        ' Kategorija: Sanitary & Health
        Dim sanitary As TreeNode = root.Nodes.Add("Sanitary & Health")
        sanitary.ImageKey = "folder"
        ' Nodes.Add returns the new node, so its ImageKey can be set on the same line. These file
        ' nodes set no SelectedImageKey, unlike the folder nodes.
        sanitary.Nodes.Add("Water Analysis").ImageKey = "file"
        sanitary.Nodes.Add("Food Safety Analysis").ImageKey = "file"
        sanitary.Nodes.Add("Sanitary Inspection Report").ImageKey = "file"
        sanitary.Nodes.Add("Pest Control Report").ImageKey = "file"
        sanitary.Nodes.Add("Waste Disposal Contract").ImageKey = "file"
        sanitary.Nodes.Add("Hygiene Training Certificate").ImageKey = "file"

        ' Kategorija: HACCP
        Dim haccp As TreeNode = root.Nodes.Add("HACCP")
        haccp.ImageKey = "folder"
        haccp.Nodes.Add("HACCP Plan").ImageKey = "file"
        haccp.Nodes.Add("HACCP Records").ImageKey = "file"
        haccp.Nodes.Add("CCP Monitoring Logs").ImageKey = "file"
        haccp.Nodes.Add("Corrective Actions").ImageKey = "file"
        haccp.Nodes.Add("Internal Audits").ImageKey = "file"

        ' Kategorija: Legal & Compliance
        Dim legal As TreeNode = root.Nodes.Add("Legal & Compliance")
        legal.ImageKey = "folder"
        legal.Nodes.Add("Operating License").ImageKey = "file"
        legal.Nodes.Add("Health Permit").ImageKey = "file"
        legal.Nodes.Add("Environmental Permit").ImageKey = "file"
        legal.Nodes.Add("Fire Safety Certificate").ImageKey = "file"
        legal.Nodes.Add("Risk Assessment").ImageKey = "file"

        ' Expands every level, so all document names are visible without clicking.
        root.ExpandAll()
    End Sub
    ''' <summary>
    ''' Compares versions numerically, part by part: current "1.2.9" against new "1.2.10" gives
    ''' True, where a plain string comparison would not. If either string fails to parse, the result
    ''' is False, so a malformed version never counts as newer.
    ''' </summary>
    Private Function IsNewerThan(currentV As String, newV As String) As Boolean
        Try
            Dim a As New System.Version(currentV)
            Dim b As New System.Version(newV)
            Return b > a
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that the form's localized resources load
    ''' in that language. Any setting other than "en" selects "sr".
    ''' </summary>
    Public Sub New()
        Dim lang As String = My.Settings.Language
        If lang = "en" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("sr")
        End If
        ' Ovaj poziv je potreban jer dizajner generiše kod za formu.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Makes the clicked label bold and the previous one regular, then sets pageSize: "All" in any
    ''' letter case, or any non-numeric text, becomes Nothing and shows every card; "25" gives 25.
    ''' </summary>
    Private Sub PageSizeLabel_Click(sender As Object, e As EventArgs)
        Dim clickedLabel As Label = DirectCast(sender, Label)
        If selectedPageSizeLabel IsNot Nothing Then
            ' A new Font is built because a Font's style cannot be changed in place; family and
            ' size are kept.
            selectedPageSizeLabel.Font = New Font(selectedPageSizeLabel.Font.FontFamily, selectedPageSizeLabel.Font.Size, FontStyle.Regular)
        End If
        clickedLabel.Font = New Font(clickedLabel.Font.FontFamily, clickedLabel.Font.Size, FontStyle.Bold)

        selectedPageSizeLabel = clickedLabel


        If clickedLabel.Text.ToLower() = "all" Then
            pageSize = Nothing
        Else
            Dim parsed As Integer
            If Integer.TryParse(clickedLabel.Text, parsed) Then
                pageSize = parsed
            Else
                pageSize = Nothing
            End If
        End If
        ApplyPageSize()
    End Sub
    ''' <summary>
    ''' Hides cards rather than removing them, counting sqldatabaselist controls in panel order.
    ''' With pageSize 10 and 30 cards, cards 1–10 stay visible and 11–30 are hidden. A pageSize of 0
    ''' or less hides every card, and Nothing shows them all.
    ''' </summary>
    Private Sub ApplyPageSize()
        If pageSize.HasValue Then
            Dim count As Integer = 0
            For Each uc As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                count += 1
                uc.Visible = (count <= pageSize.Value)
            Next
        Else
            For Each uc As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                uc.Visible = True
            Next
        End If
    End Sub
    ''' <summary>
    ''' Loads the books of every user in LoggedInGroupID's group. Unlike the local loader, it has no
    ''' ORDER BY, no NULL guards on the text columns, and no MinValue check when showing or
    ''' colouring dates.
    ''' </summary>
    Public Sub LoadEmployees()
        ClearAndDispose(database_load)

        Dim dbServer As String = RegistrySecureSettings.ReadStringSecure("DbServer", "")
        Dim dbPort As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
        Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
        Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "obvevan_admin")
        Dim dbPassword As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "YOUR_DB_PASSWORD")
        Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")
        Dim connectionString As String = GetConnectionString()

        Try
            Using connection As New MySqlConnection(connectionString)
                connection.Open()

                ' The subquery limits the expiry update to books of users in the logged-in group.
                Using updateCmd As New MySqlCommand("UPDATE health_books 
                 SET status = 'Expire' 
                 WHERE end_date < CURDATE()
                 AND status <> 'Expire'
                 AND user_id IN (SELECT id FROM users WHERE group_id = @gid)", connection)
                    ' The same group id is bound here and in the SELECT below, so the rows updated
                    ' and the rows listed match.
                    updateCmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    updateCmd.ExecuteNonQuery()
                End Using


                ' Columns are read by name, so SELECT * works as long as the named columns exist.
                ' Without ORDER BY, paging shows the first N rows in the order the server returns
                ' them.
                Dim query As String = "SELECT * 
                 FROM health_books 
                 WHERE user_id IN (
                     SELECT id 
                     FROM users 
                     WHERE group_id = @groupId
                 )"

                Using command As New MySqlCommand(query, connection)
                    command.Parameters.AddWithValue("@groupId", LoggedInGroupID)

                    Using reader As MySqlDataReader = command.ExecuteReader()
                        While reader.Read()

                            Dim sqldatabaselist As New sqldatabaselist()


                            ' ToString on a DBNull value gives an empty string, so NULL names show
                            ' as blank.
                            Dim firstName As String = reader("first_name").ToString()
                            Dim lastName As String = reader("last_name").ToString()


                            Dim startData As DateTime = If(reader.IsDBNull(reader.GetOrdinal("start_date")), DateTime.MinValue, Convert.ToDateTime(reader("start_date")))
                            Dim enddata As DateTime = If(reader.IsDBNull(reader.GetOrdinal("end_date")), DateTime.MinValue, Convert.ToDateTime(reader("end_date")))

                            Dim userEmail As String = reader("user_email").ToString()


                            Dim status As String = reader("status").ToString()
                            Dim comment As String = reader("comment").ToString()


                            Dim initials As String = ""
                            If firstName.Length > 0 Then initials &= firstName(0)
                            If lastName.Length > 0 Then initials &= lastName(0)


                            If Not reader.IsDBNull(reader.GetOrdinal("picture")) Then
                                Dim imageBytes As Byte() = DirectCast(reader("picture"), Byte())
                                sqldatabaselist.LoadProfilePicture(imageBytes)
                            Else
                                sqldatabaselist.LoadProfilePicture(Nothing)
                            End If

                            sqldatabaselist.DatabaseId = Convert.ToInt32(reader("id"))
                            sqldatabaselist.fullname.Text = firstName & " " & lastName
                            ' A missing date is still formatted here, so MinValue shows as
                            ' "0001-01-01".
                            sqldatabaselist.startdata.Text = startData.ToString("yyyy-MM-dd")
                            sqldatabaselist.enddata.Text = enddata.ToString("yyyy-MM-dd")
                            sqldatabaselist.email.Text = userEmail
                            sqldatabaselist.status = status
                            sqldatabaselist.CommentText = comment
                            sqldatabaselist.EndDate = enddata

                            ' The comparison is case-sensitive here, and a missing end date
                            ' (MinValue) is before today, so such cards turn orange.
                            If status = "Invalid" OrElse enddata.Date < DateTime.Today Then
                                sqldatabaselist.statuspanel.FillColor = Color.Orange
                            Else
                                sqldatabaselist.statuspanel.FillColor = Color.Green
                            End If
                            If status = "Invalid" OrElse Not String.IsNullOrEmpty(comment) Then
                                sqldatabaselist.picWarning.Visible = True
                                sqldatabaselist.lblWarning.Visible = True
                                sqldatabaselist.lblWarning.Text = "Invalid user, please check !!!"
                            Else
                                sqldatabaselist.picWarning.Visible = False
                                sqldatabaselist.lblWarning.Visible = False
                                sqldatabaselist.lblWarning.Text = ""
                            End If
                            AddHandler sqldatabaselist.Clicked, AddressOf UserControl_Clicked
                            AddHandler sqldatabaselist.Clicked, AddressOf UserControl1_Clicked
                            ' Deleting a card calls ReloadEmployeeList, which reloads with
                            ' whichever loader matches the current mode.
                            AddHandler sqldatabaselist.Deleted, AddressOf ReloadEmployeeList
                            AddHandler sqldatabaselist.EditRequested, AddressOf UserControl_EditRequested
                            AddHandler sqldatabaselist.ViewProfileRequested, AddressOf OnViewProfileRequested

                            database_load.Controls.Add(sqldatabaselist)
                        End While
                    End Using
                End Using
                UpdateDashboardStats()
                UpdateTotalCount()
                ApplyPageSize()
            End Using
        Catch ex As MySqlException
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the list the current mode shows: user 0's books locally, the group's otherwise.
    ''' </summary>
    Private Sub ReloadEmployeeList(sender As Object, e As EventArgs)
        If IsLocalDatabase Then LoadEmployeesLocal() Else LoadEmployees()
    End Sub
End Class
