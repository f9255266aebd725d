' Registers and controls a Windows service whose executable ships in a Services subfolder next to
' the application. EnsureInstalled creates the service through elevated sc.exe calls and polls
' until Windows reports it. It then sets the description, prepares a shared registration folder
' under the machine-wide program data path and runs the service once with a flag file present. The
' enable and disable routines switch the start type between auto and demand and drive the service
' state through ServiceController, waiting up to 20 seconds per transition. Every sc.exe command
' goes through RunSc, which throws on a non-zero exit code.
Imports System.IO
Imports System.ServiceProcess
Imports System.Threading

Public Module SBMServiceInstaller

    ''' <summary>
    ''' The sc.exe command strings below spell the name out literally, so renaming it here alone
    ''' would split ServiceExists and ServiceController from the sc.exe commands.
    ''' </summary>
    Private Const ServiceName As String = "SBMService"

    Public Function GetServiceExePath() As String
        Return Path.Combine(
            Application.StartupPath,
            "Services",
            "SBMService.exe"
        )
    End Function

    ''' <summary>
    ''' Resolves to the machine-wide program data folder plus the service name, a location shared by
    ''' all users rather than a per-user profile path.
    ''' </summary>
    Private Function GetServiceDataFolder() As String
        Return Path.Combine(
            Environment.GetFolderPath(
                Environment.SpecialFolder.CommonApplicationData
            ),
            ServiceName
        )
    End Function

    Private Function GetRegistrationFolder() As String
        Return Path.Combine(
            GetServiceDataFolder(),
            "Registration"
        )
    End Function

    ''' <summary>
    ''' Returns True only when this call created the service and False when it already existed. A
    ''' missing executable throws before any sc.exe call is made.
    ''' </summary>
    Public Function EnsureInstalled() As Boolean
        Dim exePath As String = GetServiceExePath()

        If Not File.Exists(exePath) Then
            Throw New Exception(
                "SBMService.exe was not found:" &
                Environment.NewLine &
                exePath
            )
        End If

        If ServiceExists() Then
            Return False
        End If

        ' sc.exe requires a space after each option's equals sign, so "binPath= " and the other
        ' options must keep that form. The service starts manually and runs as LocalSystem in its
        ' own process.
        Dim createArgs As String =
            "create SBMService" &
            " binPath= " & Q(exePath) &
            " type= own" &
            " start= demand" &
            " obj= LocalSystem" &
            " DisplayName= " & Q("SBM Sanitary Mail Service")

        RunSc(createArgs)

        Dim registered As Boolean = False

        ' Polls up to 20 times with a 250 ms pause, so registration has roughly 5 seconds to
        ' become visible before this gives up and throws.
        For attempt As Integer = 1 To 20
            If ServiceExists() Then
                registered = True
                Exit For
            End If

            Thread.Sleep(250)
        Next

        If Not registered Then
            Throw New Exception(
                "SBM Service could not be registered in Windows."
            )
        End If

        ' Runs only after the poll confirms the service exists, since sc config and description
        ' fail for an unknown service name.
        RunSc("config SBMService start= demand")
        RunSc("description SBMService " & Q("Sanitary book expiry notification service."))

        ' Both steps run only on a fresh install, because an existing service already made the
        ' method return False.
        PrepareRegistrationFolder()
        EncryptServiceConfigFirstTime()

        Return True
    End Function

    ''' <summary>
    ''' Builds one cmd.exe command line that creates the Registration folder if absent and then
    ''' grants modify rights, inherited by contained files and subfolders, to the given group SID.
    ''' /C lets icacls continue past errors on individual entries. The runas verb requests elevation
    ''' so the ACL of a machine-wide folder can be changed.
    ''' </summary>
    Private Sub PrepareRegistrationFolder()
        Dim registrationFolder As String = GetRegistrationFolder()
        Dim quote As String = Chr(34)

        Dim cmdText As String =
            "(if not exist " & quote & registrationFolder & quote &
            " mkdir " & quote & registrationFolder & quote & ")" &
            " & icacls " & quote & registrationFolder & quote &
            " /grant *S-1-5-32-545:(OI)(CI)M /C"

        Dim psi As New ProcessStartInfo With {
            .FileName = "cmd.exe",
            .Arguments = "/c " & cmdText,
            .UseShellExecute = True,
            .Verb = "runas",
            .WindowStyle = ProcessWindowStyle.Hidden
        }

        Using proc As Process = Process.Start(psi)
            If proc Is Nothing Then
                Throw New Exception(
                    "Could not configure SBM Service registration folder."
                )
            End If

            proc.WaitForExit()

            ' cmd /c returns the exit code of its last command, here icacls, so a failed grant
            ' surfaces as an exception.
            If proc.ExitCode <> 0 Then
                Throw New Exception(
                    "Could not configure permissions for SBM Service registration folder." &
                    Environment.NewLine &
                    "Exit code: " & proc.ExitCode.ToString()
                )
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Calls EnsureInstalled first so the service exists before its start type is switched to auto.
    ''' A Running or StartPending service is left as is. A StopPending one is allowed to finish
    ''' stopping and is then restarted. WaitForStatus throws a timeout exception if 20 seconds pass
    ''' without reaching the target state.
    ''' </summary>
    Public Sub EnableAutoMailService()
        EnsureInstalled()

        RunSc("config SBMService start= auto")

        Using sc As New ServiceController(ServiceName)
            sc.Refresh()

            If sc.Status = ServiceControllerStatus.Stopped Then
                sc.Start()
                sc.WaitForStatus(
                    ServiceControllerStatus.Running,
                    TimeSpan.FromSeconds(20)
                )

            ElseIf sc.Status = ServiceControllerStatus.StopPending Then
                sc.WaitForStatus(
                    ServiceControllerStatus.Stopped,
                    TimeSpan.FromSeconds(20)
                )

                sc.Start()
                sc.WaitForStatus(
                    ServiceControllerStatus.Running,
                    TimeSpan.FromSeconds(20)
                )
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Does nothing when the service is not registered. Running and Paused services are stopped,
    ''' and a StartPending one is first allowed to reach Running and then stopped. The start type is
    ''' reset to demand even if the service was already stopped.
    ''' </summary>
    Public Sub DisableAutoMailService()
        If Not ServiceExists() Then
            Return
        End If

        Using sc As New ServiceController(ServiceName)
            sc.Refresh()

            If sc.Status = ServiceControllerStatus.Running OrElse
               sc.Status = ServiceControllerStatus.Paused Then

                sc.Stop()
                sc.WaitForStatus(
                    ServiceControllerStatus.Stopped,
                    TimeSpan.FromSeconds(20)
                )

            ElseIf sc.Status = ServiceControllerStatus.StartPending Then
                sc.WaitForStatus(
                    ServiceControllerStatus.Running,
                    TimeSpan.FromSeconds(20)
                )

                sc.Stop()
                sc.WaitForStatus(
                    ServiceControllerStatus.Stopped,
                    TimeSpan.FromSeconds(20)
                )
            End If
        End Using

        RunSc("config SBMService start= demand")
    End Sub

    ''' <summary>
    ''' Scans the full service list with a case-insensitive ordinal name match and disposes each
    ''' controller. Any exception during enumeration is swallowed and reported as False.
    ''' </summary>
    Public Function ServiceExists() As Boolean
        Dim found As Boolean = False

        Try
            For Each sc As ServiceController In ServiceController.GetServices()
                Using sc
                    If String.Equals(sc.ServiceName, ServiceName, StringComparison.OrdinalIgnoreCase) Then
                        found = True
                    End If
                End Using
            Next
        Catch
        End Try

        Return found
    End Function

    ''' <summary>
    ''' Uses sc.exe from the system directory rather than whatever PATH resolves. UseShellExecute
    ''' with the runas verb requests elevation, and a declined prompt raises an exception from
    ''' Process.Start.
    ''' </summary>
    Private Sub RunSc(arguments As String)
        Dim sysDir As String = Environment.SystemDirectory
        Dim scPath As String = Path.Combine(sysDir, "sc.exe")

        Dim psi As New ProcessStartInfo With {
            .FileName = scPath,
            .Arguments = arguments,
            .UseShellExecute = True,
            .Verb = "runas",
            .WindowStyle = ProcessWindowStyle.Hidden
        }

        Using proc As Process = Process.Start(psi)
            If proc Is Nothing Then
                Throw New Exception("Could not start sc.exe.")
            End If

            proc.WaitForExit()

            ' sc.exe reports failures through a non-zero exit code. The message includes the full
            ' argument string for diagnosis.
            If proc.ExitCode <> 0 Then
                Throw New Exception(
                    "Windows could not configure SBMService." &
                    Environment.NewLine &
                    Environment.NewLine &
                    "Command: sc.exe " & arguments &
                    Environment.NewLine &
                    Environment.NewLine &
                    "Exit code: " & proc.ExitCode.ToString()
                )
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Wraps a value in double quotes so paths with spaces stay one sc.exe argument, e.g.
    ''' C:\Program Files\App\SBMService.exe becomes "C:\Program Files\App\SBMService.exe".
    ''' </summary>
    Private Function Q(value As String) As String
        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Writes encrypt_only.flag holding the current time in round-trip format, then starts the
    ''' service, gives it 2.5 seconds and stops it. The Finally block attempts the stop even if the
    ''' start command throws. It ignores any stop error, so only a start failure propagates.
    ''' </summary>
    Public Sub EncryptServiceConfigFirstTime()
        Dim dataFolder As String = GetServiceDataFolder()
        Dim encryptFlag As String = Path.Combine(dataFolder, "encrypt_only.flag")

        Directory.CreateDirectory(dataFolder)
        File.WriteAllText(encryptFlag, DateTime.Now.ToString("O"))

        Try
            RunSc("start SBMService")

            Thread.Sleep(2500)

        Finally
            Try
                RunSc("stop SBMService")
            Catch
            End Try
        End Try
    End Sub

End Module
