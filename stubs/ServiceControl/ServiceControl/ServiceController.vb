' Stand-in for the Windows service control manager's ServiceController (System.ServiceProcess), whose
' Mono version throws NotImplementedException. A service is its key HKLM\SYSTEM\CurrentControlSet\Services\<name>
' in Mono's registry, as on Windows (written by the sc.exe stand-in). A started service runs its ImagePath
' under mono-service, whose lock file holds the service's pid: the service is Running while that pid lives.
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32

Public Enum ServiceControllerStatus
    Stopped = 1
    StartPending = 2
    StopPending = 3
    Running = 4
    ContinuePending = 5
    PausePending = 6
    Paused = 7
End Enum

Public Class ServiceController
    Implements IDisposable

    Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services\"

    Private _status As ServiceControllerStatus?

    Public Sub New(name As String)
        ServiceName = name
    End Sub

    Public Property ServiceName As String

    ''' <summary>
    ''' Read once and kept until Refresh, as Windows does. Throws InvalidOperationException for a
    ''' service that is not installed.
    ''' </summary>
    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            If Not _status.HasValue Then
                ImagePath()
                _status = If(ServicePid() > 0, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
            End If

            Return _status.Value
        End Get
    End Property

    Public Sub Refresh()
        _status = Nothing
    End Sub

    Public Sub Start()
        Dim image As String = ImagePath()
        Dim psi As New ProcessStartInfo("mono-service", "-l:" & LockFile() & " -d:" & Path.GetDirectoryName(image) & " " & image) With {
            .UseShellExecute = False
        }
        ' Windows starts a service in the machine's environment, not the caller's. The caller's
        ' MONO_IOMAP would also break the service's log folder C:\SBMService\Logs: the mapping keeps
        ' the drive letter, so the folder is created but never found.
        psi.EnvironmentVariables.Remove("MONO_IOMAP")

        Using proc As Process = Process.Start(psi)
            proc.WaitForExit()
        End Using
    End Sub

    Public Sub [Stop]()
        ImagePath()
        Dim pid As Integer = ServicePid()

        ' mono-service stops the service (OnStop) on SIGTERM.
        If pid > 0 Then
            Using proc As Process = Process.Start("kill", pid.ToString())
                proc.WaitForExit()
            End Using
        End If
    End Sub

    Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus, timeout As TimeSpan)
        Dim watch As Stopwatch = Stopwatch.StartNew()

        Do
            Refresh()
            If Status = desiredStatus Then
                Return
            End If

            If watch.Elapsed > timeout Then
                Throw New TimeoutException("Time out has expired and the operation has not been completed.")
            End If

            Thread.Sleep(250)
        Loop
    End Sub

    Public Shared Function GetServices() As ServiceController()
        Using key = Registry.LocalMachine.OpenSubKey(ServicesKey.TrimEnd("\"c))
            If key Is Nothing Then
                Return New ServiceController() {}
            End If

            Return key.GetSubKeyNames().Select(Function(name) New ServiceController(name)).ToArray()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Private Function ImagePath() As String
        Using key = Registry.LocalMachine.OpenSubKey(ServicesKey & ServiceName)
            If key Is Nothing Then
                Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '.'.")
            End If

            Return CStr(key.GetValue("ImagePath"))
        End Using
    End Function

    Private Function LockFile() As String
        Return Path.Combine(Path.GetTempPath(), ServiceName & ".lock")
    End Function

    ''' <summary>
    ''' The pid in the lock file while that process lives, otherwise 0.
    ''' </summary>
    Private Function ServicePid() As Integer
        Dim pid As Integer
        If File.Exists(LockFile()) AndAlso Integer.TryParse(File.ReadAllText(LockFile()).Trim(), pid) AndAlso Directory.Exists("/proc/" & pid) Then
            Return pid
        End If

        Return 0
    End Function

End Class
