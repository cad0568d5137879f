Partial Public Class MSE102
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' 一覧編集時（データ読み込みからの変更有無を記録する）
    ''' </summary>
    Private Sub spdList_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spdList.EditChange

        ' Edits raised while Form_Load or ProcessCancel fills or clears the list are ignored,
        ' because both set _Initializing.
        If _Initializing Then Exit Sub

        ' Any user edit in the grid marks the list as changed since it was loaded.
        _bIsChanged = True

    End Sub

End Class
