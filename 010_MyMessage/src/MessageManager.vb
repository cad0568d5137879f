''' <summary>メッセージ表示</summary>
Public Module MessageManager

    ''' <summary>確認メッセージの種類（同じ意味の名前は同じ確認をする）</summary>
    Public Enum MsgType
        ''' <summary>
        ''' Several members share one question in ComfirmeMsg. Members not named there, such as
        ''' Close, Exit or IsEnd, fall through to the close question.
        ''' </summary>
        Save
        SaveConfirm
        保存確認
        Regist
        ReigsterConfirm
        Delete
        DEL
        DeleteConfirm
        削除確認
        Cancel
        CancelConfirm
        キャンセル確認
        キャンセル
        MODE_CANCEL
        Undo
        ClearConfirm
        Close
        CloseConfirm
        Closed
        Close_Form
        FORM_CLOSE
        閉じる
        [Exit]
        IsEnd
        YesNo_EndConfirm
        YESNO1
        Print
        印刷
        プレビュー
    End Enum

    ''' <summary>
    ''' Shows a message box over the window in use. Mono gives the keyboard back to no control when
    ''' the box closes (and a click does not bring it back), so it goes to that window's active
    ''' control, as on Windows.
    ''' </summary>
    Private Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon,
                          Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        ' Captured before the box opens, since focus may already be lost once it closes. The last
        ' visible top-level form is taken as the one in use.
        Dim active As Control = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.TopLevel AndAlso f.Visible)
        Dim result As DialogResult = MessageBox.Show(text, caption, buttons, icon, defaultButton)
        ' There is nothing to restore when no visible form existed or when some form already holds
        ' focus after the box closed.
        If active Is Nothing OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.ContainsFocus) Then Return result
        ' Descends the ActiveControl chain, from form to container to inner control, to reach the
        ' control that had the keyboard.
        Do While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
            active = CType(active, ContainerControl).ActiveControl
        Loop
        ' Climbs to the nearest focusable ancestor when that control can no longer take focus, for
        ' example if it was disabled meanwhile.
        Do While active IsNot Nothing AndAlso Not active.CanFocus
            active = active.Parent
        Loop
        If active IsNot Nothing Then active.Focus()
        Return result
    End Function

    ''' <summary>自由なメッセージ</summary>
    Public Function CustomMsg(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon,
                              Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Return Show(text, caption, buttons, icon, defaultButton)
    End Function

    ''' <summary>予期しないエラー</summary>
    Public Sub ExceptionMsg(ByVal ex As Exception)
        ' The exception's message follows a blank line, and the stack trace is not shown.
        Show("予期しないエラーが発生しました。" & vbCrLf & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>入力・処理のエラー</summary>
    Public Sub ErrorMsg(ByVal message As String)
        Show(message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>はい／いいえの確認（種類ごとの質問）</summary>
    Public Function ComfirmeMsg(ByVal type As MsgType, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Dim text As String
        Select Case type
            ' The save and register types share the registration question.
            Case MsgType.Save, MsgType.SaveConfirm, MsgType.保存確認, MsgType.Regist, MsgType.ReigsterConfirm
                text = "登録します。よろしいですか？"
            Case MsgType.Delete, MsgType.DEL, MsgType.DeleteConfirm, MsgType.削除確認
                text = "削除します。よろしいですか？"
            ' Every cancel, undo and clear type asks the same discard question.
            Case MsgType.Cancel, MsgType.CancelConfirm, MsgType.キャンセル確認, MsgType.キャンセル, MsgType.MODE_CANCEL, MsgType.Undo, MsgType.ClearConfirm
                text = "入力内容を取り消します。よろしいですか？"
            Case MsgType.Print, MsgType.印刷
                text = "印刷します。よろしいですか？"
            Case MsgType.プレビュー
                text = "プレビューを表示します。よろしいですか？"
            ' Covers all close and exit types, plus any member not named above.
            Case Else
                text = "画面を閉じます。よろしいですか？"
        End Select
        ' Always Yes/No; the caller checks the result, and defaultButton picks the button Enter
        ' presses.
        Return Show(text, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, defaultButton)
    End Function

    ''' <summary>他の端末で更新中・更新済み</summary>
    Public Sub LockMsg()
        ' Error notices use Exclamation, while the not-found and back/next notices below use
        ' Information.
        Show("他の端末で更新中か、既に更新されたため登録できませんでした。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>表示後に他の端末で変更された</summary>
    Public Sub ModifiedMsg()
        Show("表示した後に他の端末でデータが変更されています。" & vbCrLf & "再表示してからやり直してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Public Sub NotFoundMsg()
        Show("該当するデータがありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub NoBackData()
        Show("前のデータはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub NoNextData()
        Show("次のデータはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Module
