Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>Answers SMTP on 127.0.0.1 at the port (a free one unless given), accepts every mail and keeps each.</summary>
Public NotInheritable Class SmtpSink
    Implements IDisposable

    ''' <summary>A mail taken: the addresses of its RCPT commands and its text (headers and body).</summary>
    Public NotInheritable Class Mail
        Public ReadOnly Recipients As New List(Of String)
        Public Text As String
    End Class

    Private ReadOnly listener As TcpListener
    Private ReadOnly received As New List(Of Mail)

    Public Sub New(Optional port As Integer = 0)
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Call New Threading.Thread(AddressOf Serve) With {.IsBackground = True}.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>The mails taken so far, in the order they came.</summary>
    Public ReadOnly Property Mails As Mail()
        Get
            SyncLock received
                Return received.ToArray()
            End SyncLock
        End Get
    End Property

    ''' <summary>The recipients of every mail taken so far.</summary>
    Public ReadOnly Property Recipients As String()
        Get
            Return Mails.SelectMany(Function(m) m.Recipients).ToArray()
        End Get
    End Property

    Private Sub Serve()
        Try
            Do
                Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    Dim mail As New Mail()
                    writer.WriteLine("220 sink")
                    Dim line = reader.ReadLine()
                    Do Until line Is Nothing OrElse line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase)
                        If line.StartsWith("RCPT", StringComparison.OrdinalIgnoreCase) Then mail.Recipients.Add(line.Substring(line.IndexOf("<"c) + 1).TrimEnd(">"c))
                        If line.Equals("DATA", StringComparison.OrdinalIgnoreCase) Then
                            writer.WriteLine("354 end with .")
                            Dim text As New StringBuilder()
                            line = reader.ReadLine()
                            Do Until line Is Nothing OrElse line = "."
                                text.AppendLine(line)
                                line = reader.ReadLine()
                            Loop
                            mail.Text = text.ToString()
                            ' Kept before the reply, so a mail is here once its sender's Send returns.
                            SyncLock received
                                received.Add(mail)
                            End SyncLock
                            mail = New Mail()
                        End If
                        writer.WriteLine("250 ok")
                        line = reader.ReadLine()
                    Loop
                    writer.WriteLine("221 bye")
                End Using
            Loop
        Catch
            ' The listener was stopped or a client went away.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub

End Class
