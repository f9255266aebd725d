Imports System.IO
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' Documents (save through WaterAnalisisNew, the list, its status rules), operating licence mails
' and My_Document on the local database, as the test's own user and group. Needs a display (xvfb-run):
' file dialogs are answered and message boxes closed as a user would.
Public Class DocumentTests
    Implements IDisposable

    ''' <summary>
    ''' A new user is made for each test, so each test starts with no documents of its own.
    ''' </summary>
    Private ReadOnly user As New TestUser()
    Private ReadOnly pdf As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N") & ".pdf")

    Public Sub New()
        ' The user is signed in with a group of its own, so the lists and refreshes see only its
        ' rows.
        user.SignInWithAGroupOfItsOwn()
        ' The file needs only a name and content to be uploaded; only its base name is checked
        ' after a save.
        File.WriteAllText(pdf, "%PDF-1.4 test")
    End Sub

    <Fact>
    Public Sub WaterAnalysisIsSavedAndAnEditKeepsTheChangeAndTheFile()
        Using form As New WaterAnalisisNew With {.CurrentDocumentType = "water"}
            form.Show()
            form.txtDocName.Text = "Well water"
            form.chkExpire.Checked = True
            ' 3 days is within the water rule's 0 to 5 days, so the row is saved as "Expiring
            ' soon".
            form.dtValidUntil.Value = Date.Today.AddDays(3)
            form.cmbprio.SelectedItem = "High"
            Click(form.btnuploadattach, pdf)
            Click(form.btnsavedata)
        End Using
        ' The priority is saved in lowercase, and the file is saved under its base name.
        Assert.Equal("Well water|Expiring soon|3|high|" & Path.GetFileName(pdf), Saved("water", "doc_name, status, days_left, priority, file_name"))

        ' The edit opens the newest water row by its id. After the save the new notes are kept,
        ' while the days and the file stay unchanged.
        Using form As New WaterAnalisisNew With {.EditMode = True, .EditId = CInt(Saved("water", "id"))}
            form.Show()
            Assert.Equal("Well water", form.txtDocName.Text)
            form.txtnotes.Text = "Chlorine ok"
            Click(form.btnsavedata)
        End Using
        Assert.Equal("Well water|Chlorine ok|3|" & Path.GetFileName(pdf), Saved("water", "doc_name, notes, days_left, file_name"))
    End Sub

    <Fact>
    Public Sub OperatingLicenceIsSavedWithItsMailAndTheFormCloses()
        Dim form As New WaterAnalisisNew With {.CurrentDocumentType = "operating_licence"}
        ' The panel of this type is made visible before Show, as a user who chose this type would
        ' see it.
        form.haccp_operating_license_panel.Visible = True
        form.Show()
        form.licname.Text = "Licence A"
        form.txtLicenceNumber.Text = "L-1"
        form.issuedby.Text = "City"
        form.validuntil.Value = Date.Today.AddDays(10)
        form.mailtxt.Text = "lic@example.test"
        Click(form.Guna2Button8, pdf)
        Click(form.Guna2Button10)

        ' After a licence save the form disposes itself, which is why it is not in a Using block.
        Assert.True(form.IsDisposed)
        Assert.Equal("Licence A|L-1|City|Active|lic@example.test|" & Path.GetFileName(pdf), Saved("operating_licence", "doc_name, licence_number, issued_by, status, user_mail, file_name"))
    End Sub

    <Fact>
    Public Sub HealthPermitIsSavedWithItsNumberIssuerAndMail()
        Using form As New WaterAnalisisNew With {.CurrentDocumentType = "health_permit"}
            form.haccp_health_permin_panel.Visible = True
            form.Show()
            form.txtPermitName.Text = "Permit H"
            form.txtPermitNumber.Text = "H-7"
            form.txtIssuedby.Text = "Health office"
            form.permitemail.Text = "h@example.test"
            ' 20 days is within the 30-day rule of this type, so the permit is "Expiring soon".
            form.permitvaliduntil.Value = Date.Today.AddDays(20)
            Click(form.Guna2Button11, pdf)
            Click(form.Guna2Button13)
        End Using
        Assert.Equal("Permit H|H-7|Health office|h@example.test|Expiring soon|20", Saved("health_permit", "doc_name, licence_number, issued_by, user_mail, status, days_left"))
    End Sub

    <Fact>
    Public Sub EnvironmentalPermitIsSavedAsTheNextVersion()
        ' The same permit is saved twice, so the newest row is version 2 with 50 days left.
        For Each days In {40, 50}
            Using form As New WaterAnalisisNew With {.CurrentDocumentType = "environment_permit"}
                form.Guna2Panel1.Visible = True
                form.Show()
                form.txtEnvPermitName.Text = "Permit E"
                form.dtEnvValidUntil.Value = Date.Today.AddDays(days)
                Click(form.Guna2Button14, pdf)
                Click(form.Guna2Button16)
            End Using
        Next
        Assert.Equal("Permit E|Valid|50|2", Saved("environment_permit", "doc_name, status, days_left, doc_version"))
    End Sub

    <Fact>
    Public Sub FireCertificateNeedsAFilePickedOnItsOwnPanelAndKeepsItsIssuer()
        Using form As New WaterAnalisisNew With {.CurrentDocumentType = "fire_safety_certificate"}
            form.Guna2Panel1.Visible = True
            form.Show()
            ' The file is picked through the other panel's button, so the fire panel's own
            ' attachment stays empty.
            Click(form.Guna2Button14, pdf)
            form.Guna2Panel1.Visible = False
            form.FSCI.Visible = True
            form.txtFireCertName.Text = "Fire cert"
            form.FSissue.Text = "Fire department"
            form.dtFireValidUntil.Value = Date.Today.AddDays(-1)

            ' Without its own file the save shows one message box and writes no row.
            Assert.Equal(1, Click(form.Guna2Button19))
            Assert.Null(Saved("fire_safety_certificate", "id"))
            Assert.Equal("", form.FSattach.Text)

            Click(form.Guna2Button17, pdf)
            Click(form.Guna2Button19)
        End Using
        ' The issuer is saved in notes with an "Issued by: " prefix, and a date one day in the
        ' past gives "Expired".
        Assert.Equal("Fire cert|Issued by: Fire department|Expired|-1", Saved("fire_safety_certificate", "doc_name, notes, status, days_left"))
    End Sub

    <Fact>
    Public Sub RiskAssessmentIsSavedWithItsPriority()
        Using form As New WaterAnalisisNew With {.CurrentDocumentType = "risk_assessment"}
            form.RiskAssessmentpanel.Visible = True
            form.Show()
            form.txtRiskName.Text = "Risk R"
            form.dtRiskValidUntil.Value = Date.Today.AddDays(100)
            form.cmbRiskPriority.SelectedItem = "Medium"
            Click(form.Guna2Button20, pdf)
            Click(form.Guna2Button22)
        End Using
        Assert.Equal("Risk R|medium|Valid|100|" & Path.GetFileName(pdf), Saved("risk_assessment", "doc_name, priority, status, days_left, file_name"))
    End Sub

    <Fact>
    Public Sub ListsRefreshDaysLeftAndStatusByEachTypesRuleInTheirOwnGroupOnly()
        ' Each case is a type, the days left and the status the refresh must give: water is
        ' expiring from 0 to 5 days, the other types shown up to 30 days; a licence past 30 days
        ' is "Active" and not "Valid".
        Dim cases = {("water", -1, "Expired"), ("water", 0, "Expiring soon"), ("water", 5, "Expiring soon"), ("water", 6, "Valid"),
                     ("health_permit", 30, "Expiring soon"), ("fire_safety_certificate", 31, "Valid"),
                     ("operating_licence", 30, "Expiring soon"), ("operating_licence", 31, "Active")}
        For Each c In cases
            ' Every row starts with status 'stale', so each changed status comes from the refresh.
            AddRow(user.Id, c.Item1, c.Item1 & c.Item2, c.Item2)
        Next
        Using other As New TestUser()
            Try
                AddRow(other.Id, "water", "Theirs", -1)
                Using list As New UC_WaterAnalysis()
                    ' Loading the water list refreshes the rows of every type in the user's group,
                    ' while another user's row keeps 'stale'.
                    list.LoadData("water")
                End Using

                For Each c In cases
                    ' The condition replaces Saved's default ORDER BY and picks each case's row by
                    ' its unique name.
                    Assert.Equal(c.Item3 & "|" & c.Item2, Saved(c.Item1, "status, days_left", "AND doc_name = '" & c.Item1 & c.Item2 & "'"))
                Next
                Assert.Equal("stale", Execute("SELECT status FROM water_analysis WHERE user_id = @p0", other.Id))
            Finally
                Execute("DELETE FROM water_analysis WHERE user_id = @p0", other.Id)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheListShowsTheNewestActiveDocumentsFirstAndANameOpensItsArchive()
        AddRow(user.Id, "water", "Older", 40, "created_at = NOW() - INTERVAL 2 DAY")
        AddRow(user.Id, "water", "Newer", 40, "created_at = NOW() - INTERVAL 1 DAY")
        AddRow(user.Id, "water", "Archived", 40, "is_archived = 1")
        AddRow(user.Id, "water", "Disabled", 40, "is_disabled = 1")
        ' The archived, disabled and food rows must not be listed, and of the two left the newer
        ' one comes first.
        AddRow(user.Id, "food", "Other type", 40)

        Using list As New UC_WaterAnalysis With {.CurrentDocumentType = "water"}
            list.LoadData("water")
            Dim rows = list.flpRows.Controls.OfType(Of ucWaterAnalysisRow)().ToList()
            Assert.Equal({"Newer", "Older"}, rows.Select(Function(r) r.lblDocName.Text))

            ' Clicking a document's name opens its Archive form, titled with the name, a version
            ' and the days left.
            Dim opened = DialogAnswers.During(Sub() Raise(rows(0).lblDocName, "OnClick", EventArgs.Empty))
            Dim archive = opened.Forms.OfType(Of Archive)().Single()
            Assert.StartsWith("Newer  (v1.0.1) | 40 days left", archive.Controls.Find("lblActiveDocTitle", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub ALicenceEndingWithin30DaysIsMailedOnceADayAndAFailedSendIsNotLogged()
        AddRow(user.Id, "operating_licence", "Licence M", 10, "user_mail = 'lic@example.test'")
        ' Port 2527 is used first with nothing listening there, so the send fails and no log row
        ' is written.
        Using New SavedMailSettings(2527)
            ' Nothing listens on the port yet.
            OperatingLicenceNotifier.CheckAndNotify(user.Id)
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM notification_log WHERE user_id = @p0", user.Id))

            Using sink As New SmtpSink(2527)
                OperatingLicenceNotifier.CheckAndNotify(user.Id)
                ' The second call on the same day sends nothing more, so the sink receives one
                ' mail and the log holds one row for today.
                OperatingLicenceNotifier.CheckAndNotify(user.Id)
                Assert.Equal({"lic@example.test"}, sink.Recipients)
            End Using
            Assert.Equal(1L, Execute("SELECT COUNT(*) FROM notification_log WHERE user_id = @p0 AND notify_date = CURDATE()", user.Id))
        End Using
    End Sub

    <Fact>
    Public Sub ADocumentUploadedThroughMyDocumentAppearsInItsList()
        Using form As New My_Document()
            form.Show()
            form.Guna2ComboBox1.SelectedItem = "Pest Control Report"
            form.Guna2TextBox1.Text = "Pest March"
            form.Guna2DateTimePicker1.Value = Date.Today.AddDays(60)
            form.Guna2ComboBox2.SelectedItem = "High"
            Click(form.addfilerbtn, pdf)
            Click(form.btnupload)
        End Using

        Using list As New UC_WaterAnalysis()
            ' The list shown for "Pest" holds the row uploaded through My_Document with its days,
            ' status, lowercase priority and file name.
            list.LoadData("Pest")
            Dim row = list.flpRows.Controls.OfType(Of ucWaterAnalysisRow)().Single()
            Assert.Equal({"Pest March", "60", "Valid", "high", Path.GetFileName(pdf)},
                         {row.lblDocName.Text, row.lblDaysLeft.Text, row.lblStatus.Text, row.lblPriority.Text, row.lblFile.Text})
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' All water_analysis, notification_log and notifications rows of the user are removed
        ' before the user itself is disposed.
        Execute("DELETE FROM water_analysis WHERE user_id = @p0; DELETE FROM notification_log WHERE user_id = @p0; DELETE FROM notifications WHERE user_id = @p0", user.Id)
        user.Dispose()
        File.Delete(pdf)
    End Sub

    ''' <summary>The given columns of this user's newest row of the type, joined with "|" (Nothing without one).</summary>
    Private Function Saved(documentType As String, columns As String, Optional condition As String = "ORDER BY id DESC LIMIT 1") As Object
        ' CONCAT_WS skips NULL columns rather than returning NULL. The condition is appended as
        ' raw SQL, and the default one selects the newest row.
        Return Execute("SELECT CONCAT_WS('|', " & columns & ") FROM water_analysis WHERE user_id = @p0 AND document_type = @p1 " & condition, user.Id, documentType)
    End Function

    Private Shared Sub AddRow(userId As Integer, documentType As String, name As String, daysLeft As Integer, Optional extra As String = "status = 'stale'")
        ' The row is valid for daysLeft days from today. extra is appended as raw SQL and by
        ' default sets the status to 'stale'.
        Execute("INSERT INTO water_analysis SET user_id = @p0, document_type = @p1, doc_name = @p2, sample_date = CURDATE(), valid_until = CURDATE() + INTERVAL @p3 DAY, file_name = 'f.pdf', " & extra,
                userId, documentType, name, daysLeft)
    End Sub

    ''' <summary>Clicks the button while its dialogs are answered, a file dialog with fileName; returns how many
    ''' message boxes it showed.</summary>
    Private Shared Function Click(button As Button, Optional fileName As String = Nothing) As Integer
        ' While the click runs, DialogAnswers answers a file dialog with fileName and closes any
        ' message box, and the count of those boxes is returned.
        Return DialogAnswers.During(AddressOf button.PerformClick, fileName).Messages.Count
    End Function

End Class
