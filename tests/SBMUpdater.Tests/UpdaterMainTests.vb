Imports System.Diagnostics
Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports System.Windows.Forms
Imports SBM.Updater
Imports Xunit

' SBM.Updater started as the main program starts it, with one argument "zip|::|appDir|::|exeName".
' Needs a display (xvfb-run) and MONO_IOMAP=all, as the updater itself.
Public Class UpdaterMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance, so each run has its own application folder under the temp
    ''' directory; the zip sits next to it with the same name plus ".zip".
    ''' </summary>
    Private ReadOnly appDir As String = Path.Combine(Path.GetTempPath(), "sbm-updater-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly zipPath As String = appDir & ".zip"

    Public Sub New()
        Directory.CreateDirectory(appDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(appDir, True)
        File.Delete(zipPath)
        ' A zip entry "../outside.txt" extracted from appDir would land here, in the temp
        ' directory; this delete removes it in any case.
        File.Delete(Path.Combine(Path.GetTempPath(), "outside.txt"))
    End Sub

    <Fact>
    Public Sub UpdateClosesTheProgramReplacesItsFilesDeletesTheZipAndStartsItAgain()
        ' The running program is a copy of sleep named App.exe, so its process is named "App".
        Dim mainExe As String = Path.Combine(appDir, "App.exe")
        ' sleep with the argument 60 keeps running long enough that the updater must end it before
        ' replacing App.exe.
        File.Copy("/bin/sleep", mainExe)
        Dim running As Process = Process.Start(mainExe, "60")
        Dim marker As String = Path.Combine(appDir, "started.txt")
        ' The new App.exe is a shell script that writes the marker file, so the marker appears
        ' only if the replaced program is started again.
        MakeZip({"App.exe", "#!/bin/sh" & vbLf & "echo started > '" & marker & "'" & vbLf},
                {"Data/readme.txt", "new"})

        ' The folder is given with a trailing backslash here and without one in the other update
        ' test, so the updater is run with both forms.
        Dim windowText As String = RunUpdater(zipPath & "|::|" & appDir & "\|::|App.exe")

        Assert.True(running.HasExited)
        Assert.Equal("new", File.ReadAllText(Path.Combine(appDir, "Data", "readme.txt")))
        Assert.False(File.Exists(zipPath))
        Assert.Contains("Update completed. Starting application...", windowText)
        ' The restarted program runs on its own after the updater has returned, so the test waits
        ' up to 10 seconds for its marker.
        Assert.True(SpinWait.SpinUntil(Function() File.Exists(marker), 10000))
    End Sub

    <Fact>
    Public Sub UpdateSkipsTheUpdaterServiceLogsAnExistingServiceConfigAndEntriesOutsideTheFolder()
        Directory.CreateDirectory(Path.Combine(appDir, "Services"))
        File.WriteAllText(Path.Combine(appDir, "Services", "SBMService.exe.config"), "site settings")
        ' Five entries: the updater's own exe, a service log, a service config that already exists
        ' on disk, a path that leaves the folder, and an ordinary service file that must be
        ' written.
        MakeZip({"SBM.Updater.exe", "new updater"},
                {"Services/Logs/service_log.txt", "packaged log"},
                {"Services/SBMService.exe.config", "packaged settings"},
                {"../outside.txt", "escaped"},
                {"Services/SBMService.exe", "new service"})

        RunUpdater(zipPath & "|::|" & appDir & "|::|App.exe")

        Assert.False(File.Exists(Path.Combine(appDir, "SBM.Updater.exe")))
        Assert.False(Directory.Exists(Path.Combine(appDir, "Services", "Logs")))
        Assert.Equal("site settings", File.ReadAllText(Path.Combine(appDir, "Services", "SBMService.exe.config")))
        Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "outside.txt")))
        Assert.Equal("new service", File.ReadAllText(Path.Combine(appDir, "Services", "SBMService.exe")))
    End Sub

    <Theory>
    <InlineData(Nothing, "Update parameters are missing.")>
    <InlineData("only-a-zip.zip", "Invalid update parameters.")>
    <InlineData("missing.zip|::|/tmp|::|App.exe", "Update ZIP file was not found.")>
    Public Sub BadArgumentsEndInTheFailureTextInTheWindow(argument As String, message As String)
        ' Nothing stands for a start with no arguments at all. The other rows pass one argument
        ' without the separators, and one whose zip does not exist.
        Dim windowText As String = RunUpdater(If(argument Is Nothing, New String() {}, {argument}))

        ' The window shows "Update failed:" on one line and the reason on the next.
        Assert.Contains("Update failed:" & Environment.NewLine & message, windowText)
    End Sub

    Private Sub MakeZip(ParamArray entries As String()())
        Using archive As ZipArchive = ZipFile.Open(zipPath, ZipArchiveMode.Create)
            For Each entry In entries
                ' Entry names are used as given, with forward slashes, so "Services/Logs/..."
                ' creates nested folders when extracted.
                Using writer As New StreamWriter(archive.CreateEntry(entry(0)).Open())
                    writer.Write(entry(1))
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Runs UpdaterMain.Main and returns the last texts its window showed before it closed.
    ''' </summary>
    Private Shared Function RunUpdater(ParamArray args As String()) As String
        Dim windowText As String = ""
        Dim done As Boolean = False
        ' Main blocks the test thread until its window closes, so a second thread reads the
        ' window's labels every 50 ms; the last snapshot taken while a form was open is the one
        ' returned.
        Dim watcher As New Thread(
            Sub()
                While Not Volatile.Read(done)
                    Try
                        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                            ' All labels of a form are joined with new lines. A later form or a
                            ' later poll overwrites the earlier text.
                            windowText = String.Join(Environment.NewLine, form.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                        Next
                    Catch
                    End Try
                    Thread.Sleep(50)
                End While
            End Sub)
        watcher.Start()

        UpdaterMain.Main(args)

        ' The flag is set only after Main returns, and Join waits for the watcher's last poll, so
        ' windowText is no longer written when it is read.
        Volatile.Write(done, True)
        watcher.Join()
        Return windowText
    End Function

End Class
