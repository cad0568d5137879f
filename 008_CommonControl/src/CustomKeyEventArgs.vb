''' <summary>EnterKeyDown の引数</summary>
Public Class CustomKeyEventArgs
    Inherits EventArgs

    ''' <summary>True で次のコントロールへの移動を取り消す</summary>
    Public Property MoveCancel As Boolean
End Class
