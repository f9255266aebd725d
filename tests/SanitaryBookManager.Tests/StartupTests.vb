Imports System.Reflection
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
        Using New ProgramRun()
            WaitForWindow("LoginForm")
        End Using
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

End Class
