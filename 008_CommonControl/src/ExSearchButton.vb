''' <summary>検索ボタン（ExCustomButton と同じ画像の切り替え）</summary>
Public Class ExSearchButton
    Inherits ExCustomButton
End Class
