Imports System.Configuration
Imports System.IO
Imports Xunit

''' <summary>
''' Starts a copy of the built service under mono-service, as the ServiceControl stand-in does for
''' sc start, in the machine's environment (no MONO_IOMAP).
''' </summary>
Public Class SBMServiceTests

    <Fact>
    Public Sub OnStart_WithEncryptFlag_ProtectsAppSettingsAndDeletesTheFlag()
        ' A GUID-named folder keeps each run's copy of the service apart.
        Dim folder = Path.Combine(Path.GetTempPath(), "sbmservice-" & Guid.NewGuid().ToString("N"))
        Dim exe = Path.Combine(folder, "SBMService.exe")
        ' The service should encrypt its config and then delete this flag. Its content, a
        ' timestamp, is never checked.
        Dim flag = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SBMService", "encrypt_only.flag")
        Directory.CreateDirectory(folder)
        For Each file In {"SBMService.exe", "SBMService.exe.config", "DpapiProtectedConfiguration.dll"}
            IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file), Path.Combine(folder, file))
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(flag))
        File.WriteAllText(flag, DateTime.Now.ToString("O"))

        Try
            ' The lock file is placed in the test folder rather than the temp folder. mono-service
            ' writes the service's pid there, and the Finally block uses it to stop the service.
            Dim psi As New ProcessStartInfo("mono-service", "-l:" & Path.Combine(folder, "service.lock") & " -d:" & folder & " " & exe) With {.UseShellExecute = False}
            psi.EnvironmentVariables.Remove("MONO_IOMAP")
            Process.Start(psi).WaitForExit()
            ' The test polls for up to 80 × 250 ms, 20 seconds, for the service to remove the
            ' flag.
            For attempt = 1 To 80
                If Not File.Exists(flag) Then Exit For
                Threading.Thread.Sleep(250)
            Next

            Assert.False(File.Exists(flag))
            Dim config = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap With {.ExeConfigFilename = exe & ".config"}, ConfigurationUserLevel.None)
            Dim appSettings = DirectCast(config.GetSection("appSettings"), AppSettingsSection)
            Assert.True(appSettings.SectionInformation.IsProtected)
            ' The raw file must not show the setting's name, yet the loaded configuration below
            ' still gives its decrypted value.
            Assert.DoesNotContain("RunApiUrl", File.ReadAllText(exe & ".config"))
            Assert.Equal("http://127.0.0.1:8085/run", appSettings.Settings("RunApiUrl").Value)
        Finally
            Dim lockFile = Path.Combine(folder, "service.lock")
            If File.Exists(lockFile) Then
                Dim pid = File.ReadAllText(lockFile).Trim()
                Process.Start("kill", pid).WaitForExit()
                ' The test waits until the process's /proc entry is gone before the folder is
                ' removed.
                While Directory.Exists("/proc/" & pid)
                    Threading.Thread.Sleep(100)
                End While
            End If
            File.Delete(flag)
            ' The service's log folder is named C:\SBMService\Logs here, which MONO_IOMAP would not find.
            Process.Start("rm", "-rf " & folder).WaitForExit()
        End Try
    End Sub

End Class
