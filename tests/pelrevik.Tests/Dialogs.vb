Imports System.Reflection

''' <summary>
''' Answers the message boxes that the program shows while a test runs, in the order given
''' (OK when none is left), and keeps their texts. Mono shows MessageBox as its own form.
''' OnForm runs an action once on each form of a type that shows (a modal screen or dialog);
''' an exception it throws is thrown again when the Dialogs is disposed.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly _answers As Queue(Of DialogResult)
    Private ReadOnly _onForm As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly _handled As New HashSet(Of Form)
    Private _failure As Exception
    Private Shared ReadOnly ShownRaised As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As DialogResult)
        _answers = New Queue(Of DialogResult)(answers)
        _timer.Start()
    End Sub

    Public Function OnForm(Of T As Form)(action As Action(Of T)) As Dialogs
        _onForm(GetType(T)) = Sub(f) action(CType(f, T))
        Return Me
    End Function

    Private Sub Answer(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), DialogResult.OK)
            ElseIf _onForm.ContainsKey(f.GetType()) AndAlso CBool(ShownRaised.GetValue(f)) AndAlso _handled.Add(f) Then
                ' Posted, so that message boxes the action brings up are answered by later ticks.
                Dim form As Form = f
                f.BeginInvoke(Sub()
                                  Try
                                      _onForm(form.GetType())(form)
                                  Catch ex As Exception
                                      _failure = If(_failure, ex)
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
        If _failure IsNot Nothing Then Throw New Exception("a form's check failed", _failure)
    End Sub

End Class
