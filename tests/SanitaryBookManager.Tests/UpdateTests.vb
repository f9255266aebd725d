Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' "Check for update" through the settings forms' own buttons, against an appcast feed this test
' serves on 127.0.0.1 (My.Settings.AppcastUrl pointed at it). Needs a display (xvfb-run); message boxes are
' answered Yes. Only refused updates are tried: an accepted one starts SBM.Updater and exits the program.
Public Class UpdateTests
    Implements IDisposable

    Private ReadOnly user As New TestUser()
    Private ReadOnly feed As New HttpListener()
    Private ReadOnly package As Byte() = Encoding.ASCII.GetBytes("not the announced package")
    Private ReadOnly settings As Sanitary_Book_Manager.My.MySettings = Sanitary_Book_Manager.My.Settings
    Private ReadOnly savedUrl As String = settings.AppcastUrl
    Private appcast As String = ""

    Public Sub New()
        Module1.LoggedInUserID = user.Id
        settings.update = True
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        feed.Prefixes.Add($"http://127.0.0.1:{port}/")
        feed.Start()
        settings.AppcastUrl = $"http://127.0.0.1:{port}/appcast.json"
        feed.BeginGetContext(AddressOf Serve, Nothing)
    End Sub

    ''' <summary>Answers one request (the appcast, else the package) and waits for the next.</summary>
    Private Sub Serve(result As IAsyncResult)
        Try
            Dim context = feed.EndGetContext(result)
            feed.BeginGetContext(AddressOf Serve, Nothing)
            Dim body = If(context.Request.Url.AbsolutePath = "/appcast.json", Encoding.UTF8.GetBytes(appcast), package)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        feed.Close()
        settings.AppcastUrl = savedUrl
        user.Dispose()
    End Sub

    <Fact>
    Public Sub TheRunningVersionIsTheLatestAndANewerOneIsOfferedButRefusedWithAWrongHash()
        ' The check awaits the feed; its continuations run on this test's own thread.
        OnOwnThread(
            Sub()
                ' The program's assembly version, which its My.Application.Info reads: under the test host Info takes the
                ' assembly of its first caller, so a first call from here would make it this assembly's for every later test.
                Dim running = GetType(Form1).Assembly.GetName().Version
                Dim newer As String = $"{running.Major}.{running.Minor + 1}.0.0"
                Using form As New SettingsNew()
                    form.Show()
                    Assert.Equal({"You already have the latest version."}, Check(form.Guna2Button1, form.Guna2Button1, running.ToString(), New String("0"c, 64)))
                    Assert.Equal({$"New version {newer} is available." & vbCrLf & vbCrLf & "Do you want to install it now?",
                                  "Update failed:" & vbCrLf & "Security check failed. The update file is not valid."},
                                 Check(form.Guna2Button1, form.Guna2Button1, newer, New String("0"c, 64)))
                    Assert.False(form.Panel2.Visible)
                End Using
                ' Nothing was handed to the updater.
                Assert.False(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, $"SBM_{newer}.zip")))
                File.Delete(Path.Combine(Path.GetTempPath(), $"SBM_{newer}.zip"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheOldSettingsRefuseAWrongHashAndDeleteTheDownload()
        OnOwnThread(
            Sub()
                Dim newer As String = $"{GetType(Form1).Assembly.GetName().Version.Major + 1}.0.0.0"
                Using form As New Settings()
                    form.Show()
                    Assert.Equal("Update failed:" & vbCrLf & "Security check failed. The update file is not valid.",
                                 Check(form.chcforupdate, form.Guna2Button2, newer, New String("0"c, 64)).Last())
                    Assert.Equal("Check for update", form.chcforupdate.Text)
                End Using
                Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), $"SBM_{newer}.zip")))
            End Sub)
    End Sub

    ''' <summary>
    ''' Announces the version with the hash, clicks the check and returns the messages it showed once the button the
    ''' check disables is enabled again.
    ''' </summary>
    Private Function Check(button As Control, busy As Control, version As String, sha256 As String) As String()
        appcast = $"{{""version"":""{version}"",""url"":""{settings.AppcastUrl.Replace("appcast.json", "update.zip")}"",""sha256"":""{sha256}"",""mandatory"":false}}"
        Using dialogs As New DialogAnswers()
            Click(button)
            Assert.True(PumpUntil(Function() busy.Enabled, 20000))
            Return dialogs.Messages.ToArray()
        End Using
    End Function

End Class
