Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' The workgroup (AdminPanel and its adminUserControl rows) and the report recipients (AdminMain).
' Needs a display (xvfb-run) and the local database, where no licence row exists.
Public Class WorkgroupTests
    Implements IDisposable

    ''' <summary>
    ''' The owner's own user row; its Dispose deletes it, and it is called last, after the rows that
    ''' point at it through group_id.
    ''' </summary>
    Private ReadOnly owner As New TestUser()
    ''' <summary>
    ''' Made with the test class, so its timer answers every message box of this test with Yes and
    ''' keeps the texts; the tests read the program's reports from Messages.Last(), and other modal
    ''' forms are closed.
    ''' </summary>
    Private ReadOnly dialogs As New DialogAnswers()

    ''' <summary>
    ''' The program's forms read the session globals, so these are set before any form is made.
    ''' </summary>
    Public Sub New()
        ' A new account is a group of its own with a 90-day trial, as sign-up makes it.
        Execute("UPDATE users SET group_id = id, expires_on = @p1 WHERE id = @p0", owner.Id, Date.Today.AddDays(90))
        ' The session is set directly; there is no sign-in through the login window.
        LoggedInUserID = owner.Id
        LoggedInGroupID = owner.Id
    End Sub

    <Fact>
    Public Sub AMemberJoinsTheGroupWithItsTrialAfterAnInvalidEmailIsRefused()
        Dim email = "member-" & Guid.NewGuid().ToString("N") & "@example.test"
        ' AddMember fills every field and clicks once, so this first click fails only on the
        ' email.
        Using panel = AddMember("not-an-email")
            Assert.Equal("Email address is not valid.", dialogs.Messages.Last())
            Assert.Empty(panel.flpMembers.Controls)

            ' The same panel is reused with name and password still filled, so only the email
            ' differs from the refused try.
            panel.txtEmail.Text = email
            panel.Guna2Button1.PerformClick()

            Assert.Equal("The member has been added to your workgroup.", dialogs.Messages.Last())
            ' The expected string joins the owner's id as group, 1 for a helper, the owner's
            ' 90-day date (the member gets its trial), and 1 because the comparison of the hashed
            ' password with no licence key is true in MySQL.
            Assert.Equal($"{owner.Id}|1|{Date.Today.AddDays(90):yyyy-MM-dd}|1",
                         Execute("SELECT CONCAT_WS('|', group_id, is_admin_helper, DATE(expires_on), password = @p1 AND license_key IS NULL) FROM users WHERE email = @p0",
                                 email, Module1.HashPassword("Member-password-1")))
            ' Single also proves that exactly one row was listed.
            Dim row = panel.flpMembers.Controls.Cast(Of adminUserControl)().Single()
            Assert.Equal({"Mia Member", email, "MM"}, {row.lblFullName.Text, row.lblEmail.Text, row.inicijali_btn.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ALicenceWithoutAFreeSeatAddsNoMember()
        ' No licence row exists here, so the account's key has no free seat.
        Execute("UPDATE users SET license_key = @p1 WHERE id = @p0", owner.Id, "TEST-" & Guid.NewGuid().ToString("N"))

        Using panel = AddMember("member-" & Guid.NewGuid().ToString("N") & "@example.test")
            Assert.Equal("Your licence has no free seat for another member.", dialogs.Messages.Last())
            ' ExecuteScalar returns COUNT(*) as a Long, hence 0L.
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM users WHERE group_id = @p0 AND is_admin_helper = 1", owner.Id))
        End Using
    End Sub

    <Fact>
    Public Sub ARowDeletesItsMemberAndThePanelReloadsButAnAccountThatIsNoMemberStays()
        ' The member is inserted straight into the table, with no password, so the panel has one
        ' row to show.
        Execute("INSERT INTO users (email, full_name, group_id, is_admin_helper) VALUES (@p1, 'Mia Member', @p0, 1)",
                owner.Id, "member-" & Guid.NewGuid().ToString("N") & "@example.test")
        Using panel As New AdminPanel()
            panel.Show()
            panel.flpMembers.Controls.Cast(Of adminUserControl)().Single().guna2Button1.PerformClick()
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM users WHERE group_id = @p0 AND is_admin_helper = 1", owner.Id))
            Assert.Empty(panel.flpMembers.Controls)

            ' Nothing deleted: no seat is given back and the host is not told.
            Dim deleted = False
            ' The row carries the owner's id, which is no helper row, so the delete finds no
            ' member.
            Dim ownerRow As New adminUserControl With {.DatabaseId = owner.Id}
            AddHandler ownerRow.Deleted, Sub() deleted = True
            panel.flpMembers.Controls.Add(ownerRow)
            ownerRow.guna2Button1.PerformClick()

            Assert.Equal("Error: This group member was not found.", dialogs.Messages.Last())
            Assert.False(deleted)
            Assert.Equal(1L, Execute("SELECT COUNT(*) FROM users WHERE id = @p0", owner.Id))
        End Using
    End Sub

    <Fact>
    Public Sub TheOwnersFiveActiveRecipientsAreListedASixthIsRefusedAndADisabledOneLeaves()
        Using member As New TestUser(), form As New AdminMain()
            ' Another account's recipient in the same group is not this owner's.
            Execute("INSERT INTO health_book_admin_recipients (owner_user_id, group_id, email) VALUES (@p0, @p1, 'other@example.test')", member.Id, owner.Id)
            form.Show()
            Assert.Empty(form.lvAdminEmails.Items)
            ' Six adds against the limit of five: the sixth is refused, and its message is the
            ' last one.
            For i = 1 To 6
                form.txtAdminEmail.Text = $"r{i}@example.test"
                form.Guna2Button4.PerformClick()
            Next
            Assert.Equal("You can add a maximum of 5 admin email recipients.", dialogs.Messages.Last())

            ' Items(0) is r1, as the list asserted below shows.
            form.lvAdminEmails.Items(0).Selected = True
            form.Guna2Button3.PerformClick()

            Assert.Equal("Admin email has been disabled.", dialogs.Messages.Last())
            Assert.Equal({"r2@example.test", "r3@example.test", "r4@example.test", "r5@example.test"},
                         form.lvAdminEmails.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(1).Text))
            ' The disabled recipient stays in the table with is_active 0 and deactivated_at set,
            ' so the scalar is the one string "email|0".
            Assert.Equal("r1@example.test|0", Execute("SELECT CONCAT(email, '|', is_active) FROM health_book_admin_recipients WHERE owner_user_id = @p0 AND deactivated_at IS NOT NULL", owner.Id))
        End Using
    End Sub

    Private Function AddMember(email As String) As AdminPanel
        Dim panel As New AdminPanel()
        panel.Show()
        panel.txtFullName.Text = "Mia Member"
        panel.txtEmail.Text = email
        panel.txtPassword.Text = "Member-password-1"
        panel.Guna2Button1.PerformClick()
        Return panel
    End Function

    ''' <summary>
    ''' The dialog timer stops first; recipients and helper rows of the group go before the owner
    ''' row they refer to.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        Execute("DELETE FROM health_book_admin_recipients WHERE group_id = @p0", owner.Id)
        Execute("DELETE FROM users WHERE group_id = @p0 AND is_admin_helper = 1", owner.Id)
        owner.Dispose()
    End Sub

End Class
