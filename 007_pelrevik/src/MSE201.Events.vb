' Runs a search-and-update screen built on a spread list: the user enters 本社売上日, the display path
' checks it and fills the sheet from Me_DataSql, and the user ticks rows in column 0. Save checks
' that at least one row is ticked and asks for confirmation. ProcessSave then queues one UPDATE of
' T_HACHU per ticked row, keyed by the hidden columns 15 and 16, runs them together and shows a
' report preview. After a save or cancel, ProcessCancel clears the form and focus returns to the
' date. Which function keys are enabled follows FormDisplayStatus, and the _Initializing flag is
' raised while the form is built or cleared.
Option Explicit On
Imports MySqlDB
Imports MySqlDB.SqlDB
Imports MyUtility.clsUtil
Imports MyMessage
Imports CommonForm
Imports FormLauncher

Partial Public Class MSE201
    Inherits CommonForm.MasterForm 'フォームのコード

#Region "プロパティ"

#End Region 'プロパティ

#Region "イベント群"


    ''' <summary>
    ''' F6 and F7 are matched but do nothing here; Shift+Alt+F12 reveals spdPrint, which Form_Load
    ''' hides.
    ''' </summary>
    Private Sub MSE201_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
            Case Keys.F7
            Case Keys.F12
                If e.Shift And e.Alt Then
                    Me.spdPrint.Visible = True
                End If
        End Select
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The flag stays raised while controls are built and cleared; ProcessCancel lowers it
            ' at its own end, so hiding spdPrint already runs with the flag down.
            _Initializing = True
            SetFuncKeyProperty()
            InitializeControl()
            ChangeFuncKeyEnabled()
            InitializeForm()
            ' Today's date is seeded in yyyyMMdd form before ProcessCancel clears the key and item
            ' fields.
            dte_SyoriYmdStart.InValue = Now.ToString("yyyyMMdd")
            ProcessCancel()
            Me.spdPrint.Visible = False
            _Initializing = False
        Catch ex As Exception
            ' A failure during load is reported through MessageManager instead of being raised out
            ' of the Load handler.
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Save, View, Cancel and Close are the only function keys shown; Back, Next, Delete and Print
    ''' stay hidden.
    ''' </summary>
    Protected Overrides Sub SetFuncKeyProperty()
        FuncBackVisible = False
        FuncNextVisible = False
        FuncSaveVisible = True
        FuncDeleteVisible = False
        FuncViewVisible = True
        FuncPrintVisible = False
        FuncCancelVisible = True
        FuncCloseVisible = True
    End Sub

    Protected Overrides Sub InitializeControl()
        SetControlFormat()
        SetSpreadSheet()
        SetComboItem()
    End Sub

    Protected Overrides Sub SetControlFormat()
        CommonControl.Format.SetDateFormat(dte_SyoriYmdStart, MySystem.Daykbn, False)
    End Sub

    Protected Overrides Sub SetSpreadSheet()
        spdList.ImeMode = Windows.Forms.ImeMode.Disable
        ' Columns 15 to 19 are hidden; ProcessSave reads columns 15 and 16 of each ticked row as
        ' the keys for its WHERE clause.
        spdSheet.Columns(15).Visible = False
        spdSheet.Columns(16).Visible = False
        spdSheet.Columns(17).Visible = False
        spdSheet.Columns(18).Visible = False
        spdSheet.Columns(19).Visible = False
        ' The first six columns stay fixed during horizontal scrolling, and users cannot resize
        ' any row or column.
        spdSheet.FrozenColumnCount = 6
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False
    End Sub
    Protected Overrides Sub SetComboItem()
    End Sub

    Protected Overrides Sub ChangeFuncKeyEnabled()

        ' Once data is displayed, Save, Print, Cancel and Close are enabled and View is disabled;
        ' before that, only View and Close work. Delete stays disabled in both edit modes.
        If FormDisplayStatus = DisplayStatus.Display Then
            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = True
            If EditMode = EditModeType.NewDataAppend Then
                FuncDeleteEnabled = False
            Else
                FuncDeleteEnabled = False
            End If
            FuncViewEnabled = False
            FuncPrintEnabled = True
            FuncCancelEnabled = True
            FuncCloseEnabled = True
        Else
            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = False
            FuncDeleteEnabled = False
            FuncViewEnabled = True
            FuncPrintEnabled = False
            FuncCancelEnabled = False
            FuncCloseEnabled = True
        End If
    End Sub

#End Region '起動時処理

#Region "レスポンス"


    Private Sub MSE201_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        dte_SyoriYmdStart.Focus()
    End Sub


    ''' <summary>
    ''' Pressing Enter on the date starts the display; when CallDisplay returns True, the usual move
    ''' to the next control is cancelled and focus goes straight to the list.
    ''' </summary>
    Private Sub dte_SyoriYmdStart_EnterKeyDown(e As CommonControl.CustomKeyEventArgs) Handles dte_SyoriYmdStart.EnterKeyDown

        If CallDisplay() Then
            e.MoveCancel = True
            spdList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Keeps a single row highlighted: the row being left gets the default input color and the row
    ''' being entered gets the focus color.
    ''' </summary>
    Private Sub spdList_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spdList.LeaveCell
        Dim intRowIndex As Integer = 0
        Dim iColumnIndex As Integer = e.Column
        ' Moving into column 0 scrolls the viewport back to its leftmost column.
        If e.NewColumn = 0 Then
            spdList.SetViewportLeftColumn(0, 0)
        End If
        Me_SpreadColor(e.Row, Launcher.ColorInfo.InputDefaultColor)

        ' A negative NewRow means no row is being entered, so only the old row is repainted.
        If e.NewRow < 0 Then Exit Sub
        Me_SpreadColor(e.NewRow, Launcher.ColorInfo.InputFocusColor)

    End Sub

    Private Sub SpdList_MouseDown(sender As Object, e As MouseEventArgs) Handles spdList.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens MenuAction at the pointer position inside the list.
            MenuAction.Show(spdList, e.X, e.Y)
        End If
    End Sub

    Private Sub spdList_Enter(sender As System.Object, e As System.EventArgs) Handles spdList.Enter
        Try
            ' Any exception raised while painting the active row is discarded without a message.
            spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = Launcher.ColorInfo.InputFocusColor
            Me_SpreadColor(spdSheet.ActiveRowIndex, Launcher.ColorInfo.InputFocusColor)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub spdList_Leave(sender As System.Object, e As System.EventArgs) Handles spdList.Leave
        Try
            ' Leaving the list returns every row to the default color.
            For ii As Integer = 0 To spdSheet.RowCount - 1
                Me_SpreadColor(ii, Launcher.ColorInfo.InputDefaultColor)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paging does nothing on this screen, because ProcessMovePage always returns True.
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Return ProcessMovePage(BaseForm.PageMoveType.BackPage)
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean
        Try
            Return ProcessMovePage(BaseForm.PageMoveType.NextPage)
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function SaveClick() As Boolean
        Try
            ' The steps run in order: selection check, confirmation, batch update and preview.
            ' Only after a successful save does ProcessCancel clear the list and focus return to
            ' the date. A No answer or a failed save returns False and clears nothing.
            If Not (IsSavable()) Then Return False
            Dim iRes As DialogResult
            iRes = MessageManager.ComfirmeMsg(MessageManager.MsgType.SAVE)
            If iRes = DialogResult.Yes Then
                If Not ProcessSave() Then Return False
                Call ProcessCancel()
                SetFocus(dte_SyoriYmdStart)

            Else
                Return False
            End If
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function


    ''' <summary>
    ''' IsDeletable and ProcessDelete both just return True, so confirming a delete changes no data.
    ''' </summary>
    Protected Overrides Function DeleteClick() As Boolean
        Try
            If Not (IsDeletable()) Then Return False
            Dim iRes As DialogResult
            iRes = MessageManager.ComfirmeMsg(MessageManager.MsgType.DELETE)
            If iRes = DialogResult.Yes Then
                Call ProcessDelete()
            Else
                Return False
            End If
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    'データの読み込み処理をよぶ
    Protected Overrides Function ViewClick() As Boolean
        Try
            Call ProcessView()
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    '印刷
    Protected Overrides Function PrintClick() As Boolean
        Try

            ' IsPrintable always returns True, so this path only re-activates the form; the report
            ' itself is produced by ProcessSave.
            If Not IsPrintable() Then Return False
            Me.Activate()

        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    'キャンセル時にはDB更新は行わずフォームアクティブ化
    Protected Overrides Function CancelClick() As Boolean
        Try
            Dim iRes As DialogResult
            ' This confirmation makes the second button the default, while the save, delete and
            ' close confirmations pass no default button.
            iRes = MessageManager.ComfirmeMsg(MessageManager.MsgType.CANCEL, MessageBoxDefaultButton.Button2)
            If iRes = DialogResult.Yes Then
                Call ProcessCancel()
                SetFocus(dte_SyoriYmdStart)
            Else
                Return False
            End If

        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function
    'フォームを閉じるときに一度だけ保存するか否かを問う
    Protected Overrides Function CloseClick() As Boolean
        Try
            Dim iRes As DialogResult
            iRes = MessageManager.ComfirmeMsg(MessageManager.MsgType.CLOSE)
            If iRes = DialogResult.Yes Then
                ' _bIsChanged is cleared once the user confirms, before ProcessClose activates the
                ' main menu.
                _bIsChanged = False
                Return ProcessClose()
            Else
                Return False
            End If
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#End Region 'レスポンス

#Region "データアクセス"

    Protected Overrides Function Display() As Boolean
        Try
            ' Display runs ProcessDisplay only when IsDisplay passes; if an exception occurs, it
            ' is reported and the method still returns True.
            If Not (IsDisplay()) Then Return False
            Call ProcessDisplay()
        Catch ex As System.Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#Region "初期化"

    Protected Overrides Function IsDisplay() As Boolean
        ' nz turns an empty date into 0; both 0 and 10101 count as not entered, so the error is
        ' shown and focus goes back to the date.
        If (CInt(nz(dte_SyoriYmdStart.YMDValue, 0)) = 0 Or CInt(nz(dte_SyoriYmdStart.YMDValue, 0)) = 10101) Then
            Call MessageManager.ErrorMsg("本社売上日が未入力です。")
            SetFocus(dte_SyoriYmdStart)
            Return False
        End If
        Return True
    End Function

    Protected Overrides Function IsSavable() As Boolean
        If Not IsDisplay() Then Return False
        Dim intChkCnt As Integer = 0
        ' Column 0 is the selection column, and a row counts when its value reads "True". For
        ' example, five rows with only the third ticked give intChkCnt 1, and the save may go on.
        ' With none ticked, focus and the active cell move to the top-left cell.
        For intRow As Integer = 0 To spdSheet.RowCount - 1
            If nz(Me.spdSheet.Cells(intRow, 0).Value, "").ToString = "True" Then
                intChkCnt = intChkCnt + 1
            End If
        Next
        If intChkCnt = 0 Then
            SetFocus(spdList, 0, 0)
            Call MessageManager.ErrorMsg("１件も選択されていません。") ' ボタンにフォーカスはおく必要あり
            spdSheet.SetActiveCell(0, 0)
            Return False
        End If
        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessDisplay() As Boolean
        'データの表示  複数行データ抽出
        Dim dt As DataTable
        Dim strSql As Text.StringBuilder = Me_DataSql()


        dt = SqlSelect(strSql.ToString)
        ' An empty result shows the no-data message and returns False, leaving EditMode unchanged;
        ' otherwise the rows fill the sheet and EditMode becomes DataEdit.
        If dt.Rows.Count > 0 Then
            SetControlValue(dt)
        Else
            MessageManager.ErrorMsg("該当データは存在しません。")
            Return False
        End If
        EditMode = EditModeType.DataEdit
        Return True
    End Function
#End Region '初期化

    Protected Overrides Function ProcessMovePage(ByVal move As PageMoveType) As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessSave() As Boolean
        Dim sp As SqlserCommand = SqlDB.GetCommand()
        Dim strSQL As New System.Text.StringBuilder
        Dim strSQLEX As String = String.Empty
        ' int気付内容 is never changed, so every queued update writes 削除区分 = 0.
        Dim int気付内容 As Integer = 0
        Dim int発注管理番号 As Long = 0
        Dim int発注行番号 As Integer = 0
        ' One UPDATE is queued on sp for each ticked row, and setting Length to 0 starts each
        ' statement empty. For example, a ticked row with 1234 in column 15 and 2 in column 16
        ' ends with WHERE 1 = 1 AND 発注管理番号 = 1234 AND 発注行番号 = 2.
        For intRow As Integer = 0 To spdSheet.RowCount - 1
            If nz(Me.spdSheet.Cells(intRow, 0).Value, "").ToString = "True" Then
                int発注管理番号 = nz(Me.spdSheet.Cells(intRow, 15).Value, 0)
                int発注行番号 = nz(Me.spdSheet.Cells(intRow, 16).Value, 0)
                strSQL.Length = 0
                strSQL.Append(" UPDATE T_HACHU")
                strSQL.Append(" SET")
                strSQL.Append("     削除区分 = " + int気付内容.ToString)
                ' Single quotes in the terminal name are doubled so they stay inside the SQL
                ' string literal; 更新日時 is written in yyyyMMddHHmmss form.
                strSQL.Append("    ,更新端末 = '" + Replace(Me.UserInfo.SvMyName, "'", "''") + "'")
                strSQL.Append("    ,更新日時 = '" + Now.ToString("yyyyMMddHHmmss") + "'")
                ' The sales date is written as a yyyyMMdd integer. IsSavable rejects a blank
                ' date.
                strSQL.Append("    ,本社用売上日 = " + CInt(nz(dte_SyoriYmdStart.YMDValue, 0)).ToString)
                strSQL.Append(" WHERE 1 = 1 ")
                strSQL.Append(" AND   発注管理番号 = " + int発注管理番号.ToString)
                strSQL.Append(" AND   発注行番号   = " + int発注行番号.ToString)
                sp.AddQuery(strSQL.ToString)
            End If
        Next
        ' All queued updates run in one Execute call. On LOCK this returns False before the
        ' preview, and SaveClick then leaves the screen as it is.
        If sp.Execute = SqlStatus.SqlLock Then
            MessageManager.LockMsg()
            Return False
        End If
        ' The wait cursor, Refresh and DoEvents let the screen repaint before the preview is
        ' built; the cursor is set back to default afterwards.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()
        Call Me_Report(BaseForm.PrintType.Preview)
        Me.Cursor = Windows.Forms.Cursors.Default
        Me.Refresh()
        Return True
    End Function

    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The result of CallDisplay is ignored, and ProcessView always returns True.
    ''' </summary>
    Protected Overrides Function ProcessView() As Boolean
        Call CallDisplay()
        Return True
    End Function

    Protected Overrides Function ProcessPrint() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessCancel() As Boolean
        ' The key and item fields are cleared with _Initializing raised, and the flag is always
        ' down when this returns, whatever it was before.
        _Initializing = True
        FormClearKey()
        FormClearItem()
        _Initializing = False
        Return True
    End Function

    ''' <summary>
    ''' Closing activates frmMainMenu so focus returns to the main menu, and always reports success.
    ''' </summary>
    Protected Overrides Function ProcessClose() As Boolean
        'メインメニューフォームアクティブ化
        frmMainMenu.Activate()
        Return True
    End Function

#End Region 'データアクセス

End Class
