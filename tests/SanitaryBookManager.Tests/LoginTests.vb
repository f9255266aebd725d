Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The login window (Form1) through its own handlers; the sign-in in the program itself is DashboardTests'
' before its logout. Needs a display (xvfb-run) and the local database; the Active Directory stand-in reads the
' ActiveDirectory.txt these tests write beside them.
Public Class LoginTests

    Public Sub New()
        ' Runs before each test: the local database and email sign-in, so no setting left by an
        ' earlier test decides the path.
        TestDatabase.UseLocalServer()
        Sanitary_Book_Manager.My.Settings.ad = False
    End Sub

    <Fact>
    Public Sub AWrongPasswordShowsTheErrorForThreeSeconds()
        Using user As New TestUser(), form As New Form1()
            form.Show()
            SignIn(form, user.Email, "not-the-password")

            ' err_msg is a private label, read through Member.
            Dim errorText = Member(Of Label)(form, "err_msg")
            Assert.True(errorText.Visible)
            Assert.True(form.Visible)
            Dim shown = Stopwatch.StartNew()
            Assert.True(PumpUntil(Function() Not errorText.Visible, 5000))
            ' The label must stay visible for at least 2.5 seconds and hide within 5, which
            ' brackets three seconds.
            Assert.InRange(shown.ElapsedMilliseconds, 2500, 5000)
        End Using
    End Sub

    <Fact>
    Public Sub AnExpiredAccountGetsTrialOverInsteadOfTheSession()
        Using user As New TestUser(), form As New Form1()
            Execute("UPDATE users SET expires_on = @p1 WHERE id = @p0", user.Id, Date.Today.AddDays(-1))
            form.Show()
            SignIn(form, user.Email, TestUser.Password)

            ' Earlier tests may leave TrialOver windows open, so the one whose private _userId is
            ' this user's is picked.
            Dim trial = Application.OpenForms.OfType(Of TrialOver)().Single(
                Function(f) CInt(GetType(TrialOver).GetField("_userId", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) = user.Id)
            trial.Dispose()
            Assert.False(form.Visible)
            ' No device id was recorded, so the expired account never got a session.
            Assert.IsType(Of DBNull)(Execute("SELECT device_id FROM users WHERE id = @p0", user.Id))
        End Using
    End Sub

    <Fact>
    Public Sub ASessionHeldElsewhereWithRemoteLogoutBlockedIsRefused()
        Using user As New TestUser(), form As New Form1()
            ' Another device holds the session and remote logout is blocked.
            Execute("UPDATE users SET device_id = 'OTHER-PC', block_remote_logout = 1 WHERE id = @p0", user.Id)
            form.Show()

            Dim dialogs = DialogsDuring(Sub() SignIn(form, user.Email, TestUser.Password))

            Assert.Contains("still logged in on another device", dialogs.Single())
            Assert.True(form.Visible)
            ' The refused sign-in must leave the other device's session in place.
            Assert.Equal("OTHER-PC", Execute("SELECT device_id FROM users WHERE id = @p0", user.Id))
        End Using
    End Sub

    <Fact>
    Public Sub WindowsSignInOfAGroupMemberReachesTheLicenceCheckWhichRefuses()
        ' The directory file and the saved settings share the domain, the service account and the
        ' group, so the Windows sign-in gets past the group check.
        UseTestDirectory()
        RegistrySecureSettings.SaveStringSecure("AdDomain", "test.local")
        RegistrySecureSettings.SaveStringSecure("AdServiceUser", "svc")
        RegistrySecureSettings.SaveStringSecure("AdServicePass", "svc-pass")
        RegistrySecureSettings.SaveStringSecure("AdRequiredGroup", "sbm-users")
        Using form As New Form1()
            form.Show()
            ' Index 1 is Windows sign-in; index 0 is email, as SignIn uses.
            form.login_metod.SelectedIndex = 1

            Dim dialogs = DialogsDuring(Sub() Member(Of Button)(form, "ad_login_button").PerformClick())

            ' The local database holds no licence row, so the only dialog is the form titled
            ' "License Activation".
            Assert.Equal({"License Activation"}, dialogs)
            Assert.True(form.Visible)
            ' Reaching the licence check has switched the session to the local database and turned
            ' the setting on; it is reset after the Using block.
            Assert.True(IsLocalDatabase AndAlso Sanitary_Book_Manager.My.Settings.ad)
        End Using
        Sanitary_Book_Manager.My.Settings.ad = False
    End Sub

    <Fact>
    Public Sub SignUpCreatesATrialAccountInAGroupOfItsOwnAndReturnsToSignIn()
        Dim email As String = "signup-" & Guid.NewGuid().ToString("N") & "@example.test"
        Using form As New Form1()
            form.Show()
            Member(Of Button)(form, "create_account_btn").PerformClick()
            FillSignUp(form, email, "Pass-1", "Pass-1")
            ' Any image will do; it makes the profile picture column non-null.
            form.picProfile.Image = New Drawing.Bitmap(8, 8)
            Try
                Dim dialogs = DialogsDuring(Sub() Member(Of Button)(form, "singup_btn").PerformClick())

                Assert.Contains("account has been created", dialogs.Single())
                Assert.False(form.singup.Visible)
                Assert.Equal(email, form.cmbmail.Text)
                ' The new account is its own group (group_id = id). It stores the hashed password
                ' and the joined first and last name, and it expires 90 days from today.
                Assert.Equal(1L, Execute("SELECT COUNT(*) FROM users WHERE email = @p0 AND group_id = id AND password = @p1 AND full_name = 'Ana Test'
                                          AND DATE(expires_on) = @p2 AND profile_picture IS NOT NULL", email, HashPassword("Pass-1"), Date.Today.AddDays(90)))
            Finally
                Execute("DELETE FROM users WHERE email = @p0", email)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SignUpRefusesATakenEmailAndAPasswordItsConfirmationDoesNotMatch()
        Using user As New TestUser(), form As New Form1()
            form.Show()
            Member(Of Button)(form, "create_account_btn").PerformClick()
            Dim errorText = Member(Of Label)(form, "err2_msg")

            ' Signing up with an email that already exists must be refused with this message.
            FillSignUp(form, user.Email, "Pass-1", "Pass-1")
            Member(Of Button)(form, "singup_btn").PerformClick()
            Assert.Equal("An account with this email already exists.", errorText.Text)

            Dim email As String = "signup-" & Guid.NewGuid().ToString("N") & "@example.test"
            FillSignUp(form, email, "Pass-1", "Pass-2")
            Member(Of Button)(form, "singup_btn").PerformClick()
            Assert.Equal("The passwords do not match.", errorText.Text)

            Assert.True(errorText.Visible AndAlso form.singup.Visible)
            ' Only the existing user is counted, so neither refused sign-up inserted a row.
            Assert.Equal(1L, Execute("SELECT COUNT(*) FROM users WHERE email IN (@p0, @p1)", user.Email, email))
        End Using
    End Sub

    <Fact>
    Public Sub ForgotPasswordMailsANewPasswordThatBecomesTheAccounts()
        Using sink As New SmtpSink(), mailSettings As New SavedMailSettings(sink.Port), user As New TestUser(), form As New Form1()
            form.Show()
            form.cmbmail.Text = user.Email

            ' The private link handler is invoked directly, with the form as sender and no event
            ' arguments.
            Dim dialogs = DialogsDuring(Sub() GetType(Form1).GetMethod("LinkLabel1_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, Nothing}))

            Assert.Equal({"A new password has been sent to " & user.Email & "."}, dialogs)
            ' Takes the word characters after "new password is: " in the one mail sent.
            Dim newPassword As String = Regex.Match(sink.Mails.Single().Text, "new password is: (\w+)").Groups(1).Value
            ' The stored password must be the hash of the mailed one, so the mailed password is
            ' the one that now signs in.
            Assert.Equal(HashPassword(newPassword), Execute("SELECT password FROM users WHERE id = @p0", user.Id))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseSettingsAreTestedSavedAndReadBack()
        ' The directory file makes the service account check pass with "svc-pass" and fail with
        ' "wrong".
        UseTestDirectory()
        Using form As New Form1()
            form.Show()
            ' The private click handler opens the database settings.
            GetType(Form1).GetMethod("pictureBox1_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
            Member(Of RadioButton)(form, "rbtnAD").Checked = True
            ' The program's own local defaults, so the saved values change nothing for other runs.
            form.txtDbServer.Text = "127.0.0.1"
            form.txtDbPort.Text = "3306"
            form.txtDbName.Text = "obvevan_healty_book"
            form.txtDbUser.Text = "root"
            form.txtDbPassword.Text = ""
            form.chkSsl.Checked = False
            form.txtAdDomain.Text = "test.local"
            form.txtAdServiceUser.Text = "svc"
            form.txtAdServicePass.Text = "svc-pass"
            form.txtAdRequiredGroup.Text = "sbm-users"

            ' The expected messages follow this order: connection test, good service password,
            ' wrong one, then saving with the good one restored.
            Dim dialogs = DialogsDuring(
                Sub()
                    form.btnTestConnection.PerformClick()
                    form.Guna2Button3.PerformClick()
                    form.txtAdServicePass.Text = "wrong"
                    form.Guna2Button3.PerformClick()
                    form.txtAdServicePass.Text = "svc-pass"
                    form.setdatabase_btn.PerformClick()
                End Sub)

            Assert.Equal({"Connection to the database was successful.", "The Active Directory account works.",
                          "The service account or its password is incorrect.", "Database settings have been saved."}, dialogs)
        End Using

        ' A new form reads back everything that was saved. The AD choice brings login_metod up at
        ' index 1.
        Using again As New Form1()
            again.Show()
            Assert.Equal({"127.0.0.1", "3306", "obvevan_healty_book", "root", "test.local", "svc", "svc-pass", "sbm-users"},
                         {again.txtDbServer.Text, again.txtDbPort.Text, again.txtDbName.Text, again.txtDbUser.Text,
                          again.txtAdDomain.Text, again.txtAdServiceUser.Text, again.txtAdServicePass.Text, again.txtAdRequiredGroup.Text})
            Assert.True(Member(Of RadioButton)(again, "rbtnAD").Checked)
            Assert.Equal(1, again.login_metod.SelectedIndex)
        End Using
        Sanitary_Book_Manager.My.Settings.ad = False
    End Sub

    <Fact>
    Public Sub TheUpdateBannerShowsOnlyOnTheFirstStartAfterAnUpdateForThreeSeconds()
        ' A stored version older than the assembly's makes the next Form1 the first start after an
        ' update.
        RegistrySecureSettings.SaveStringSecure("LastVersion", "0.0.0.1")
        Using updated As New Form1(), again As New Form1()
            updated.Show()
            Assert.True(updated.newbanner.Visible)
            Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), Member(Of Label)(updated, "Label24").Text)
            ' The second form shows no banner, because the first start has already passed.
            again.Show()
            Assert.False(again.newbanner.Visible)

            ' The banner on the first form hides by itself within five seconds.
            Assert.True(PumpUntil(Function() Not updated.newbanner.Visible, 5000))
        End Using
    End Sub

    Private Shared Sub SignIn(form As Form1, email As String, password As String)
        ' Index 0 is the email and password sign-in.
        form.login_metod.SelectedIndex = 0
        form.cmbmail.Text = email
        form.txtPasswordnew.Text = password
        Member(Of Button)(form, "login_btn_globaldatabasae").PerformClick()
    End Sub

    Private Shared Sub FillSignUp(form As Form1, email As String, password As String, confirmation As String)
        form.txt_firstname.Text = "Ana"
        form.txt_lastname.Text = "Test"
        form.txt_email.Text = email
        form.txt_password.Text = password
        form.txt_confirm_pwd.Text = confirmation
    End Sub

    ''' <summary>The directory the stand-in reads: a service account and this machine's user in the required group.</summary>
    Private Shared Sub UseTestDirectory()
        ' Written beside the test binaries, where it is read. The second line puts the current
        ' Windows user in the group saved as AdRequiredGroup.
        File.WriteAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ActiveDirectory.txt"),
                           {"test.local|svc|svc-pass|Service|", "test.local|" & Environment.UserName & "|x|Test Windows User|sbm-users"})
    End Sub

    ''' <summary>What each dialog the action opens said, answered as a user would: a message box its text, another
    ''' form its title.</summary>
    Private Shared Function DialogsDuring(action As Action) As List(Of String)
        Dim dialogs = DialogAnswers.During(action)
        ' All message texts come first, then the titles of the forms, whatever order they appeared
        ' in.
        Return dialogs.Messages.Concat(dialogs.Forms.Select(Function(f) f.Text)).ToList()
    End Function

End Class
