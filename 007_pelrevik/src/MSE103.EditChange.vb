Partial Public Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' 明細の入力中（備考は全角で入力し、ほかの列は半角のまま）
    ''' </summary>
    Private Sub spdList_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spdList.EditChange

        ' Skipped while Form_Load or the clear after a new-mode save has the flag raised, so
        ' filling the grid then does not switch the IME.
        If _Initializing Then Exit Sub

        ' Only column 9 turns the IME on. Every other column, including one with no entry of its
        ' own, disables it.
        If e.Column = 9 Then
            spdList.EditingControl.ImeMode = ImeMode.On
        Else
            spdList.EditingControl.ImeMode = ImeMode.Disable
        End If

    End Sub

End Class
