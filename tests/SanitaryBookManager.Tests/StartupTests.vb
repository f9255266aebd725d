Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Sanitary_Book_Manager
Imports Xunit

' One test at a time: WinForms under Mono wants one UI thread, and the start-up test looks for the program's
' window by its title.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Needs a display (xvfb-run) with xdotool, and 003 built (Debug) beside its stand-ins.
Public Class StartupTests

    <Fact>
    Public Sub StartingTheProgramShowsTheLoginWindow()
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        Dim program As Process = Process.Start(New ProcessStartInfo("sh", """" & Path.Combine(root, "003_SanitaryBookManager", "run.sh") & """") With {.UseShellExecute = False})
        Try
            Assert.True(SpinWait.SpinUntil(Function() FindWindows("LoginForm") <> "", 60000), "no LoginForm window")
        Finally
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub EveryFormAndUserControlConstructs()
        TestDatabase.UseLocalServer()
        Dim failures As New List(Of String)
        For Each type In GetType(Form1).Assembly.GetTypes().Where(Function(t) Not t.IsAbstract AndAlso (GetType(Form).IsAssignableFrom(t) OrElse GetType(UserControl).IsAssignableFrom(t)))
            ' The constructor with the fewest parameters, given empty values.
            Dim ctor As ConstructorInfo = type.GetConstructors().OrderBy(Function(c) c.GetParameters().Length).First()
            Dim args As Object() = ctor.GetParameters().Select(Function(p) EmptyValue(p.ParameterType)).ToArray()
            Try
                CType(ctor.Invoke(args), IDisposable).Dispose()
            Catch ex As TargetInvocationException
                failures.Add(type.Name & ": " & ex.InnerException.ToString())
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(Environment.NewLine, failures))
    End Sub

    Private Shared Function EmptyValue(type As Type) As Object
        If type Is GetType(String) Then Return ""
        Return If(type.IsValueType, Activator.CreateInstance(type), Nothing)
    End Function

    ''' <summary>The ids of the visible windows with this title, as xdotool finds them (Mono sets no _NET_WM_PID).</summary>
    Private Shared Function FindWindows(title As String) As String
        Using xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ^" & title & "$") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = xdotool.StandardOutput.ReadToEnd()
            xdotool.WaitForExit()
            Return output.Trim()
        End Using
    End Function

End Class
