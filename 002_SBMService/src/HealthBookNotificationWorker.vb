' Sends reminder emails for health books owned by one user whose end date falls within the next 30
' days. Run loads the matching rows and skips addresses that fail a format check. Before each send
' it claims today's slot in a notification log, and when the insert is ignored the book counts as
' already handled. A failed send deletes that claim so a later run the same day can try again.
' Each book is handled in its own Try, so one bad row does not stop the rest, and every query
' opens its own connection.
Imports MySql.Data.MySqlClient

Module HealthBookNotificationWorker

    ''' <summary>
    ''' writeLog may be Nothing, and every log call checks for that, so the loop then runs without
    ''' output.
    ''' </summary>
    Public Sub Run(ownerUserId As Integer, Optional writeLog As Action(Of String) = Nothing)
        Dim books = LoadExpiringHealthBooks(ownerUserId)

        For Each book In books
            Try
                ' The query already drops null and blank emails. This check also rejects addresses
                ' that MailAddress cannot parse or that parse to a different address.
                If String.IsNullOrWhiteSpace(book.UserEmail) OrElse
                   Not IsValidEmailFormat(book.UserEmail) Then

                    If writeLog IsNot Nothing Then
                        writeLog("USER MAIL SKIPPED - invalid format: " & book.FullName & " | " & book.UserEmail)
                    End If

                    Continue For
                End If

                ' The reservation comes before the send. If the insert reports no new row, the
                ' book is treated as done today and skipped.
                If Not ReserveTodayNotification(book) Then
                    Continue For
                End If

                Try
                    SendUserMail(book)

                    If writeLog IsNot Nothing Then
                        writeLog("USER MAIL SENT: " & book.FullName & " | " & book.UserEmail)
                    End If
                Catch ex As Exception
                    ' The claim is undone only when the send itself throws, so the failure leaves
                    ' no log row to block another attempt today.
                    RemoveTodayReservation(book)

                    If writeLog IsNot Nothing Then
                        writeLog("USER MAIL ERROR - skipped: " & book.FullName & " | " & book.UserEmail & " | " & ex.Message)
                    End If
                End Try
            Catch ex As Exception
                If writeLog IsNot Nothing Then
                    writeLog("USER PROCESS ERROR - skipped: " & book.FullName & " | " & ex.Message)
                End If
            End Try
        Next
    End Sub

    Private Function IsValidEmailFormat(email As String) As Boolean
        Try
            Dim parsed = New Net.Mail.MailAddress(email)
            Return String.Equals(parsed.Address, email.Trim(), StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The database computes days_left as end_date minus today in whole days, so 0 means the book
    ''' expires today and 30 is the outer limit. Rows come back soonest first. The trimmed names are
    ''' joined, so a blank first name leaves just the last name.
    ''' </summary>
    Private Function LoadExpiringHealthBooks(ownerUserId As Integer) As List(Of ExpiringHealthBook)
        Dim result As New List(Of ExpiringHealthBook)()

        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText =
                "SELECT
    hb.id,
    hb.user_id,
    hb.first_name,
    hb.last_name,
    hb.user_email,
    hb.end_date,
    DATEDIFF(hb.end_date, CURDATE()) AS days_left
 FROM health_books hb
 WHERE hb.user_id = @ownerUserId
   AND hb.end_date IS NOT NULL
   AND DATEDIFF(hb.end_date, CURDATE()) BETWEEN 0 AND 30
   AND hb.user_email IS NOT NULL
   AND TRIM(hb.user_email) <> ''
 ORDER BY days_left ASC, hb.end_date ASC"

            command.Parameters.AddWithValue("@ownerUserId", ownerUserId)

            Using reader As MySqlDataReader = command.ExecuteReader()
                While reader.Read()
                    Dim firstName As String = reader("first_name").ToString().Trim()
                    Dim lastName As String = reader("last_name").ToString().Trim()

                    result.Add(New ExpiringHealthBook With {
                        .Id = Convert.ToInt32(reader("id")),
                        .UserId = Convert.ToInt32(reader("user_id")),
                        .FullName = (firstName & " " & lastName).Trim(),
                        .UserEmail = reader("user_email").ToString().Trim(),
                        .EndDate = Convert.ToDateTime(reader("end_date")),
                        .DaysLeft = Convert.ToInt32(reader("days_left"))
                    })
                End While
            End Using
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Returns True only when exactly one row was inserted. INSERT IGNORE reports 0 affected rows
    ''' when the insert is ignored, for example on a duplicate key.
    ''' </summary>
    Private Function ReserveTodayNotification(book As ExpiringHealthBook) As Boolean
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText =
                "INSERT IGNORE INTO health_book_notification_log
(health_book_id, user_id, notify_date, days_left)
VALUES
(@bookid, @uid, CURDATE(), @days)"

            command.Parameters.AddWithValue("@bookid", book.Id)
            command.Parameters.AddWithValue("@uid", book.UserId)
            command.Parameters.AddWithValue("@days", book.DaysLeft)

            Return command.ExecuteNonQuery() = 1
        End Using
    End Function

    ''' <summary>
    ''' Matches on book id and today's date, the same values ReserveTodayNotification wrote with
    ''' CURDATE().
    ''' </summary>
    Private Sub RemoveTodayReservation(book As ExpiringHealthBook)
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText =
                "DELETE FROM health_book_notification_log
 WHERE health_book_id=@bookid
   AND notify_date=CURDATE()"

            command.Parameters.AddWithValue("@bookid", book.Id)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The subject is a fixed text when zero days are left and otherwise includes the day count.
    ''' The body gives the name, the end date as dd.MM.yyyy and the days left.
    ''' </summary>
    Private Sub SendUserMail(book As ExpiringHealthBook)
        Dim subject As String
        Dim body As String

        If book.DaysLeft = 0 Then
            subject = "Sanitarna knjižica ističe danas"
        Else
            subject = $"Sanitarna knjižica ističe za {book.DaysLeft} dana"
        End If

        body = $"Poštovani {book.FullName}," & vbCrLf & vbCrLf &
               $"Vaša sanitarna knjižica ističe {book.EndDate:dd.MM.yyyy}." & vbCrLf &
               $"Preostalo dana: {book.DaysLeft}" & vbCrLf & vbCrLf &
               "Molimo Vas da na vrijeme izvršite pregled i obnovu sanitarne knjižice." & vbCrLf & vbCrLf &
               "Sanitary Book Manager"

        ' Any exception from EmailService propagates to Run, which then removes today's
        ' reservation.
        EmailService.SendMail(book.UserEmail, subject, body)
    End Sub

End Module
