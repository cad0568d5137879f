Namespace ImeComposition

    ''' <summary>
    ''' 入力欄の読み仮名をカナ欄へ入れる。IMEの読みは取れないため、入力された文字のうち
    ''' ひらがな・カタカナ（長音・空白を含む）を全角カタカナにして、カナ欄の末尾に足す。漢字などは読みが無いので足さない。
    ''' 入力欄が空になるとカナ欄も空にする。
    ''' </summary>
    Public Class ImeYomiConversion

        ''' <summary>
        ''' WithEvents lets the Handles clause below attach to whatever control the constructor
        ''' stores.
        ''' </summary>
        Private WithEvents _source As Control
        Private ReadOnly _target As Control
        ''' <summary>
        ''' Holds the text as of the previous TextChanged and is the baseline for working out what
        ''' was typed.
        ''' </summary>
        Private _lastText As String

        Public Property Enabled As Boolean

        Public Sub New(ByVal source As Control, ByVal target As Control)
            _source = source
            _target = target
            _lastText = source.Text
        End Sub

        Private Sub Source_TextChanged(sender As Object, e As EventArgs) Handles _source.TextChanged
            Dim oldText As String = If(_lastText, "")
            Dim newText As String = If(_source.Text, "")
            ' Updated before the Enabled check, so text typed while disabled is not added later
            ' once the converter is turned on.
            _lastText = newText
            If Not Enabled Then Return
            If newText = "" Then
                _target.Text = String.Empty
                Return
            End If
            ' 変わらなかった先頭・末尾を除いた部分が新しく入力された文字
            Dim head As Integer = 0
            ' Example: old "やま" and new "やまだ" give head 2 and tail 0, so only "だ" is new and "ダ"
            ' is appended.
            Do While head < oldText.Length AndAlso head < newText.Length AndAlso oldText(head) = newText(head)
                head += 1
            Loop
            Dim tail As Integer = 0
            ' Both bounds subtract head so the matched tail never overlaps the matched head. A
            ' pure deletion leaves an empty middle and adds nothing.
            Do While tail < oldText.Length - head AndAlso tail < newText.Length - head AndAlso
                     oldText(oldText.Length - 1 - tail) = newText(newText.Length - 1 - tail)
                tail += 1
            Loop
            Dim kana As New System.Text.StringBuilder
            For Each c As Char In newText.Substring(head, newText.Length - head - tail)
                If c >= "ぁ"c AndAlso c <= "ゖ"c Then
                    ' The hiragana and katakana blocks sit 0x60 apart, so "あ" (U+3042) becomes "ア"
                    ' (U+30A2).
                    kana.Append(ChrW(AscW(c) + &H60))
                ElseIf (c >= "ァ"c AndAlso c <= "ヺ"c) OrElse c = "ー"c OrElse c = "　"c OrElse c = " "c Then
                    kana.Append(c)
                End If
            Next
            If kana.Length > 0 Then _target.Text &= kana.ToString()
        End Sub

    End Class

End Namespace
