' Two independent async health probes with no shared state. One pings a host and returns the
' round-trip time in milliseconds, or Nothing. The other opens a MySQL connection, runs a trivial
' query, and reports success, elapsed milliseconds and any error message.
Imports System.Net.NetworkInformation
Imports MySql.Data.MySqlClient

Public Module NetHealth
    Public Async Function PingHostAsync(host As String, Optional timeoutMs As Integer = 1200) As Task(Of Integer?)
        Try
            Using p As New Ping()
                Dim r = Await p.SendPingAsync(host, timeoutMs)
                If r.Status = IPStatus.Success Then
                    Return CInt(r.RoundtripTime)
                End If
            End Using
        Catch
        End Try
        ' Reached on a non-success ping status or on any exception, so callers cannot tell a
        ' timeout from a failure.
        Return Nothing
    End Function

    Public Async Function MeasureMySqlAsync(connString As String, Optional commandTimeoutSec As Integer = 3) As Task(Of (ok As Boolean, ms As Integer, [error] As String))
        ' Timing starts before the connection opens, so the reported milliseconds cover connecting
        ' plus the query.
        Dim sw = Stopwatch.StartNew()
        Try
            Using c As New MySqlConnection(connString)
                Await Task.Run(Sub() c.Open())
                Using cmd As New MySqlCommand("SELECT 1", c)
                    cmd.CommandTimeout = commandTimeoutSec
                    ' nema ExecuteScalarAsync (nije supportovan na starijim verzijama)
                    Await Task.Run(Sub() cmd.ExecuteScalar())
                End Using
            End Using
            sw.Stop()
            Return (True, CInt(sw.ElapsedMilliseconds), Nothing)
        Catch ex As Exception
            sw.Stop()
            ' Failures still report how long the attempt ran before throwing.
            Return (False, CInt(sw.ElapsedMilliseconds), ex.Message)
        End Try
    End Function

End Module
