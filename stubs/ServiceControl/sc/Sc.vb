' Stand-in for Windows' sc.exe, with the commands SBMServiceInstaller and SBMServiceManager run:
' create, config, description, start and stop. The service's settings are kept where Windows keeps them,
' in HKLM\SYSTEM\CurrentControlSet\Services\<name> of Mono's registry; start and stop go through the
' ServiceController stand-in. Exit codes are sc.exe's (1060 not installed, 1073 already exists; Linux keeps
' their low byte, still nonzero).
Imports System.ServiceProcess
Imports Microsoft.Win32

Module Sc

    ' sc.exe writes each option as "name= value", two words; these are the ones the program uses.
    Private ReadOnly OptionValueNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"binPath=", "ImagePath"}, {"type=", "Type"}, {"start=", "Start"}, {"obj=", "ObjectName"}, {"DisplayName=", "DisplayName"}}

    Private ReadOnly NumberValues As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"own", 16}, {"auto", 2}, {"demand", 3}, {"disabled", 4}}

    Function Main(args As String()) As Integer
        Dim command As String = args(0).ToLowerInvariant()
        Dim name As String = args(1)
        Dim keyPath As String = "SYSTEM\CurrentControlSet\Services\" & name
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath, True)

        If command = "create" Then
            If key IsNot Nothing Then
                Console.WriteLine("[SC] CreateService FAILED 1073: The specified service already exists.")
                Return 1073
            End If

            key = Registry.LocalMachine.CreateSubKey(keyPath)
            key.SetValue("Start", 3)
        ElseIf key Is Nothing Then
            Console.WriteLine("[SC] OpenService FAILED 1060: The specified service does not exist as an installed service.")
            Return 1060
        End If

        Using key
            Select Case command
                Case "description"
                    key.SetValue("Description", args(2))
                Case "start"
                    Using svc As New ServiceController(name)
                        svc.Start()
                    End Using
                Case "stop"
                    Using svc As New ServiceController(name)
                        svc.Stop()
                    End Using
                Case Else
                    For i As Integer = 2 To args.Length - 2 Step 2
                        Dim number As Integer
                        If NumberValues.TryGetValue(args(i + 1), number) Then
                            key.SetValue(OptionValueNames(args(i)), number)
                        Else
                            key.SetValue(OptionValueNames(args(i)), args(i + 1))
                        End If
                    Next
            End Select
        End Using

        Console.WriteLine("[SC] " & command & " " & name & " SUCCESS")
        Return 0
    End Function

End Module
