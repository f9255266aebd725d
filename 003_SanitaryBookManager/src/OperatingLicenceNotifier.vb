' Sends one reminder email per day for each active operating licence of a user that expires within
' the next 30 days. A single query picks the eligible licences and skips any already logged in
' notification_log for today. The rows are buffered into a list, and only after the reader closes
' does the loop send mail and write log rows on the same open connection. Database errors are not
' caught and reach the caller.
Imports MySql.Data.MySqlClient
Imports Sanitary_Book_Manager.Module1

Public Class OperatingLicenceNotifier

    Public Shared Sub CheckAndNotify(uid As Integer)
        Dim toNotify As New List(Of Tuple(Of Integer, String, DateTime, String, Integer))

        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            ' DATEDIFF counts whole days from today, so a licence valid until today gives 0 and
            ' one valid 30 days ahead gives 30. Both are included, and an expired one is not. The
            ' LEFT JOIN with nl.id IS NULL keeps only the records that have no log row for today.
            Dim query =
"SELECT wa.id, wa.doc_name, wa.valid_until, wa.user_mail,
        DATEDIFF(wa.valid_until, CURDATE()) AS days_left
 FROM water_analysis wa
 LEFT JOIN notification_log nl
   ON nl.user_id = wa.user_id
  AND nl.record_id = wa.id
  AND nl.notify_date = CURDATE()
  AND nl.notif_type = 'operating_licence_daily'
 WHERE wa.user_id=@uid
   AND wa.document_type='operating_licence'
   AND IFNULL(wa.is_archived,0)=0 AND IFNULL(wa.is_disabled,0)=0
   AND wa.valid_until IS NOT NULL
   AND DATEDIFF(wa.valid_until, CURDATE()) BETWEEN 0 AND 30
   AND wa.user_mail IS NOT NULL
   AND wa.user_mail <> ''
   AND nl.id IS NULL"

            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@uid", uid)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        toNotify.Add(Tuple.Create(
                            CInt(rdr("id")),
                            rdr("doc_name").ToString(),
                            CDate(rdr("valid_until")),
                            rdr("user_mail").ToString(),
                            CInt(rdr("days_left"))
                        ))
                    End While
                End Using
            End Using

            ' The reader is closed by now, which the connection needs before it can run the log
            ' insert.
            For Each item In toNotify
                Dim id As Integer = item.Item1
                Dim name As String = item.Item2
                Dim valid As DateTime = item.Item3
                Dim email As String = item.Item4
                Dim days As Integer = item.Item5
                Dim header As String = $"Operating licence expires in {days} days"
                Dim messageBody As String =
                $"Operating licence: {name}{vbCrLf}" _
              & $"Valid until: {valid:dd.MM.yyyy}{vbCrLf}" _
              & $"Days left: {days}{vbCrLf}{vbCrLf}" _
              & "Please renew the licence on time."

                ' The log row is written only after a successful send. A failed one is retried on
                ' a later call.
                If EmailSenderOperatingLicence.Send(email, header, messageBody) Then
                    ' Prevent duplicate emails
                    InsertNotificationLog(conn, uid, id)
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Writes the row that the selection query joins on, so the same record is skipped for the rest
    ''' of the day.
    ''' </summary>
    Private Shared Sub InsertNotificationLog(conn As MySqlConnection, uid As Integer, recordId As Integer)
        Dim log = "INSERT INTO notification_log
(user_id, record_id, notif_type, notify_date)
VALUES
(@uid, @rid, 'operating_licence_daily', CURDATE())"
        Using cmd2 As New MySqlCommand(log, conn)
            cmd2.Parameters.AddWithValue("@uid", uid)
            cmd2.Parameters.AddWithValue("@rid", recordId)
            cmd2.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub MarkNotified(conn As MySqlConnection, id As Integer)
        Using cmd3 As New MySqlCommand("UPDATE water_analysis SET notified_30d=1 WHERE id=@id", conn)
            cmd3.Parameters.AddWithValue("@id", id)
            cmd3.ExecuteNonQuery()
        End Using
    End Sub
End Class
