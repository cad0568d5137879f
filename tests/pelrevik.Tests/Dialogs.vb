Imports System.Reflection

''' <summary>
''' Answers the message boxes that the program shows while a test runs, in the order given
''' (OK when none is left), and keeps their texts. Mono shows MessageBox as its own form.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly _answers As Queue(Of DialogResult)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As DialogResult)
        _answers = New Queue(Of DialogResult)(answers)
        _timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
