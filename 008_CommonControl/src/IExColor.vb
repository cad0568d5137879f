''' <summary>自動色付け（通常色・フォーカス色）を持つコントロール</summary>
Public Interface IExColor
    ''' <summary>True のとき DefaultColor / FocusColor で背景色を付ける</summary>
    Property AutoColor As Boolean
    ''' <summary>通常の背景色（Empty は変えない）</summary>
    Property DefaultColor As Color
    ''' <summary>フォーカス中の背景色（Empty は変えない）</summary>
    Property FocusColor As Color
End Interface
