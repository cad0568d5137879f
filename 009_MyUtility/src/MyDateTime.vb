Imports System.Globalization

''' <summary>日付（yyyyMMdd の数値）の表示・保存用変換</summary>
Public Class MyDateTime

    ' yyyyMMdd を日付に。0・不正なら False
    Private Shared Function ToDate(ByVal ymd As Object, ByRef d As Date) As Boolean
        ' nz turns Nothing and DBNull into "", and an integer 0 becomes "0". Neither parses as
        ' eight-digit yyyyMMdd, so both return False.
        Return Date.TryParseExact(CStr(clsUtil.nz(ymd, "")).Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d)
    End Function

    ''' <summary>
    ''' 表示用文字列（西暦。daykbn は MySystem.Daykbn で常に 0）。part は "YMD"/"YM"/"MD" など出す部分、
    ''' slash: "/" 区切り（False は 年月日）、zeroPad: 月日を2桁に、week: 曜日 "(月)" を付ける。0・不正は ""
    ''' </summary>
    Public Shared Function Format(ByVal ymd As Integer, ByVal daykbn As Integer, ByVal slash As Boolean, ByVal part As String,
                                  ByVal zeroPad As Boolean, ByVal week As Boolean) As String
        Dim d As Date
        If Not ToDate(ymd, d) Then Return String.Empty
        Dim y As String = d.Year.ToString()
        Dim m As String = If(zeroPad, d.Month.ToString("00"), d.Month.ToString())
        Dim dd As String = If(zeroPad, d.Day.ToString("00"), d.Day.ToString())
        Dim parts As New List(Of String)
        Dim marks As String() = {"年", "月", "日"}
        Dim idx As Integer = 0
        For Each p As String In {y, m, dd}
            ' Y, M and D are each tested separately in part, so the output always runs year,
            ' month, day whatever order part uses. "MD" with slash False yields month, "月", day,
            ' "日".
            If part.ToUpper().Contains("YMD"(idx)) Then parts.Add(If(slash, p, p & marks(idx)))
            idx += 1
        Next
        Dim result As String = String.Join(If(slash, "/", ""), parts)
        ' DayOfWeek is 0 for Sunday, which indexes "日" at the start of the string.
        If week Then result &= "(" & "日月火水木金土"(CInt(d.DayOfWeek)) & ")"
        Return result
    End Function

    ''' <summary>日付入力欄（ExDate.InValue）用：日付、0・不正なら ""</summary>
    Public Shared Function DisplayValue(ByVal ymd As Object) As Object
        Dim d As Date
        ' Returns a Date for the date box, or "" so the box clears, which is why the return type
        ' is Object.
        If ToDate(ymd, d) Then Return d
        Return String.Empty
    End Function

    ''' <summary>明細セル用：yyyy/MM/dd、0・不正なら ""</summary>
    Public Shared Function DisplayValueSpread(ByVal ymd As Object) As String
        Dim d As Date
        ' InvariantCulture keeps "/" literal instead of using the current culture's date
        ' separator.
        If ToDate(ymd, d) Then Return d.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
        Return String.Empty
    End Function

    ''' <summary>明細セルの日付（yyyy/MM/dd、日付の文字列、yyyyMMdd）を yyyyMMdd の数値に。空・不正は 0</summary>
    Public Shared Function SaveValueSpread(ByVal value As String) As Integer
        Dim d As Date
        Dim s As String = CStr(clsUtil.nz(value, "")).Trim()
        If s = "" Then Return 0
        ' Three parses are tried in order: exact yyyyMMdd, then the current culture, then the
        ' invariant culture. The first that succeeds wins.
        If Date.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
           Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
           Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
            ' An eight-digit yyyyMMdd stays below Integer.MaxValue, so CInt cannot overflow.
            Return CInt(d.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
        End If
        Return 0
    End Function

End Class
