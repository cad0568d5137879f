''' <summary>文字列関数</summary>
Public Class Str

    Private Shared ReadOnly _sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

    ''' <summary>SQLの文字列リテラル用（' を '' にする）</summary>
    Public Shared Function IwantDbString(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        ' Example: O'Neil becomes O''Neil, and Nothing gives "".
        Return value.Replace("'", "''")
    End Function

    ''' <summary>Shift_JISでのバイト数（全角2・半角1）</summary>
    Public Shared Function GetByteCount(ByVal value As String) As Integer
        If value Is Nothing Then Return 0
        ' A full-width character counts 2 and a half-width one counts 1.
        Return _sjis.GetByteCount(value)
    End Function

    ''' <summary>帳票出力用：先頭の半角スペースを全角スペースにして、印字で詰められないようにする。</summary>
    Public Shared Function PrintOutToStringLeftSpace(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Dim body As String = value.TrimStart(" "c)
        ' Only half-width spaces are counted. "  AB" becomes two full-width spaces followed by
        ' "AB", keeping the same character count.
        Return New String("　"c, value.Length - body.Length) & body
    End Function

    ''' <summary>右からlength文字</summary>
    Public Shared Function StringRight(ByVal value As String, ByVal length As Integer) As String
        If value Is Nothing Then Return String.Empty
        ' A length at or beyond the string's length returns the string whole; "abcde" with length
        ' 2 gives "de".
        If length >= value.Length Then Return value
        Return value.Substring(value.Length - length)
    End Function

End Class
