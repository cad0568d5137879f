Imports System.IO
Imports System.Text

''' <summary>
''' INIファイルの読み書き（Windowsの WritePrivateProfileString と同じ Shift_JIS・CRLF。BOMがあればそれに従う）
''' </summary>
Public Class Ini

    Private Shared ReadOnly _sjis As Encoding = Encoding.GetEncoding("shift_jis")

    Private Shared Function ReadLines(ByVal file As String, ByRef enc As Encoding) As List(Of String)
        Dim lines As New List(Of String)
        ' A missing file yields no lines and Shift_JIS, so PutIniString creates the file in that
        ' encoding.
        enc = _sjis
        If Not IO.File.Exists(file) Then Return lines
        ' True lets a byte order mark override Shift_JIS. CurrentEncoding is read after the lines,
        ' so detection has already happened by then.
        Using sr As New StreamReader(file, _sjis, True)
            Do While sr.Peek() >= 0
                lines.Add(sr.ReadLine())
            Loop
            enc = sr.CurrentEncoding
        End Using
        Return lines
    End Function

    Private Shared Function IsSection(ByVal line As String, ByRef name As String) As Boolean
        Dim t As String = line.Trim()
        If t.StartsWith("[") AndAlso t.EndsWith("]") Then
            ' Spaces are trimmed from both the line and the name, so "[ A ]" matches section "A".
            name = t.Substring(1, t.Length - 2).Trim()
            Return True
        End If
        Return False
    End Function

    ' 該当キーの行番号（sectionEnd はセクション最終行の次）。キーが無ければ -1
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim name As String = Nothing
        Dim inSection As Boolean = False
        Dim found As Integer = -1
        sectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            If IsSection(lines(i), name) Then
                ' Only the first header matching the section is searched; the next header after it
                ' ends the scan.
                If inSection Then Exit For
                inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection Then
                Dim p As Integer = lines(i).IndexOf("="c)
                ' Blank lines don't move sectionEnd, so a new key goes right after the section's
                ' last non-blank line, ahead of any blank lines before the next section. Example:
                ' "[A]", "x=1", "", "[B]" give sectionEnd 2.
                If lines(i).Trim() <> "" Then sectionEnd = i + 1
                ' p > 0 skips lines with nothing before "=", and lines starting with ";" are
                ' comments. Keys match case-insensitively, and a later duplicate overwrites found.
                If p > 0 AndAlso Not lines(i).TrimStart().StartsWith(";") AndAlso
                   String.Equals(lines(i).Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    found = i
                End If
            End If
        Next
        Return found
    End Function

    ''' <summary>値の取得。ファイル・セクション・キーが無ければ ""（flag は未使用）</summary>
    Public Shared Function GetIniString(ByVal file As String, ByVal section As String, ByVal key As String, Optional ByVal flag As Boolean = False) As String
        Dim enc As Encoding = Nothing
        Dim lines As List(Of String) = ReadLines(file, enc)
        Dim sectionEnd As Integer
        Dim i As Integer = FindKey(lines, section, key, sectionEnd)
        If i < 0 Then Return String.Empty
        ' Everything after the first "=" is the value, so a value may itself contain "=".
        Dim v As String = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        ' One pair of surrounding double quotes is removed, so a quoted value reads back without
        ' its quotes.
        If v.Length >= 2 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then v = v.Substring(1, v.Length - 2)
        Return v
    End Function

    ''' <summary>値の書込み（無ければセクション・キーを追加、ファイルも作る）</summary>
    Public Shared Sub PutIniString(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim enc As Encoding = Nothing
        Dim lines As List(Of String) = ReadLines(file, enc)
        Dim sectionEnd As Integer
        Dim i As Integer = FindKey(lines, section, key, sectionEnd)
        ' The line is written as key=value exactly, with no quoting or trimming.
        Dim line As String = key & "=" & value
        If i >= 0 Then
            lines(i) = line
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, line)
        Else
            ' A missing section is appended at the end of the file together with the key.
            lines.Add("[" & section & "]")
            lines.Add(line)
        End If
        Dim sb As New StringBuilder
        For Each l As String In lines
            ' Every line ends in CRLF, the last one included.
            sb.Append(l).Append(vbCrLf)
        Next
        IO.File.WriteAllText(file, sb.ToString(), enc)
    End Sub

    ''' <summary>色の取得。値は "R,G,B"（各0～255）。無い・不正なら Color.Empty</summary>
    Public Shared Function GetCommonColor(ByVal file As String, ByVal section As String, ByVal key As String, Optional ByVal flag As Boolean = False) As Color
        Dim parts As String() = GetIniString(file, section, key, flag).Split(","c)
        ' A missing key gives "", which splits into one part and so yields Color.Empty.
        ' "255,128,0" gives that RGB color, while "300,0,0" or "1,2" give Empty.
        If parts.Length <> 3 Then Return Color.Empty
        Dim rgb(2) As Integer
        For i As Integer = 0 To 2
            If Not Integer.TryParse(parts(i).Trim(), rgb(i)) OrElse rgb(i) < 0 OrElse rgb(i) > 255 Then Return Color.Empty
        Next
        Return Color.FromArgb(rgb(0), rgb(1), rgb(2))
    End Function

End Class
