''' <summary>
''' 得意先マスタの削除区分（0:有効 9:削除。SqlGet の名称取得が 9 を【削除】と表示する）
''' </summary>
Public Enum ConstSakujo
    アクティブ = 0
    削除 = 9
End Enum
