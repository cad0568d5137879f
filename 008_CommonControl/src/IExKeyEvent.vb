''' <summary>Enter キーで次のコントロールへ移るコントロール</summary>
Public Interface IExKeyEvent
    ''' <summary>Enter 押下時、次のコントロールへ移る前に起きる。e.MoveCancel = True で移動しない</summary>
    Event EnterKeyDown(ByVal e As CustomKeyEventArgs)
End Interface
