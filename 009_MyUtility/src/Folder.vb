''' <summary>フォルダ関連</summary>
Public Class Folder

    ''' <summary>フォルダ選択ダイアログ。OKなら path に選んだフォルダを入れて True</summary>
    Public Shared Function GetPath(ByRef path As String, ByVal description As String) As Boolean
        Using dlg As New FolderBrowserDialog()
            dlg.Description = description
            ' An empty or Nothing path opens the dialog at its own default instead of a
            ' preselected folder.
            If Not String.IsNullOrEmpty(path) Then dlg.SelectedPath = path
            ' On cancel, path keeps its incoming value.
            If dlg.ShowDialog() <> DialogResult.OK Then Return False
            path = dlg.SelectedPath
            Return True
        End Using
    End Function

    ''' <summary>ファイルパスのフォルダ部分（"\" か "/" の前まで）。区切りが無ければ ""</summary>
    Public Shared Function GetDirName(ByVal path As String) As String
        If String.IsNullOrEmpty(path) Then Return String.Empty
        Dim p As Integer = path.LastIndexOfAny(New Char() {"\"c, "/"c})
        If p < 0 Then Return String.Empty
        ' The separator itself is dropped: "C:\a\b.txt" gives "C:\a", and "\b.txt" gives "".
        Return path.Substring(0, p)
    End Function

End Class
