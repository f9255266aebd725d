Imports System.Reflection
Imports System.Threading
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

    ''' <summary>Raises an event of the control through its On... method, as the user's act does.</summary>
    Public Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>A property of the owner, public or not (the designers' controls are private).</summary>
    Public Function Member(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>Runs this thread's message loop until the condition holds or the timeout (ms) ends; says whether it held.</summary>
    Public Function PumpUntil(condition As Func(Of Boolean), Optional timeout As Integer = 10000) As Boolean
        Return SpinWait.SpinUntil(Function()
                                      Application.DoEvents()
                                      Return condition()
                                  End Function, timeout)
    End Function

End Module
