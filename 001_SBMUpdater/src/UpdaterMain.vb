' Replaces an installed application's files from a ZIP package while stopping and restarting a
' Windows service around the update. Main parses a single argument of the form
' "zip|::|target|::|exe". It then closes running instances of the main executable and stops the
' service, and waits until each executable can be opened exclusively. Next it extracts the archive
' over the target directory, reporting progress through UpdateStatusForm. The service is restarted
' only if its registry start type was automatic beforehand, and the main executable is launched at
' the end. Any exception ends in a failure message, shown for five seconds in the window or in a
' message box if the window never existed.
Imports System.IO
Imports System.IO.Compression
Imports System.ServiceProcess
Imports System.Threading
Imports Microsoft.Win32

Module UpdaterMain

    Private Const ServiceName As String = "SBMService"

    Public Sub Main(args As String())
        ' The form is declared outside the Try so that Catch and Finally can report to it and
        ' dispose it. It stays Nothing if construction fails, and Catch then falls back to a
        ' MessageBox.
        Dim ui As UpdateStatusForm = Nothing

        Try
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)

            ui = New UpdateStatusForm()
            ui.Show()
            ui.SetStep("Preparing update...", 5)

            If args Is Nothing OrElse args.Length < 1 Then
                Throw New System.Exception("Update parameters are missing.")
            End If

            Dim parts = args(0).Split(New String() {"|::|"}, StringSplitOptions.None)
            If parts.Length < 3 Then
                Throw New System.Exception("Invalid update parameters.")
            End If

            Dim zipPath = parts(0).Replace("""", "").Trim()
            ' Stripping quotes and a trailing backslash makes "C:\App\" and "C:\App" combine the
            ' same way, giving C:\App\App.exe.
            Dim targetDir = parts(1).Replace("""", "").Trim().TrimEnd("\"c)
            Dim mainExeName = parts(2).Replace("""", "").Trim()

            Dim mainExePath As String = Path.Combine(targetDir, mainExeName)
            Dim serviceExePath As String = Path.Combine(targetDir, "Services", "SBMService.exe")

            If Not File.Exists(zipPath) Then
                Throw New System.Exception("Update ZIP file was not found.")
            End If

            If Not Directory.Exists(targetDir) Then
                Directory.CreateDirectory(targetDir)
            End If

            ' The start type is read up front because it alone decides whether the service is
            ' started again after extraction.
            Dim serviceWasAutomatic As Boolean = IsServiceAutomatic()

            ui.SetStep("Closing Sanitary Book Manager...", 15)
            CloseMainApplication(mainExeName)

            ' WaitUnlocked also returns True when the file does not exist, so a target without the
            ' executable passes this check.
            If Not WaitUnlocked(mainExePath, 30000) Then
                Throw New System.Exception("The main application is still running.")
            End If

            ui.SetStep("Stopping SBM Service...", 30)
            StopSBMServiceForUpdate()

            If Not WaitUnlocked(serviceExePath, 30000) Then
                Throw New System.Exception("SBM Service could not be stopped.")
            End If

            ui.SetStep("Updating application files...", 40)
            ExtractUpdatePackage(zipPath, targetDir, ui)

            ' Deleting the package is best-effort: a failure here is swallowed so it cannot turn a
            ' finished update into a reported failure.
            Try
                If File.Exists(zipPath) Then
                    File.Delete(zipPath)
                End If
            Catch
            End Try

            Dim serviceStartedSuccessfully As Boolean = True
            Dim startError As String = ""

            If serviceWasAutomatic Then
                ui.SetStep("Starting SBM Service...", 92)
                serviceStartedSuccessfully = StartSBMServiceAfterUpdate(startError)
            End If

            ' Both branches end by launching the application; a failed service start only changes
            ' the final message.
            If serviceWasAutomatic AndAlso Not serviceStartedSuccessfully Then
                ui.SetStep("Update completed. Service could not start.", 100)
            Else
                ui.SetStep("Update completed. Starting application...", 100)
            End If

            ' This pause leaves the final status readable before the window closes.
            Thread.Sleep(900)

            If File.Exists(mainExePath) Then
                Process.Start(New ProcessStartInfo(mainExePath) With {
                    .UseShellExecute = True
                })
            End If

        Catch ex As System.Exception
            If ui IsNot Nothing Then
                ui.ShowFailure("Update failed:" & Environment.NewLine & ex.Message)
                ' The failure text stays visible for five seconds; ShowFailure has already painted
                ' it via DoEvents.
                Thread.Sleep(5000)
            Else
                MessageBox.Show(
                    "Update failed:" & Environment.NewLine & ex.Message,
                    "SBM Update",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )
            End If
        Finally
            If ui IsNot Nothing Then
                ui.Close()
                ui.Dispose()
            End If
        End Try
    End Sub

    Private Sub CloseMainApplication(mainExeName As String)
        ' Process names carry no extension, so "App.exe" is looked up as "App".
        Dim processName As String = Path.GetFileNameWithoutExtension(mainExeName)
        Dim processes = Process.GetProcessesByName(processName)

        For Each proc In processes
            Try
                ' Each instance gets a graceful close and 3 s to exit, then is killed. Errors for
                ' one process are swallowed so the loop continues with the rest.
                proc.CloseMainWindow()
                If Not proc.WaitForExit(3000) Then
                    proc.Kill()
                    proc.WaitForExit(5000)
                End If
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A Start value of 2 means automatic start. A missing key, a missing value or any read error
    ''' counts as not automatic, which leaves the service stopped after the update.
    ''' </summary>
    Private Function IsServiceAutomatic() As Boolean
        Try
            Dim regPath As String = "SYSTEM\CurrentControlSet\Services\SBMService"

            Using key = Registry.LocalMachine.OpenSubKey(regPath, False)
                If key Is Nothing Then
                    Return False
                End If

                Dim startValue = key.GetValue("Start")
                If startValue Is Nothing Then
                    Return False
                End If

                Return Convert.ToInt32(startValue) = 2
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Sub StopSBMServiceForUpdate()
        Try
            Using svc As New ServiceController(ServiceName)
                svc.Refresh()

                If svc.Status = ServiceControllerStatus.Stopped Then
                    Exit Sub
                End If

                ' A service that is already stopping is only waited for.
                If svc.Status = ServiceControllerStatus.StopPending Then
                    svc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
                    Exit Sub
                End If

                ' A service that is still starting is first allowed to reach Running so that Stop
                ' is issued from a settled state.
                If svc.Status = ServiceControllerStatus.StartPending Then
                    svc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                    svc.Refresh()
                End If

                ' WaitForStatus throws a TimeoutException after 30 s, which this Catch does not
                ' handle, so it reaches Main's failure path. Main's WaitUnlocked check on the
                ' service executable follows this call either way.
                If svc.Status <> ServiceControllerStatus.Stopped Then
                    svc.Stop()
                    svc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
                End If
            End Using
        Catch ex As System.InvalidOperationException
        End Try
    End Sub

    Private Function StartSBMServiceAfterUpdate(ByRef errorText As String) As Boolean
        Try
            Using svc As New ServiceController(ServiceName)
                svc.Refresh()

                ' Only a stopped service is started; any other state is reported as success.
                If svc.Status = ServiceControllerStatus.Stopped Then
                    svc.Start()
                    svc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                End If

                Return True
            End Using
        Catch ex As System.Exception
            errorText = ex.Message
            Return False
        End Try
    End Function

    Private Sub ExtractUpdatePackage(zipPath As String, targetDir As String, ui As UpdateStatusForm)
        ' The trailing separator keeps the prefix check below from accepting a sibling folder such
        ' as C:\AppX when the target is C:\App.
        Dim fullTarget As String = Path.GetFullPath(targetDir)
        If Not fullTarget.EndsWith(Path.DirectorySeparatorChar) Then
            fullTarget &= Path.DirectorySeparatorChar
        End If

        Using archive As ZipArchive = ZipFile.OpenRead(zipPath)
            Dim entries As New List(Of ZipArchiveEntry)
            For Each e In archive.Entries
                ' Entries with an empty Name are directory entries; directories are created on
                ' demand during extraction instead.
                If String.IsNullOrEmpty(e.Name) Then
                    Continue For
                End If

                Dim normalized As String = e.FullName.Replace("/"c, "\"c)

                ' The updater's own executable is skipped, as is everything under Services\Logs\.
                If normalized.Equals("SBM.Updater.exe", StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If

                If normalized.StartsWith("Services\Logs\", StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If

                entries.Add(e)
            Next

            ' The floor of 1 avoids a division by zero when no entries remain.
            Dim totalEntries As Integer = Math.Max(entries.Count, 1)
            Dim processed As Integer = 0

            For Each entry In entries
                processed += 1
                ' Progress spans 40–85%. For example, entry 3 of 10 gives 40 + CInt(13.5) = 54,
                ' since CInt rounds halves to even, and the last entry always gives 85.
                Dim pct As Integer = 40 + CInt((processed / totalEntries) * 45)
                ui.SetStep("Updating application files (" & processed.ToString() & "/" & totalEntries.ToString() & ")...", pct)

                Dim relativeName As String = entry.FullName.Replace("/"c, "\"c)
                ' GetFullPath resolves ".." segments, so the prefix test drops any entry that
                ' would land outside the target directory.
                Dim destinationPath As String = Path.GetFullPath(Path.Combine(fullTarget, relativeName))

                If Not destinationPath.StartsWith(fullTarget, StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If

                ' An existing service config file is kept so that local settings survive; it is
                ' written only when absent.
                If relativeName.Equals("Services\SBMService.exe.config", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(destinationPath) Then
                    Continue For
                End If

                Dim destinationDir As String = Path.GetDirectoryName(destinationPath)
                If Not Directory.Exists(destinationDir) Then
                    Directory.CreateDirectory(destinationDir)
                End If

                ' Attributes are reset to Normal so that a read-only existing file does not make
                ' the overwrite fail.
                If File.Exists(destinationPath) Then
                    Try
                        File.SetAttributes(destinationPath, FileAttributes.Normal)
                    Catch
                    End Try
                End If

                ZipFileExtensions.ExtractToFile(entry, destinationPath, True)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The file counts as unlocked if it can be opened for read/write with no sharing, or if it
    ''' does not exist. ReadOnly is cleared first because a read/write open of a read-only file
    ''' fails even when nothing holds it. The method polls every 200 ms, so 30000 ms allows about
    ''' 150 tries.
    ''' </summary>
    Private Function WaitUnlocked(filePath As String, Optional msTimeout As Integer = 30000) As Boolean
        Dim waited As Integer = 0

        While File.Exists(filePath)
            Try
                Dim attrs As FileAttributes = File.GetAttributes(filePath)
                If (attrs And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                    File.SetAttributes(filePath, attrs And Not FileAttributes.ReadOnly)
                End If
                Using stream As New FileStream(filePath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                    Return True
                End Using
            Catch
                Thread.Sleep(200)
                waited += 200
                If waited >= msTimeout Then
                    Return False
                End If
            End Try
        End While

        Return True
    End Function

End Module
