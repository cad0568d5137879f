''' <summary>
''' 削除区分の値（SQL にそのまま書く数値）
''' </summary>
Public Class DeleteKbn

    ''' <summary>未削除</summary>
    Public Const Undelete As Integer = 0

End Class
