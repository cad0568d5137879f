Imports System.Runtime.CompilerServices

''' <summary>共通関数</summary>
Public Module clsUtil

    ''' <summary>Nothing・DBNull・空文字のとき既定値を返す。</summary>
    Public Function nz(ByVal value As Object, Optional ByVal defaultValue As Object = "") As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
        If TypeOf value Is String AndAlso CStr(value) = "" Then Return defaultValue
        Return value
    End Function

    ''' <summary>切上げ（0から遠い方へ）。digits は小数桁数</summary>
    <Extension()>
    Public Function ToRoundUp(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Dim s As Decimal = CDec(10 ^ digits)
        If value >= 0 Then Return Math.Ceiling(value * s) / s
        Return Math.Floor(value * s) / s
    End Function

    ''' <summary>切捨て（0の方へ）</summary>
    <Extension()>
    Public Function ToRoundDown(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Dim s As Decimal = CDec(10 ^ digits)
        Return Math.Truncate(value * s) / s
    End Function

    ''' <summary>四捨五入</summary>
    <Extension()>
    Public Function ToHalfAdjust(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
    End Function

End Module
