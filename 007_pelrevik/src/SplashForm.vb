''' <summary>
''' Splash form that shows the product name as its title when it loads and displays status messages,
''' which may be set from a worker thread. It also returns the application's startup folder.
''' </summary>
Public NotInheritable Class SplashForm

    ' ---------------------------------------------------------------------------
    '  メッセージ表示（起動処理のスレッドからも呼ばれる）
    ' ---------------------------------------------------------------------------
    Public Sub SetMessage(ByVal msg As String)
        ' On a thread other than the UI thread, Invoke re-runs this method on the UI thread and
        ' waits for it to finish before returning.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf SetMessage), msg)
            Exit Sub
        End If
        lblMessage.Text = msg
        ' Refresh repaints at once, so the new text appears even while the UI thread is still
        ' busy.
        lblMessage.Refresh()
    End Sub

    ' ---------------------------------------------------------------------------
    '  起動フォルダ
    ' ---------------------------------------------------------------------------
    Public Function GetStartupPath() As String
        Return Application.StartupPath
    End Function

    Private Sub SplashForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblTitle.Text = Me.ProductName
    End Sub

End Class
