''' <summary>
''' 検索画面で共通に使う区分
''' </summary>
Public Class EnumGlobals

    ''' <summary>取引区分・データ区分（0:アソート 1:下げ値札 2:シール値札）</summary>
    Public Enum DataKbn
        Asort = 0
        Nesage = 1
        SealNesage = 2
    End Enum

End Class
