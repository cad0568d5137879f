''' <summary>Ex コントロール共通の処理</summary>
Friend Module ExHelper

    ''' <summary>
    ''' AutoColor の背景色：入ったら FocusColor、出たら DefaultColor（Empty なら入る前の色に戻す）
    ''' </summary>
    Friend Sub PaintColor(ByVal ctl As Control, ByVal focused As Boolean, ByRef saved As Color)
        ' DirectCast requires each caller to implement IExColor. Any other control throws
        ' InvalidCastException.
        Dim c As IExColor = DirectCast(ctl, IExColor)
        If Not c.AutoColor Then Return
        If focused Then
            ' saved is written only on entry, so it keeps the pre-focus background until the next
            ' entry.
            saved = ctl.BackColor
            If Not c.FocusColor.IsEmpty Then ctl.BackColor = c.FocusColor
        ElseIf Not c.DefaultColor.IsEmpty Then
            ctl.BackColor = c.DefaultColor
        ElseIf Not saved.IsEmpty Then
            ctl.BackColor = saved
        End If
    End Sub

    ''' <summary>Enter（修飾キーなし）で、まだフォーカスを持っているとき True</summary>
    Friend Function IsEnter(ByVal ctl As Control, ByVal e As KeyEventArgs) As Boolean
        ' KeyData includes modifiers, so Shift+Enter does not match. Enter is also skipped if an
        ' earlier handler set Handled or focus has already moved.
        Return e.KeyData = Keys.Enter AndAlso Not e.Handled AndAlso ctl.Focused
    End Function

    ''' <summary>EnterKeyDown の後：取り消されていなければタブ順で次のコントロールへ</summary>
    Friend Sub AfterEnter(ByVal ctl As Control, ByVal ce As CustomKeyEventArgs, ByVal e As KeyEventArgs)
        ' The key is consumed even when the move is cancelled, so Enter goes no further.
        e.Handled = True
        e.SuppressKeyPress = True
        If ce.MoveCancel Then Return
        Dim f As Form = ctl.FindForm()
        ' Moves forward in tab order over tab-stop controls only, entering nested containers and
        ' wrapping from the last control to the first.
        If f IsNot Nothing Then f.SelectNextControl(ctl, True, True, True, True)
    End Sub

End Module
