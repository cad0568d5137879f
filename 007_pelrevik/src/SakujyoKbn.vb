''' <summary>
''' 発注データの削除区分（0:有効 9:削除。ConstSakujo と同じ値）
''' </summary>
Public Enum SakujyoKbn
    Available = 0
    Delete = 9
End Enum
