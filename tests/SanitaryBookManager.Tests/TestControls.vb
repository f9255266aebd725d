Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Threading.Tasks
Imports System.Windows.Forms

''' <summary>A user's acts on the program's controls, raised through their own event methods, and the waits between.</summary>
Public Module TestControls

    ''' <summary>Raises the control's Click (a link's LinkClicked) as a user's click does.</summary>
    Public Sub Click(control As Control)
        If TypeOf control Is LinkLabel Then
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New LinkLabelLinkClickedEventArgs(CType(control, LinkLabel).Links(0))})
        Else
            Raise(control, "OnClick", EventArgs.Empty)
        End If
    End Sub

    ''' <summary>Raises an event of the control (or a timer's Tick) through its On... method, as the user's act does.</summary>
    Public Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>A property of the owner, public or not (the designers' controls are private).</summary>
    Public Function Member(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>Runs this thread's message loop, and on a thread of OnOwnThread its await continuations, until the
    ''' condition holds or the timeout (ms) ends; says whether it held.</summary>
    Public Function PumpUntil(condition As Func(Of Boolean), Optional timeout As Integer = 10000) As Boolean
        Dim continuations = TryCast(SynchronizationContext.Current, Continuations)
        Return SpinWait.SpinUntil(Function()
                                      Application.DoEvents()
                                      Dim work As Action = Nothing
                                      If continuations IsNot Nothing AndAlso continuations.Queue.TryDequeue(work) Then work()
                                      Return condition()
                                  End Function, timeout)
    End Function

    ''' <summary>Runs the main window's (Dashboard's or DashboardNew's) ProbeConnectivity and pumps until its task ends,
    ''' at most 30 s; says whether it ended.</summary>
    Public Function Probed(dashboard As Form) As Boolean
        Dim probing = CType(dashboard.GetType().GetMethod("ProbeConnectivity", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dashboard, Nothing), Task)
        Return PumpUntil(Function() probing.IsCompleted, 30000)
    End Function

    ''' <summary>Runs the steps on a thread of their own whose await continuations PumpUntil runs: Mono's WinForms context
    ''' would send them to the process's first UI thread.</summary>
    Public Sub OnOwnThread(steps As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     WindowsFormsSynchronizationContext.AutoInstall = False
                                     SynchronizationContext.SetSynchronizationContext(New Continuations())
                                     Try
                                         steps()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     Finally
                                         WindowsFormsSynchronizationContext.AutoInstall = True
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        failure?.Throw()
    End Sub

    Private Class Continuations
        Inherits SynchronizationContext

        Public ReadOnly Queue As New ConcurrentQueue(Of Action)

        Public Overrides Sub Post(d As SendOrPostCallback, state As Object)
            Queue.Enqueue(Sub() d(state))
        End Sub
    End Class

End Module
