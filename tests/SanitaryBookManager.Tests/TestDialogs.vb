Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' While it lives, the dialogs its thread opens are answered as a user would: a message box with Yes (its text kept
''' in Messages), a file dialog (Mono's own form) with FileName, any other form is closed, or handed once to fill
''' where one is given (each kept in Forms).
''' </summary>
Public Class DialogAnswers
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Forms As New List(Of Form)
    Public FileName As String
    Private ReadOnly fill As Action(Of Form)
    Private ReadOnly timer As New Timer With {.Interval = 200}
    Private ReadOnly handled As New HashSet(Of Form)

    Public Sub New(Optional fileName As String = Nothing, Optional fill As Action(Of Form) = Nothing)
        Me.FileName = fileName
        Me.fill = fill
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    ''' <summary>Runs the action with its dialogs answered and returns the answers.</summary>
    Public Shared Function During(action As Action, Optional fileName As String = Nothing, Optional fill As Action(Of Form) = Nothing) As DialogAnswers
        Using dialogs As New DialogAnswers(fileName, fill)
            action()
            Return dialogs
        End Using
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not f.InvokeRequired).ToList()
            Dim controls = All(dialog)
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim fileButton = controls.OfType(Of Button)().FirstOrDefault(
                Function(b) dialog.GetType().Assembly Is GetType(Form).Assembly AndAlso {"Save", "Open"}.Contains(b.Text.Replace("&", "")))
            If text IsNot Nothing Then
                If handled.Add(dialog) Then Messages.Add(CStr(text.GetValue(dialog)))
                dialog.DialogResult = DialogResult.Yes
            ElseIf fileButton IsNot Nothing Then
                controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                fileButton.PerformClick()
            ElseIf fill Is Nothing Then
                If handled.Add(dialog) Then Forms.Add(dialog)
                ' A dialog still opening ignores Close, so it is closed again on the next tick.
                dialog.Close()
            ElseIf handled.Add(dialog) Then
                Forms.Add(dialog)
                ' Filled after this tick, so that the dialogs its work opens are answered in turn.
                dialog.BeginInvoke(fill, dialog)
            End If
        Next
    End Sub

    Private Shared Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) All(c).Prepend(c))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class

Public Module TestDialogs

    ''' <summary>Runs the action that shows a modal form of type T, reads it once it has loaded, and closes it.</summary>
    Public Function WhileDialogOpen(Of T As Form, TResult)(action As Action, read As Func(Of T, TResult)) As TResult
        Dim result As TResult
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    result = read(dialog)
                    dialog.Close()
                End Sub
            timer.Start()
            action()
        End Using
        Return result
    End Function

End Module
