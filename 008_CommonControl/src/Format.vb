''' <summary>入力コントロールの書式（桁数・入力文字の種類・IME・小数桁・日付表記）の設定</summary>
Public Class Format

    ''' <summary>入力できる文字の種類</summary>
    Public Enum TextType
        ''' <summary>制限なし</summary>
        [Nothing]
        ''' <summary>
        ''' All, AllMix and Text behave like [Nothing]: Accept lets every character through and
        ''' SetTextFormat leaves the IME mode alone.
        ''' </summary>
        All
        AllMix
        Text
        ''' <summary>制限なし（かな入力、IME オン）</summary>
        KANA
        ''' <summary>全角（半角英数記号は全角にする）</summary>
        FULL
        ''' <summary>数字</summary>
        NUMBER
        数字
        ''' <summary>
        ''' Like NUMBER, these accept ASCII digits only and get the IME disabled.
        ''' </summary>
        HANKAKUSUJI
        Half_number
        CODE
        ''' <summary>数字（ゼロ補完）</summary>
        ZeroSup
        ''' <summary>数字とハイフン</summary>
        NumAndHyphen
        ''' <summary>
        ''' Accept allows digits and "-" for these, the same as NumAndHyphen.
        ''' </summary>
        POSTCODE
        IdentificationNumber
        ''' <summary>数字・ハイフン・括弧</summary>
        TEL
        ''' <summary>半角英数字</summary>
        AlphaNumeric
        ''' <summary>半角英数字とハイフン</summary>
        BHF英数ﾊｲﾌﾝ
        ''' <summary>半角文字（サイズ番号・サイズ名）</summary>
        SizeBangou
    End Enum

    ''' <summary>
    ''' テキストの書式：最大文字数、入力文字の種類、zeroSupplement で最大文字数までゼロ補完、
    ''' memoIME でメモ欄（制限なし、IME オン）
    ''' </summary>
    Public Shared Sub SetTextFormat(ByVal ctl As ExText, ByVal maxLength As Integer,
                                    Optional ByVal type As TextType = TextType.[Nothing],
                                    Optional ByVal zeroSupplement As Boolean = False,
                                    Optional ByVal memoIME As Boolean = False)
        ctl.MaxLength = maxLength
        ctl.TextType = type
        ' ZeroSup turns padding on even when zeroSupplement is False; every other type relies on
        ' the flag.
        ctl.IsZeroSupplement = zeroSupplement OrElse type = TextType.ZeroSup
        ' FULL and KANA switch the IME to hiragana, the unrestricted types keep the current mode,
        ' and every other type disables it.
        Select Case type
            Case TextType.FULL, TextType.KANA
                ctl.ImeMode = ImeMode.Hiragana
            Case TextType.[Nothing], TextType.All, TextType.AllMix, TextType.Text
            Case Else
                ctl.ImeMode = ImeMode.Disable
        End Select
        ' This runs last, so memoIME overrides whatever the type chose.
        If memoIME Then ctl.ImeMode = ImeMode.Hiragana
    End Sub

    ''' <summary>数値の書式：最大値・最小値・小数桁数</summary>
    Public Shared Sub SetNumberFormat(ByVal ctl As ExNumber, ByVal maxValue As Decimal, ByVal minValue As Decimal, ByVal decimalPlaces As Integer)
        ' The value is read before the limits and decimal digits change and is assigned back
        ' afterwards, so a value set before this call is carried across it.
        Dim v As Decimal? = ctl.Value
        ctl.MaxValue = maxValue
        ctl.MinValue = minValue
        ctl.Fields.DecimalPart.MaxDigits = decimalPlaces
        ctl.ImeMode = ImeMode.Disable
        ctl.Value = v
    End Sub

    ''' <summary>日付の書式：日付表記区分（MySystem.Daykbn、0 = 西暦 yyyy/MM/dd。常に 0）。flag はどの呼び出しも False</summary>
    Public Shared Sub SetDateFormat(ByVal ctl As ExDate, ByVal daykbn As Integer, Optional ByVal flag As Boolean = False)
        ctl.DateFormat = "yyyy/MM/dd"
        ctl.ImeMode = ImeMode.Disable
    End Sub

    ''' <summary>種類 type で入力できる文字を返す（全角は変換後）。入力できないときは ChrW(0)</summary>
    Friend Shared Function Accept(ByVal type As TextType, ByVal c As Char) As Char
        ' Only ASCII ranges count here, so full-width digits or letters are rejected by the
        ' numeric and alphanumeric types.
        Dim digit As Boolean = c >= "0"c AndAlso c <= "9"c
        Dim alpha As Boolean = (c >= "A"c AndAlso c <= "Z"c) OrElse (c >= "a"c AndAlso c <= "z"c)
        Dim ok As Boolean
        Select Case type
            Case TextType.NUMBER, TextType.数字, TextType.HANKAKUSUJI, TextType.Half_number, TextType.CODE, TextType.ZeroSup
                ok = digit
            Case TextType.NumAndHyphen, TextType.POSTCODE, TextType.IdentificationNumber
                ok = digit OrElse c = "-"c
            Case TextType.TEL
                ok = digit OrElse "-()".IndexOf(c) >= 0
            Case TextType.AlphaNumeric
                ok = digit OrElse alpha
            Case TextType.BHF英数ﾊｲﾌﾝ
                ok = digit OrElse alpha OrElse c = "-"c
            Case TextType.SizeBangou
                ok = AscW(c) >= &H20 AndAlso AscW(c) <= &H7E
            Case TextType.FULL
                ' A half-width space becomes the ideographic space U+3000. Printable ASCII from
                ' 0x21 to 0x7E shifts by 0xFEE0 to its full-width form, so "A" (0x41) becomes
                ' U+FF21.
                If c = " "c Then Return ChrW(&H3000)
                If AscW(c) > &H20 AndAlso AscW(c) <= &H7E Then Return ChrW(AscW(c) + &HFEE0)
                ' Any other character passes except half-width katakana in U+FF61 to U+FF9F.
                ok = AscW(c) < &HFF61 OrElse AscW(c) > &HFF9F
            Case Else
                ' [Nothing], All, AllMix, Text and KANA land here and accept any character.
                ok = True
        End Select
        Return If(ok, c, ChrW(0))
    End Function

End Class
