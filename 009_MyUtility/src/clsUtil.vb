Imports System.Runtime.CompilerServices

''' <summary>共通関数</summary>
Public Module clsUtil

    ''' <summary>Nothing・DBNull・空文字のとき既定値を返す。</summary>
    Public Function nz(ByVal value As Object, Optional ByVal defaultValue As Object = "") As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
        ' Only an empty String is replaced; a 0 or any other non-string value passes through.
        If TypeOf value Is String AndAlso CStr(value) = "" Then Return defaultValue
        Return value
    End Function

    ''' <summary>切上げ（0から遠い方へ）。digits は小数桁数</summary>
    <Extension()>
    Public Function ToRoundUp(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        ' The scale factor is 10^digits. Example with digits 2: 1.231 becomes 123.1, which ceils
        ' to 124 and gives 1.24, while -1.231 floors to -124 and gives -1.24, so both move away
        ' from zero.
        Dim s As Decimal = CDec(10 ^ digits)
        If value >= 0 Then Return Math.Ceiling(value * s) / s
        Return Math.Floor(value * s) / s
    End Function

    ''' <summary>切捨て（0の方へ）</summary>
    <Extension()>
    Public Function ToRoundDown(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Dim s As Decimal = CDec(10 ^ digits)
        ' Truncate cuts toward zero: with 2 digits, 1.239 and -1.239 give 1.23 and -1.23.
        Return Math.Truncate(value * s) / s
    End Function

    ''' <summary>四捨五入</summary>
    <Extension()>
    Public Function ToHalfAdjust(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        ' AwayFromZero makes 2.5 round to 3 and -2.5 to -3, unlike the default banker's rounding,
        ' which gives 2 and -2.
        Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' 消費税額。税率は消費税マスタ（M_TAX）で ymd が 適用開始日～適用終了日（0・NULLは期限なし）の行。
    ''' 端数は消費税端数区分（0:四捨五入 1:切上 2:切捨）で円未満を処理する。該当行が無ければ 0。
    ''' </summary>
    Public Function ComputeTax(ByVal amount As Decimal, ByVal taxRndKbn As Integer, ByVal ymd As Long) As Decimal
        Dim where As New List(Of String)
        where.Add("適用開始日 <= " & ymd.ToString())
        ' A NULL or 0 end date counts as open-ended.
        where.Add("(COALESCE(適用終了日, 0) = 0 OR 適用終了日 >= " & ymd.ToString() & ")")
        Dim order As New List(Of String)
        ' Newest start date comes first, so Rows(0) is the rate in force when ranges overlap.
        order.Add("適用開始日 DESC")
        Dim dt As DataTable = MySqlDB.SqlGet.消費税マスタ(where, order)
        If dt.Rows.Count = 0 Then Return 0D
        Dim tax As Decimal = amount * CDec(nz(dt.Rows(0)("消費税率"), 0))
        ' Rounds to whole yen by taxRndKbn: a computed 80.4 gives 81 for 1, 80 for 2, and 80 for 0
        ' or any other value.
        Select Case taxRndKbn
            Case 1
                Return tax.ToRoundUp(0)
            Case 2
                Return tax.ToRoundDown(0)
            Case Else
                Return tax.ToHalfAdjust(0)
        End Select
    End Function

    ''' <summary>カナ検索方法のコンボ（0:指定なし 1:含む 2:始まる 3:終わる 4:頭文字）</summary>
    Public Sub SetComboItem_KANA(ByVal cmb As CommonControl.ExComboBox)
        ' The items are cleared first, so calling this again doesn't duplicate the five items.
        cmb.ClearValue()
        cmb.AddValue("0", "0:指定なし")
        cmb.AddValue("1", "1:を含む")
        cmb.AddValue("2", "2:で始まる")
        cmb.AddValue("3", "3:で終わる")
        cmb.AddValue("4", "4:頭文字")
    End Sub

End Module
