Imports MySql.Data.MySqlClient
Imports Xunit

''' <summary>
''' Runs the worker against the schema on the local MariaDB (setup.sh) with its own rows, under an
''' owner id no real user has. App.config points the mail at 127.0.0.1:2526.
''' </summary>
Public Class HealthBookNotificationWorkerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own owner id from 900000 to 998998, since xUnit builds a new instance for
    ''' every test. Every row is written, counted and deleted under that id, so the tests do not see
    ''' each other's rows or real users' rows.
    ''' </summary>
    Private ReadOnly _owner As Integer = 900000 + New Random().Next(99999)
    ''' <summary>
    ''' The worker's log lines are collected here through AddressOf _log.Add, so the assertions can
    ''' search them.
    ''' </summary>
    Private ReadOnly _log As New List(Of String)()

    <Fact>
    Public Sub Run_MailsEachBookEndingWithin30DaysOnceADay()
        ' The end dates are 5, 31 and -1 days away, plus a bad address 3 days away. Only the 5-day
        ' book should get mail, and its id is kept to match its log row.
        Dim soon = AddBook("ana@example.test", 5)
        AddBook("bo@example.test", 31)
        AddBook("cy@example.test", -1)
        AddBook("not-an-address", 3)

        Using sink As New SmtpSink(2526)
            ' Two runs on the same day check that the day's reservation stops a second mail to the
            ' same book.
            HealthBookNotificationWorker.Run(_owner, AddressOf _log.Add)
            HealthBookNotificationWorker.Run(_owner, AddressOf _log.Add)

            Assert.Equal({"ana@example.test"}, sink.Recipients)
        End Using
        ' Exactly one row for today means the bad address and the second run left no reservation
        ' behind.
        Assert.Equal(1, CountReservations())
        Assert.Equal(1, CountReservations(" AND health_book_id = " & soon & " AND days_left = 5"))
        Assert.Contains(_log, Function(line) line.StartsWith("USER MAIL SKIPPED - invalid format") AndAlso line.EndsWith("not-an-address"))
    End Sub

    <Fact>
    Public Sub Run_FailedSendDropsTheDaysReservation()
        ' An end date of today, 0 days left, is still inside the window, so the worker tries to
        ' send.
        AddBook("ana@example.test", 0)

        ' Nothing listens on the SMTP port, so the send throws.
        HealthBookNotificationWorker.Run(_owner, AddressOf _log.Add)

        ' The reservation made before the failed send must be gone, so a later run can try that
        ' book again.
        Assert.Equal(0, CountReservations())
        Assert.Contains(_log, Function(line) line.StartsWith("USER MAIL ERROR - skipped"))
    End Sub

    Private Function AddBook(email As String, daysLeft As Integer) As Integer
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            ' end_date is today plus @days, so the days left the worker computes equal daysLeft.
            ' For example, 5 gives an end date five days ahead.
            command.CommandText = "INSERT INTO health_books (user_id, first_name, last_name, start_date, end_date, user_email, status)
 VALUES (@owner, 'Test', 'Holder', CURDATE(), DATE_ADD(CURDATE(), INTERVAL @days DAY), @mail, 'Valid')"
            command.Parameters.AddWithValue("@owner", _owner)
            command.Parameters.AddWithValue("@days", daysLeft)
            command.Parameters.AddWithValue("@mail", email)
            command.ExecuteNonQuery()
            ' The new book's id lets the test match the log row to this book.
            Return CInt(command.LastInsertedId)
        End Using
    End Function

    ''' <summary>
    ''' condition is appended to the SQL as text and comes only from the test's own strings. When it
    ''' is empty, all of today's rows for the owner are counted.
    ''' </summary>
    Private Function CountReservations(Optional condition As String = "") As Integer
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            command.CommandText = "SELECT COUNT(*) FROM health_book_notification_log WHERE user_id = @owner AND notify_date = CURDATE()" & condition
            command.Parameters.AddWithValue("@owner", _owner)
            Return Convert.ToInt32(command.ExecuteScalar())
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            ' Both statements run in one command and clear this owner's log rows and books after
            ' each test.
            command.CommandText = "DELETE FROM health_book_notification_log WHERE user_id = @owner; DELETE FROM health_books WHERE user_id = @owner"
            command.Parameters.AddWithValue("@owner", _owner)
            command.ExecuteNonQuery()
        End Using
    End Sub

End Class
