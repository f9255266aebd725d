' Switches an installed service between automatic and manual start and moves it into or out of the
' running state. Elevated sc.exe calls change the start type, and ServiceController handles state
' changes. Any failure while enabling is shown to the user as an access-denied message box rather
' than thrown, whereas disabling lets exceptions propagate.
Imports System.IO
Imports System.ServiceProcess

Public Module SBMServiceManager

    Private Const ServiceName As String = "SBMService"

    ''' <summary>
    ''' Only Stopped and StopPending trigger a start, and Running and StartPending are left alone. A
    ''' missing service and a declined elevation prompt both end in the same message box.
    ''' </summary>
    Public Sub EnableAutoMailService()
        Try
            RunScCommand($"config {ServiceName} start= auto")

            Using sc As New ServiceController(ServiceName)
                sc.Refresh()

                If sc.Status = ServiceControllerStatus.Stopped Then
                    sc.Start()
                    sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(20))

                ElseIf sc.Status = ServiceControllerStatus.StopPending Then
                    sc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(20))
                    sc.Start()
                    sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(20))
                End If
            End Using

        Catch ex As Exception
            MsgBox("To use this option, please run the application as an administrator. If you are unable to do so, please contact your IT staff or the Dravevex Help Desk.", vbCritical, "Error: Access denied.")
        End Try
    End Sub

    ''' <summary>
    ''' Stops only from Running or StartPending, waiting for a pending start to finish first. The
    ''' start type is reset to demand afterwards in every case that does not throw.
    ''' </summary>
    Public Sub DisableAutoMailService()
        Using sc As New ServiceController(ServiceName)
            sc.Refresh()

            If sc.Status = ServiceControllerStatus.Running Then
                sc.Stop()
                sc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(20))

            ElseIf sc.Status = ServiceControllerStatus.StartPending Then
                sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(20))
                sc.Stop()
                sc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(20))
            End If
        End Using

        RunScCommand($"config {ServiceName} start= demand")
    End Sub

    Private Sub RunScCommand(arguments As String)
        Dim scPath As String = Path.Combine(Environment.SystemDirectory, "sc.exe")

        Dim psi As New ProcessStartInfo With {
            .FileName = scPath,
            .Arguments = arguments,
            .UseShellExecute = True,
            .Verb = "runas",
            .WindowStyle = ProcessWindowStyle.Hidden
        }

        Using proc As Process = Process.Start(psi)
            proc.WaitForExit()

            If proc.ExitCode <> 0 Then
                Throw New Exception("Windows could not update SBMService settings. Exit code: " & CStr(proc.ExitCode))
            End If
        End Using
    End Sub

End Module
