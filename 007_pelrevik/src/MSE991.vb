''' <summary>
''' Maintains the setting master table (名称設定マスタ, M_SETTING) as an editable grid in which each row
''' holds a 区分ＩＤ, its name, the code and name digit counts, a user-edit flag and two hidden update
''' columns. On load and on cancel, ProcessCancel empties the grid and asks for a redisplay, and
''' ProcessDisplay fills it from the database ordered by 区分ＩＤ. Saving runs IsSavable to validate
''' every non-blank row, asks for confirmation, then ProcessSave queues a DELETE of the whole table
''' plus one INSERT per non-blank row in a single command, so the grid contents replace the table.
''' Removing a row from the grid is refused when its 区分ＩＤ is still used by a non-deleted 名称マスタ
''' record.
''' </summary>
Public Class MSE991
    Inherits CommonForm.MasterForm

#Region " 定数 "
    ''' <summary>
    ''' Minimum number of grid rows after a display, so blank rows are always available for new
    ''' entries; 12 records give 30 rows, 45 records give 45 rows.
    ''' </summary>
    Const DEFAULT_ROWS = 30
#End Region

#Region " 列挙 "
    ''' <summary>
    ''' Grid column indexes; their order must match the spread's column layout. IsSavable and the
    ''' row-delete handler read MCID and MCNAME as literal columns 0 and 1, so these two must stay
    ''' first.
    ''' </summary>
    Public Enum SpdCol As Integer
        MCID
        MCNAME
        CODE_KETA
        NAME_KETA
        EDIT_KBN
        KOSHIN_PCNAME
        KOSHIN_DATETIME
    End Enum
#End Region

#Region " フォームエベント "

    ''' <summary>
    ''' Form_Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Order matters: the grid columns are set up before ProcessCancel loads data into them,
        ' and key enablement is applied after the data is loaded.
        Try
            'ファンクションキー設定初期化
            Call SetFuncKeyProperty()

            '画面項目初期化
            Call InitializeControl()

            'ステータス
            Call ProcessCancel()

            'ファンクションキー制御
            Call ChangeFuncKeyEnabled()

            ' 初期フォーカス設定
            MyBase.InitializeForm()

        Catch ex As Exception
            ' Any exception is reported and the remaining load steps are skipped.
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Sub
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Form_Shown
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'スプレッドインプットモードON
        spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = ColorInfo.InputFocusColor
        '1列1番目をセルにする
        spdSheet.SetActiveCell(0, 0)
        'フォーカス設定
        spdList.Focus()

    End Sub
#End Region

#Region " 初期化 "

    ''' <summary>
    ''' ファンクションキー設定初期化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetFuncKeyProperty()
        ' All eight function keys are made visible here; whether each one is usable is decided
        ' separately in ChangeFuncKeyEnabled.
        FuncBackVisible = True
        FuncNextVisible = True
        FuncSaveVisible = True
        FuncDeleteVisible = True
        FuncViewVisible = True
        FuncPrintVisible = True
        FuncCancelVisible = True
        FuncCloseVisible = True
    End Sub

    ''' <summary>
    ''' 画面項目初期化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitializeControl()
        'テキスト・ラベル表示属性設定処理
        Call SetControlFormat()

        'スプレッド表示設定処理
        Call SetSpreadSheet()

        'コンボボックス選択項目設定処理
        Call SetComboItem()

    End Sub

#Region " 各種設定 "
    ''' <summary>
    ''' テキスト・ラベル表示属性設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetControlFormat()

    End Sub

    ''' <summary>
    ''' スプレッド表示設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()

        ' The update terminal and update time are loaded into these hidden columns but never read
        ' back, because ProcessSave writes its own terminal name and current time.
        spdSheet.ColumnHeader.Columns(SpdCol.KOSHIN_PCNAME).Visible = False
        spdSheet.ColumnHeader.Columns(SpdCol.KOSHIN_DATETIME).Visible = False

    End Sub

    ''' <summary>
    ''' コンボボックス選択項目設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()

    End Sub

#End Region

    ''' <summary>
    ''' ファンクションキー制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        'ステータスに応じてファンクションキー制御を行うことが可能
        '使用可能
        If FormDisplayStatus = DisplayStatus.Display Then

            'バックキー非活性
            FuncBackEnabled = False
            'ネクストキー非活性
            FuncNextEnabled = False
            '保存キー活性
            FuncSaveEnabled = True
            '削除キー非活性
            FuncDeleteEnabled = False
            '表示キー非活性
            FuncViewEnabled = False
            '印刷キー非活性
            FuncPrintEnabled = False
            'キャンセルキー活性
            FuncCancelEnabled = True
            '閉じるキー活性
            FuncCloseEnabled = True

        Else
            'バックキー非活性
            FuncBackEnabled = False
            'ネクストキー非活性
            FuncNextEnabled = False
            '保存キー活性
            FuncSaveEnabled = True
            '削除キー非活性
            FuncDeleteEnabled = False
            '表示キー非活性
            FuncViewEnabled = False
            '印刷キー非活性
            FuncPrintEnabled = False
            'キャンセルキー活性
            FuncCancelEnabled = True
            '閉じるキー活性
            FuncCloseEnabled = True

        End If

    End Sub

#End Region

#Region " コントロールイベント "

    ''' <summary>
    ''' [ボタン]行挿入 Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddRow.Click, ExCustomButton1.Click
        ' Inserts one empty row directly below the active row. Both add-row buttons share this
        ' handler.
        spdSheet.AddRows(spdSheet.ActiveRowIndex + 1, 1)
        '1列1番目をセルにする
        spdSheet.SetActiveCell(spdSheet.ActiveRowIndex + 1, 0)
        'フォーカス設定
        spdList.Focus()
    End Sub

    ''' <summary>
    ''' [ボタン]行削除 Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteRow.Click

        ' The last remaining row is never removed, so the grid is never left with no rows. A row
        ' whose ID cell is blank is left in place.
        If spdSheet.RowCount > 1 Then
            ' Column 0 is SpdCol.MCID.
            Dim mcid As String = CStr(spdSheet.Cells(spdSheet.ActiveRowIndex, 0).Text)
            If mcid.Trim.Length = 0 Then
                '影響先データがない場合
            Else
                '区分ＩＤの使用チェック
                '検索条件のセット
                Dim whereClauses As New List(Of String)
                ' Only 名称マスタ records with 削除区分 0 count as usage.
                whereClauses.Add("削除区分 = " & 0)
                ' Val turns the ID text into a number, so "007" is searched as 7, and text with no
                ' leading digits is searched as 0.
                whereClauses.Add("区分ＩＤ = " & Val(mcid).ToString)

                '名称マスタを検索
                Dim dt As DataTable = MySqlDB.SqlGet.名称マスタ(whereClauses, Nothing)
                ' With no using record, the row is removed from the grid only. The table changes
                ' when the next save rewrites it.
                If dt.Rows.Count = 0 Then
                    '使用されていなければ削除対象とする
                    spdSheet.Rows(spdSheet.ActiveRowIndex).Remove()
                Else
                    'メッセージを表示
                    MyMessage.MessageManager.ErrorMsg("この区分ＩＤは、名称マスタで使用されている為、削除できません。")
                    ' On refusal the row stays, focus returns to its first column, and the method
                    ' returns early.
                    spdList.Focus()
                    spdSheet.SetActiveCell(spdSheet.ActiveRowIndex, 0)
                    Return
                End If
            End If
        End If

        'フォーカス設定
        spdList.Focus()

    End Sub

#End Region

#Region " ファンクションキーイベント "

    ''' <summary>
    ''' 前ページ(F1)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function BackPageClick() As Boolean
        ' ProcessMovePage always returns True in this form. If an exception occurs, Exit Function
        ' returns the Boolean default, False.
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 次ページ(F2)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function NextPageClick() As Boolean
        ' Same pattern as BackPageClick: the result comes from ProcessMovePage, or False after an
        ' exception.
        Try
            Return ProcessMovePage(PageMoveType.NextPage)
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 保存(F3)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function SaveClick() As Boolean
        ' Validation, confirmation, save and form close run in that order. Any step that declines
        ' makes the result False, and the form stays open.
        Try
            '保存可能かチェック
            If Not IsSavable() Then Return False

            'メッセージ[登録します。よろしいですか？]
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Save) = MsgBoxResult.Yes Then

                '保存処理
                If Not ProcessSave() Then Return False

                '画面クローズ
                Me.Close()

            Else

                ' The user answered No to the confirmation, so nothing is written.
                Return False

            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            ' After an exception is shown, the function returns the default value False.
            Exit Function
        Finally


        End Try
        Return True
    End Function

    ''' <summary>
    ''' 削除(F4)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function DeleteClick() As Boolean
        ' IsDeletable and ProcessDelete both always return True, so the result depends only on the
        ' user's confirmation answer.
        Try
            '削除可能かチェック
            If Not IsDeletable() Then Return False

            'メッセージ[削除します。よろしいですか？]
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Delete) = MsgBoxResult.Yes Then

                '削除処理
                Return ProcessDelete()

            End If

            Return False

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 印刷(F7)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function PrintClick() As Boolean

        ' After IsPrintable, which always passes, this only re-activates the form.
        Try

            '印刷可能かチェック
            If Not IsPrintable() Then Return False

            Me.Activate()

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' ｷｬﾝｾﾙ(F9)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function CancelClick() As Boolean
        ' On Yes, ProcessCancel reloads the grid from the database, discarding unsaved edits.
        Try

            'メッセージ[キャンセルします。よろしいですか？]
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Cancel) = MsgBoxResult.Yes Then

                'キャンセル処理
                Return ProcessCancel()

            End If

            Return False

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 閉じる(F12)クリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function CloseClick() As Boolean
        ' On Yes, ProcessClose brings the main menu to the front and returns True.
        Try

            'メッセージ[終了します。よろしいですか？]
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Close) = MsgBoxResult.Yes Then

                '終了処理
                Return ProcessClose()

            End If

            Return False

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True
    End Function

#End Region

#Region " チェック系関数 "

    ''' <summary>
    ''' 表示するのに必要な検索条件が入力されているかチェックする
    ''' </summary>
    ''' <returns>True=検索条件が入力されている / False=検索条件が入力されていない</returns>
    ''' <remarks></remarks>
    Protected Overrides Function Display() As Boolean

        ' IsDisplay always returns True, so every call reaches ProcessDisplay.
        Try
            '表示可能かチェック
            If Not IsDisplay() Then
                Return False
            End If

            '表示処理
            Return ProcessDisplay()

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
            Exit Function
        End Try
        Return True

    End Function

    Protected Overrides Function IsDisplay() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' 保存可能かチェックする
    ''' </summary>
    ''' <returns>True=保存可能 / False=保存不可</returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsSavable() As Boolean
        ' Holds the normalized IDs of rows already checked, used to detect duplicates. Because
        ' each ID is stored as Val(...).ToString, "1" and "01" are both stored as "1" and collide.
        Dim arr As New List(Of String)
        'スプレッドフォーカスセット
        SetFocus(spdList, SpdCol.MCID, 0)

        ' Rows are checked from top to bottom. The first failure shows its message, makes the
        ' offending cell active and returns False.
        For i = 0 To spdSheet.RowCount - 1
            Dim MCID As String = spdSheet.Cells(i, 0).Text
            Dim MCNAME As String = spdSheet.Cells(i, 1).Text
            ' A row with both cells empty is neither checked nor added to arr, so several blank
            ' rows never count as duplicates.
            If MCID.Length = 0 And MCNAME.Length = 0 Then
                'すべて入力されていない場合は何もしないでスキップ
                Continue For
            End If
            '名称未入力チェック
            If MCID.Length > 0 Then
                If MCNAME.Length = 0 Then
                    MyMessage.MessageManager.ErrorMsg("区分ID名称が入力されていません。")
                    spdSheet.SetActiveCell(i, SpdCol.MCNAME)
                    Return False
                End If
            End If
            '区分IDコード入力チェック
            If MCNAME.Length > 0 Then
                If MCID.Length = 0 Then
                    MyMessage.MessageManager.ErrorMsg("区分IDが入力されていません。")
                    spdSheet.SetActiveCell(i, SpdCol.MCID)
                    Return False
                End If
            End If
            '区分ID名称チェック
            If MyUtility.Str.GetByteCount(MCNAME) > 40 Then
                MyMessage.MessageManager.ErrorMsg("区分ID名称の入力文字数が制限を超えています。")
                spdSheet.SetActiveCell(i, SpdCol.MCNAME)
                Return False
            End If
            '区分ID重複チェック
            If arr.Contains(Val(MCID).ToString) Then
                MyMessage.MessageManager.ErrorMsg("区分IDが重複しています。")
                spdSheet.SetActiveCell(i, SpdCol.MCID)
                Return False
            Else
                arr.Add(Val(MCID).ToString)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' 削除可能かチェックする
    ''' </summary>
    ''' <returns>True=削除可能 / False=削除不可</returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' 印刷可能かチェックする
    ''' </summary>
    ''' <returns>True=印刷可能 / False=印刷不可</returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

#End Region

#Region " 処理系関数 "

    ''' <summary>
    ''' 表示処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessDisplay() As Boolean

        spdSheet.RowCount = 20
        'グリッドスプレッド設定
        Dim where As New List(Of String)
        ' No filter conditions are passed; the rows are only ordered by 区分ＩＤ.
        Dim order As New List(Of String)
        order.Add("区分ＩＤ")
        Dim rsData1 As DataTable = MySqlDB.SqlGet.名称設定マスタ(where, order)
        ' With no records, the grid gets DEFAULT_ROWS blank rows and focus moves to the first ID
        ' cell.
        If rsData1.Rows.Count = 0 Then
            'データがないときは処理なし
            spdSheet.RowCount = DEFAULT_ROWS
            'フォーカス設定
            SetFocus(spdList, SpdCol.MCID, 0)
            Return True
        End If

        ' Layout is suspended while many cells are written and resumed afterwards.
        spdList.SuspendLayout()
        With spdSheet
            ' The row count is the larger of the record count and DEFAULT_ROWS. Rows past the
            ' loaded records stay blank for new entries.
            If rsData1.Rows.Count > DEFAULT_ROWS Then
                .RowCount = rsData1.Rows.Count
            Else
                .RowCount = DEFAULT_ROWS
            End If

            For i = 0 To rsData1.Rows.Count - 1
                .Cells(i, SpdCol.MCID).Value = rsData1.Rows(i)("区分ＩＤ")
                .Cells(i, SpdCol.MCNAME).Value = rsData1.Rows(i)("区分ＩＤ名称")
                ' nz is given 0 as its fallback before CInt, so the three numeric columns always
                ' hold integers.
                .Cells(i, SpdCol.CODE_KETA).Value = CInt(MyUtility.clsUtil.nz(rsData1.Rows(i)("コード桁数"), 0))
                .Cells(i, SpdCol.NAME_KETA).Value = CInt(MyUtility.clsUtil.nz(rsData1.Rows(i)("名称桁数"), 0))
                ' Stored as an integer here. ProcessSave turns it back into 1 or 0 through CBool.
                .Cells(i, SpdCol.EDIT_KBN).Value = CInt(MyUtility.clsUtil.nz(rsData1.Rows(i)("ユーザ編集区分"), 0))
                .Cells(i, SpdCol.KOSHIN_PCNAME).Value = rsData1.Rows(i)("更新端末")
                .Cells(i, SpdCol.KOSHIN_DATETIME).Value = rsData1.Rows(i)("更新日時")
            Next
            .SetActiveCell(0, 0)
        End With
        spdList.ResumeLayout()
        'フォーカス設定
        SetFocus(spdList, SpdCol.MCID, 0)
        Return True

    End Function

    ''' <summary>
    ''' ページ移動処理
    ''' </summary>
    ''' <param name="move">PageMoveType</param>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessMovePage(ByVal move As PageMoveType) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' 保存処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessSave() As Boolean

        '全消し→追加
        Dim cmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()
        ' A single command first queues a DELETE of every row. Grid rows that were removed or left
        ' blank therefore disappear from the table once Execute runs.
        cmd.AddQuery("DELETE FROM M_SETTING")

        For i = 0 To spdSheet.RowCount - 1

            Dim MCID As String = spdSheet.Cells(i, SpdCol.MCID).Text
            Dim MCNAME As String = spdSheet.Cells(i, SpdCol.MCNAME).Text

            ' Uses the same blank-row rule as IsSavable, so only rows that passed validation are
            ' inserted.
            If MCID.Length = 0 And MCNAME.Length = 0 Then
                'すべて入力されていない場合は何もしないでスキップ
                Continue For
            End If

            'クエリ組み立て
            Dim SqlStr As New System.Text.StringBuilder
            SqlStr.Append(" INSERT INTO M_SETTING (")
            SqlStr.Append("    削除区分")
            SqlStr.Append("  , 更新端末")
            SqlStr.Append("  , 更新日時")
            SqlStr.Append("  , 区分ＩＤ")
            SqlStr.Append("  , 区分ＩＤ名称")
            SqlStr.Append("  , コード桁数")
            SqlStr.Append("  , 名称桁数")
            SqlStr.Append("  , ユーザ編集区分")
            SqlStr.Append(" ) VALUES (")
            ' Every saved row is written with 削除区分 0.
            SqlStr.Append("   " & 0.ToString)            '"  , 削除区分"
            ' Text values go through IwantDbString before they are placed in quotes. Numeric
            ' values are appended without quotes.
            SqlStr.Append(" ,'" & MyUtility.Str.IwantDbString(UserInfo.SvMyName) & "'") '"  , 更新端末"
            ' A 14-digit timestamp, from year down to seconds.
            SqlStr.Append(" ,'" & Now.ToString("yyyyMMddHHmmss") & "'") '"  , 更新日時"
            ' The same Val normalization as the duplicate check, so the stored ID is the value
            ' that was checked.
            SqlStr.Append(" ," & Val(MCID).ToString)  '"  , 区分ＩＤ"
            SqlStr.Append(" ,'" & MyUtility.Str.IwantDbString(MCNAME) & "'") ' "  , 区分ＩＤ名称"
            SqlStr.Append(" ," & MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.CODE_KETA).Value, 0).ToString) '"  , コード桁数"
            SqlStr.Append(" ," & MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.NAME_KETA).Value, 0).ToString)  '"  , 名称桁数"
            ' CBool of the cell value gives 1 for a true or nonzero value and 0 otherwise. A cell
            ' with no value gives 0.
            SqlStr.Append(" ," & If(CBool(spdSheet.Cells(i, SpdCol.EDIT_KBN).Value), 1, 0)) '"  , ユーザ編集区分"
            SqlStr.Append(" )")
            cmd.AddQuery(SqlStr.ToString)
        Next

        ' Only the SqlLock status is treated as failure; it shows the lock message and returns
        ' False, so SaveClick keeps the form open. Every other status goes on to the success
        ' message.
        If cmd.Execute() = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MyMessage.MessageManager.LockMsg()
            Return False
        End If
        ' Returning True after this message makes SaveClick close the form.
        MyMessage.MessageManager.CustomMsg("登録しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        Return True

    End Function

    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessDelete() As Boolean

        ' No work is done here; it always reports success.
        Return True
    End Function

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessPrint() As Boolean

        Return True
    End Function

    ''' <summary>
    ''' キャンセル処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCancel() As Boolean

        ' Rows are cleared before the redisplay so no stale rows remain. This runs both from
        ' Form_Load and from CancelClick.
        spdList.ActiveSheet.RowCount = 0
        '再表示
        CallDisplay()
        ' After reloading, the top-left cell becomes active and its row gets the input highlight
        ' color.
        spdList.ActiveSheet.SetActiveCell(0, 0)
        'スプレッドインプットモードON
        spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = ColorInfo.InputFocusColor
        'フォーカス設定
        spdList.Focus()
        Return True

    End Function

    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <returns>True=成功 / False=失敗</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessClose() As Boolean

        ' Brings the main menu form to the front.
        frmMainMenu.Activate()

        Return True

    End Function

#End Region

End Class
