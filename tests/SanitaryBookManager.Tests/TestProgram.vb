Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports Xunit

''' <summary>
''' The program itself, started through run.sh as its users start it, with a HOME of its own (its settings and its
''' registry live there). Dispose ends it and any program started again with that HOME, and deletes the HOME.
''' </summary>
Public NotInheritable Class ProgramRun
    Implements IDisposable

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "sbm-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Program As Process

    Public Sub New()
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        Dim start As New ProcessStartInfo("sh", """" & Path.Combine(root, "003_SanitaryBookManager", "run.sh") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = Home
        Program = Process.Start(start)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.HasExited Then Program.Kill()
        Program.WaitForExit()
        ' A restarted program runs with the same HOME.
        For Each running In Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(Function(d) d.All(AddressOf Char.IsDigit))
            Try
                If File.ReadAllText($"/proc/{running}/environ").Contains("HOME=" & Home & vbNullChar) Then Process.GetProcessById(CInt(running)).Kill()
            Catch ex As Exception
                ' Ended meanwhile, or another user's.
            End Try
        Next
        Directory.Delete(Home, True)
    End Sub

End Class

''' <summary>The display's windows, through xdotool (Mono sets no _NET_WM_PID, so windows are found by name).</summary>
Public Module TestWindows

    ''' <summary>Runs xdotool on the display and returns the lines it printed.</summary>
    Public Function Xdotool(arguments As String) As String()
        Using run As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>Waits for a visible window with this title that is not one of others, and returns its id.</summary>
    Public Function WaitForWindow(title As String, Optional others As String() = Nothing) As String
        Dim found As String = Nothing
        Assert.True(SpinWait.SpinUntil(Function()
                                           found = Xdotool($"search --onlyvisible --name ^{title}$").Except(If(others, {})).FirstOrDefault()
                                           Return found IsNot Nothing
                                       End Function, 60000), "no window " & title)
        Return found
    End Function

    ''' <summary>Signs the user in through the program's login window, as a user types and clicks.</summary>
    Public Sub SignInThroughTheWindow(login As String, user As TestUser)
        Xdotool($"mousemove --window {login} 187 289 click 1 type {user.Email}")
        Xdotool($"mousemove --window {login} 187 335 click 1 type {TestUser.Password}")
        Xdotool($"mousemove --window {login} 180 452 click 1")
    End Sub

End Module
