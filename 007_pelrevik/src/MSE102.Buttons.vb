' Handles the button, grid and footer events of the MSE102 form, whose grid spdSheet lists
' T_TORIHIKI rows for the 取引区分 picked by radio buttons rdb0, rdb1 and rdb2 (0, 1 or 2). The bulk
' edit and the quantity recalculation build one UPDATE per affected row, queue them all on a
' single SqlserCommand and execute the batch once, stopping with LockMsg when the status is
' SqlLock. Lookup columns are filled either from search dialogs or by a name lookup when the cell
' is left, and row colours follow grid focus. Footer overrides wrap the shared Process* routines
' with validation and confirmation, and Display runs IsDisplay's date checks before ProcessDisplay
' reloads the grid.
Imports MyUtility
Imports MyUtility.clsUtil
Imports MySqlDB

Imports CommonControl
Imports CommonForm
Imports FormLauncher
Imports MyMessage
Imports MyMessage.MessageManager

Partial Public Class MSE102
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' Applies the values chosen in MSE102_SELEDIT to every row whose column 0 checkbox is ticked,
    ''' then reloads the grid.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopy.Click

        Dim iRow As Integer
        ' Saved before the update because ProcessDisplay reloads the sheet, and the active cell is
        ' moved back to this row afterwards.
        iRow = spdSheet.ActiveRowIndex

        Dim cmdExe As SqlserCommand = SqlDB.GetCommand
        Dim strSql As New Text.StringBuilder

        Using frm As New MSE102_SELEDIT

            ' The dialog gets the 取引区分 of the selected radio button: rdb0 gives 0, rdb1 gives 1,
            ' and anything else gives 2.
            If rdb0.Checked Then
                frm.TorihikiKbn = 0
            Else
                If rdb1.Checked Then
                    frm.TorihikiKbn = 1
                Else
                    frm.TorihikiKbn = 2
                End If
            End If

            If frm.ShowDialog() = DialogResult.OK Then

                ' A CloseValue of 0 after an OK result means nothing is to be applied, so no SQL
                ' is built.
                If frm.CloseValue = 0 Then
                    Exit Sub
                End If

                Dim strMsg As String = String.Empty
                strMsg += "選択中のデータについて" + Environment.NewLine
                strMsg += "一括更新を実施します。" + Environment.NewLine + Environment.NewLine

                strMsg += "尚、発注書に反映済みのデータがある場合" + Environment.NewLine
                strMsg += "発注書の再発行が必要です。" + Environment.NewLine + Environment.NewLine

                strMsg += "このまま、一括更新を続けて、よろしいでしょうか？"

                ' Button2 makes No the default answer, so pressing Enter cancels the bulk update.
                If CustomMsg(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                Else
                    Exit Sub
                End If

                Dim bExe As Boolean = False

                For row As Integer = 0 To spdSheet.RowCount - 1

                    Dim torihiki_kbn As Integer = frm.TorihikiKbn
                    Dim index_no As String = frm.IndexNo
                    Dim ref_no As String = frm.RefNo
                    Dim vendor As String = frm.Vendor
                    Dim nncode As String = frm.NnCode
                    Dim tkcode As String = frm.TkCode
                    Dim data_kbn As String = frm.DataKbn
                    Dim size12_kbn As String = frm.Size12Kbn

                    ' kanri_no and eda_no start from the same dialog value but are replaced with
                    ' the row's own keys before any statement uses them.
                    Dim noki As String = frm.Noki
                    Dim kanri_no As String = frm.Noki
                    Dim eda_no As String = frm.Noki

                    ' The checkbox is compared through its string form, so only a value that
                    ' prints as "True" selects the row.
                    If spdSheet.Cells(row, 0).Value.ToString = "True" Then

                        kanri_no = CLng(nz(spdSheet.Cells(row, SpdCol.KanriNo).Value, 0)).ToString
                        eda_no = CInt(nz(spdSheet.Cells(row, SpdCol.EdaNo).Value, 0)).ToString

                        bExe = True

                        strSql.Length = 0

                        strSql.Append(" UPDATE T_TORIHIKI")
                        strSql.Append(" SET")

                        ' Every updated row also gets 削除区分 reset to 0, along with the terminal
                        ' name and a yyyyMMddHHmmss timestamp.
                        strSql.Append("     削除区分 = " + CInt(0).ToString)
                        strSql.Append("    ,更新端末 = '" + UserInfo.SvMyName + "'")
                        strSql.Append("    ,更新日時 = '" + Now.ToString("yyyyMMddHHmmss") + "'")

                        ' Single quotes are doubled so that text values stay inside their SQL
                        ' literals.
                        strSql.Append("    ,ＩＮＤＥＸＮｏ = '" + index_no.ToString.Replace("'", "''") + "'")
                        strSql.Append("    ,ＲｅｆＮｏ = '" + ref_no.ToString.Replace("'", "''") + "'")

                        ' These numeric fields go through CInt, so the dialog must supply numeric
                        ' text for them or the conversion throws.
                        strSql.Append("    ,自社ベンダーコード = " + CInt(nz(vendor, 0)).ToString)

                        strSql.Append("    ,納品先コード = " + CInt(nz(nncode, 0)).ToString)
                        strSql.Append("    ,得意先コード = " + CInt(nz(tkcode, 0)).ToString)
                        strSql.Append("    ,データ区分 = " + CInt(nz(data_kbn, 0)).ToString)

                        ' Only text that IsDate accepts is written as 納期; anything else stores an
                        ' empty string.
                        If IsDate(noki) Then
                            strSql.Append("    ,納期 = '" + noki + "'")
                        Else
                            strSql.Append("    ,納期 = ''")
                        End If

                        ' アソートサイズ１２区分 is set only when データ区分 is 0 and is left unchanged otherwise.
                        If CInt(nz(data_kbn, 0)) = 0 Then
                            strSql.Append("    ,アソートサイズ１２区分 = " + CInt(nz(size12_kbn, 0)).ToString)
                        End If

                        ' WHERE 1 = 1 lets each key condition be appended with AND. The key is
                        ' 取引区分 plus the row's 管理番号 and 枝番.
                        strSql.Append(" WHERE 1 = 1 ")
                        strSql.Append(" AND   取引区分 = " + torihiki_kbn.ToString)
                        strSql.Append(" AND   管理番号 = " + CLng(nz(kanri_no, 0)).ToString)
                        strSql.Append(" AND   枝番  = " + CInt(nz(eda_no, 0)).ToString)

                        ' Statements are only queued here; none of them run until the single
                        ' Execute call below.
                        cmdExe.AddQuery(strSql.ToString)

                    End If

                Next

                ' With no ticked rows nothing is executed and the grid is not reloaded, but the
                ' active cell is still restored.
                If bExe Then

                    ' On a lock status the handler shows LockMsg and returns before reloading, so
                    ' the grid keeps its old values.
                    If cmdExe.Execute = SqlDB.SqlStatus.SqlLock Then
                        LockMsg()
                        Exit Sub
                    End If

                    ProcessDisplay()

                End If

                spdSheet.SetActiveCell(iRow, 0)

            End If
        End Using

    End Sub

    ''' <summary>
    ''' Recalculates the quantity in column 115 for assortment rows (rdb0 only) whose value there is
    ''' still zero, and writes each result to both the grid and 計算数量.
    ''' </summary>
    Private Sub btnAsortKeisanSuryo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsortKeisanSuryo.Click


        Dim cmdExe As SqlserCommand = SqlDB.GetCommand
        Dim strSql As New Text.StringBuilder

        Dim bGoOn As Boolean = False

        ' Rows are recalculated only for 取引区分 0; the other two choices are refused with a message.
        If rdb0.Checked Then

        Else
            CustomMsg("アソート以外は再計算できません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            spdList.Focus()
            Exit Sub
        End If

        ' First pass only checks whether any row still has zero in column 115. If every row is
        ' non-zero, the data counts as already calculated and the handler stops.
        For row As Integer = 0 To spdSheet.RowCount - 1
            Dim kisuryo As String = String.Empty
            Dim kisuryoDec As Decimal = 0
            kisuryo = (nz(spdSheet.Cells(row, 115).Value, "")).ToString()
            ' Thousands separators are removed before the string is implicitly converted to
            ' Decimal.
            kisuryoDec = kisuryo.Replace(",", "")

            If kisuryoDec = 0 Then
                bGoOn = True
                Exit For
            End If
        Next

        If bGoOn = True Then

        Else
            CustomMsg("既に計算済みのため、再計算できません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            spdList.Focus()
            Exit Sub
        End If


        Dim intCount As Integer = 0
        ' Second pass recalculates only the rows that the first pass would have found as zero.
        ' Rows that already hold a value are left untouched.
        For row As Integer = 0 To spdSheet.RowCount - 1

            Dim kisuryo As String = String.Empty
            Dim kisuryoDec As Decimal = 0
            Dim torihikiKbn As Integer = 0
            Dim kanriNo As String = String.Empty
            Dim Edano As String = String.Empty
            Dim CutqtyDec As Decimal = 0
            Dim Cutqty1Dec As Decimal = 0
            Dim SizeQty1Dec As Decimal = 0
            Dim amariqtyDec As Decimal = 0
            Dim CalqtyDec As Decimal = 0

            ' The guard above requires rdb0, so torihikiKbn always resolves to 0 in this loop.
            If rdb0.Checked Then
                torihikiKbn = 0
            Else
                If rdb1.Checked Then
                    torihikiKbn = 1
                Else
                    torihikiKbn = 2
                End If
            End If

            kisuryo = (nz(spdSheet.Cells(row, 115).Value, "")).ToString()
            kisuryoDec = kisuryo.Replace(",", "")

            If kisuryoDec = 0 Then

                intCount = intCount + 1

                kanriNo = CLng(nz(spdSheet.Cells(row, SpdCol.KanriNo).Value, 0)).ToString
                Edano = CInt(nz(spdSheet.Cells(row, SpdCol.EdaNo).Value, 0)).ToString

                ' Columns 57, 60 and 80 are the inputs to the calculation; empty cells count as 0
                ' through nz.
                CutqtyDec = CDec(nz(spdSheet.Cells(row, 57).Value, 0))
                Cutqty1Dec = CDec(nz(spdSheet.Cells(row, 60).Value, 0))
                SizeQty1Dec = CDec(nz(spdSheet.Cells(row, 80).Value, 0))

                ' A zero in column 57 skips the division, so amariqtyDec stays 0 and the next step
                ' is skipped as well.
                If CutqtyDec = 0 Then

                Else
                    amariqtyDec = Cutqty1Dec / CutqtyDec
                    amariqtyDec = amariqtyDec.ToRoundDown(0)
                End If

                ' A zero divisor here leaves CalqtyDec at 0, so the result depends only on column
                ' 80.
                If amariqtyDec = 0 Then

                Else
                    CalqtyDec = SizeQty1Dec / amariqtyDec
                    CalqtyDec = CalqtyDec.ToRoundUp(0)
                End If

                ' For example, column 57 = 4, column 60 = 10 and column 80 = 5 give 10 / 4 = 2.5,
                ' which ToRoundDown(0) makes 2. Then 5 / 2 = 2.5 is rounded up by ToRoundUp(0) to
                ' 3, and (60 + 5 + 3) / 10 = 6.8 is rounded up to 7. Multiplying by 10 gives 70,
                ' so every result is a multiple of 10.
                kisuryoDec = ((60 + SizeQty1Dec + CalqtyDec) / 10).ToRoundUp(0)
                kisuryoDec = kisuryoDec * 10
                ' The grid cell is updated before the SQL runs, so a lock failure still leaves the
                ' new value showing in the grid.
                spdSheet.Cells(row, 115).Value = kisuryoDec.ToString


                strSql.Length = 0

                strSql.Append(" UPDATE T_TORIHIKI")
                strSql.Append(" SET")

                strSql.Append("     削除区分 = " + CInt(0).ToString)
                strSql.Append("    ,更新端末 = '" + UserInfo.SvMyName + "'")
                strSql.Append("    ,更新日時 = '" + Now.ToString("yyyyMMddHHmmss") + "'")

                strSql.Append("    ,計算数量 = " + kisuryoDec.ToString)

                strSql.Append(" WHERE 1 = 1 ")
                strSql.Append(" AND   取引区分 = " + torihikiKbn.ToString)
                strSql.Append(" AND   管理番号 = " + CLng(nz(kanriNo, 0)).ToString)
                strSql.Append(" AND   枝番  = " + CInt(nz(Edano, 0)).ToString)

                cmdExe.AddQuery(strSql.ToString)

            End If

        Next

        ' intCount counts the queued statements; Execute is called only if at least one row was
        ' recalculated.
        If intCount > 0 Then

            If cmdExe.Execute = SqlDB.SqlStatus.SqlLock Then
                LockMsg()
                Exit Sub
            End If
        End If

        spdList.Focus()

    End Sub

    ''' <summary>
    ''' The edit button column opens MSE102_EDIT for the clicked row. Columns 102, 105 and 108 open
    ''' single-selection search dialogs that fill a code cell and its name cell.
    ''' </summary>
    Private Sub spdList_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spdList.ButtonClicked

        Dim zRow As Integer = e.Row
        Dim zCol As Integer = e.Column

        ' The edit button column opens the edit dialog for the row's management and branch numbers.
        If zCol = SpdCol.EditBtn Then

            Using frm As New MSE102_EDIT
                frm.KanriNo = nz(spdSheet.Cells(e.Row, SpdCol.KanriNo).Value, 0)
                frm.EdaNo = nz(spdSheet.Cells(e.Row, SpdCol.EdaNo).Value, 0)

                If rdb0.Checked Then
                    frm.TorihikiKbn = 0
                Else
                    If rdb1.Checked Then
                        frm.TorihikiKbn = 1
                    Else
                        frm.TorihikiKbn = 2
                    End If
                End If

                If frm.ShowDialog() = DialogResult.OK Then

                    ' CloseValue 0 means no change, so the grid is reloaded only otherwise, with
                    ' the clicked row made active again.
                    If frm.CloseValue = 0 Then
                        Exit Sub
                    End If

                    ProcessDisplay()
                    spdSheet.SetActiveCell(zRow, 0)

                End If
            End Using

        ElseIf zCol = 102 Then
            ' Writes the selected code to column 101 and its name to column 103, the same pair
            ' that LeaveCell refreshes from column 101.
            Dim frm As New MySearch.SearchManager(1)
            frm.ParamCategory = CLng(103).ToString
            frm.ParamIsMultiple = False
            frm.ParamCondition = String.Empty

            frm.ShowForm()

            ' Focus is returned to this form after the search window closes.
            Me.Activate()

            If frm.IsSelect Then
                spdSheet.Cells(e.Row, 101).Value = frm.ReturnValue.Item(0).ToString()
                spdSheet.Cells(e.Row, 103).Value = frm.ReturnName.Item(0).ToString()
            End If

            ' The cursor is placed on the code cell whether or not a value was selected.
            spdSheet.SetActiveCell(e.Row, 101)
            spdList.Focus()

        ElseIf zCol = 105 Then
            ' Same pattern with category 104, filling columns 104 and 106.
            Dim frm As New MySearch.SearchManager(1)
            frm.ParamCategory = CLng(104).ToString
            frm.ParamIsMultiple = False
            frm.ParamCondition = String.Empty

            frm.ShowForm()

            Me.Activate()

            If frm.IsSelect Then
                spdSheet.Cells(e.Row, 104).Value = frm.ReturnValue.Item(0).ToString()
                spdSheet.Cells(e.Row, 106).Value = frm.ReturnName.Item(0).ToString()
            End If

            spdSheet.SetActiveCell(e.Row, 104)
            spdList.Focus()

        ElseIf zCol = 108 Then
            ' SearchManager(3) is given no category, and it fills columns 107 and 109.
            Dim frm As New MySearch.SearchManager(3) '得意先
            frm.ParamCategory = String.Empty
            frm.ParamIsMultiple = False
            frm.ParamCondition = String.Empty
            frm.ShowForm()

            Me.Activate()

            If frm.IsSelect Then
                spdSheet.Cells(e.Row, 107).Value = frm.ReturnValue.Item(0).ToString()
                spdSheet.Cells(e.Row, 109).Value = frm.ReturnName.Item(0).ToString()
            End If

            spdSheet.SetActiveCell(e.Row, 107)
            spdList.Focus()
        End If

    End Sub

    ''' <summary>
    ''' When a code cell is left, its name cell is refilled from the code, and the highlight moves
    ''' from the old row to the new one.
    ''' </summary>
    Private Sub spdList_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spdList.LeaveCell

        Dim code As Integer = 0

        Select Case e.Column
            Case 101
                ' The prefix is added to the entered code before the lookup; for example, 5 in
                ' column 101 is looked up as 10300005. Column 104 uses 10400000 in the same way.
                code = code + 10300000
                code = code + CInt(nz(spdSheet.Cells(e.Row, e.Column).Value, 0))
                spdSheet.Cells(e.Row, 103).Value = SqlGet.名称マスタ区分名称(code, "")
            Case 104
                code = code + 10400000
                code = code + CInt(nz(spdSheet.Cells(e.Row, e.Column).Value, 0))
                spdSheet.Cells(e.Row, 106).Value = SqlGet.名称マスタ区分名称(code, "")
            Case 107
                ' Column 107 holds a 得意先 code, and its name goes to column 109 without any prefix.
                spdSheet.Cells(e.Row, 109).Value = SqlGet.得意先名称取得(CInt(nz(spdSheet.Cells(e.Row, e.Column).Value, 0)), "")
        End Select

        ' Moving to column 0 scrolls the first viewport so that column 3 is its left column.
        If e.NewColumn = 0 Then
            Me.spdList.SetViewportLeftColumn(0, 3)
        End If

        ' The row being left always goes back to the default colour, even when no new row receives
        ' focus.
        Me_SpreadColor(e.Row, Launcher.ColorInfo.InputDefaultColor)

        ' A negative NewRow means there is no target row to highlight.
        If e.NewRow < 0 Then Exit Sub

        ' 新しい行の色設定
        Me_SpreadColor(e.NewRow, Launcher.ColorInfo.InputFocusColor)

    End Sub

    '初期選択行色設定
    Private Sub spdList_Enter(sender As Object, e As System.EventArgs) Handles spdList.Enter

        ' Errors, for example when there is no usable active row, are ignored so that entering the
        ' grid never raises an exception.
        Try
            spdSheet.Rows(Me.spdSheet.ActiveRowIndex).BackColor = Launcher.ColorInfo.InputFocusColor
            Me_SpreadColor(Me.spdSheet.ActiveRowIndex, Launcher.ColorInfo.InputFocusColor)
        Catch ex As Exception

        End Try
    End Sub

    '退出時すべての行色設定
    Private Sub spdList_Leave(sender As System.Object, e As System.EventArgs) Handles spdList.Leave

        Dim rowIndex As Integer

        Try
            ' Every row is reset because LeaveCell may not have restored the last highlighted row.
            For rowIndex = 0 To spdSheet.RowCount - 1
                '全ての行の色設定
                Me_SpreadColor(rowIndex, Launcher.ColorInfo.InputDefaultColor)
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub spdList_MouseDown(sender As Object, e As MouseEventArgs) Handles spdList.MouseDown
        ' A right click opens the MenuAction context menu at the pointer position inside the grid.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            MenuAction.Show(spdList, e.X, e.Y)
        End If

    End Sub


#Region "フッタ　共通ボタン"

    ''' <summary>
    ''' フッタ　前ページ ボタンクリック
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean

        ' Each footer handler reports an exception through ExceptionMsg and then falls through to
        ' return True.
        Try

            Return ProcessMovePage(PageMoveType.BackPage)

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　次ページ ボタンクリック
    ''' </summary>
    Protected Overrides Function NextPageClick() As Boolean

        Try

            Return ProcessMovePage(PageMoveType.NextPage)

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　登録 ボタンクリック
    ''' </summary>
    Protected Overrides Function SaveClick() As Boolean

        Try

            ' IsSavable runs before the confirmation, so invalid input never reaches the Yes/No
            ' prompt.
            If IsSavable() = False Then Return False

            If ComfirmeMsg(MsgType.Save) = DialogResult.Yes Then

                ' A failed save returns False without clearing the screen; only a successful save
                ' goes on to ProcessCancel.
                If Not ProcessSave() Then Return False
                ProcessCancel()

                ' Focus goes back to whichever 取引区分 radio button is selected.
                If rdb0.Checked Then
                    SetFocus(rdb0)
                Else
                    If rdb1.Checked Then
                        SetFocus(rdb1)
                    Else
                        SetFocus(rdb2)
                    End If

                End If

            Else
                Return False

            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　削除 ボタンクリック
    ''' </summary>
    Protected Overrides Function DeleteClick() As Boolean

        Try

            ' Deletion needs both IsDeletable and a Yes answer, and ProcessDelete's result becomes
            ' the return value.
            If IsDeletable() = False Then Return False

            If ComfirmeMsg(MsgType.Delete) = DialogResult.Yes Then

                Return ProcessDelete()

            Else
                Return False

            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　照会 ボタンクリック
    ''' </summary>
    Protected Overrides Function ViewClick() As Boolean

        Try

            Return ProcessView()

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　印刷 ボタンクリック
    ''' </summary>
    Protected Overrides Function PrintClick() As Boolean

        Try

            If IsPrintable() = False Then Return False

            ' Opens frmPrint_901 with this form passed in, then reactivates this form when the
            ' print form returns.
            Launcher.ShowPrintForm(Of MyPrintMaster.frmPrint_901, MSE102)(New MyPrintMaster.frmPrint_901, Me, True, True)
            Me.Activate()


        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　取消 ボタンクリック
    ''' </summary>
    Protected Overrides Function CancelClick() As Boolean

        Try

            ' Button2 is the default here, so an accidental Enter keeps the current input.
            If ComfirmeMsg(MsgType.Cancel, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ProcessCancel()

                If rdb0.Checked Then
                    SetFocus(rdb0)
                Else
                    If rdb1.Checked Then
                        SetFocus(rdb1)
                    Else
                        SetFocus(rdb2)
                    End If

                End If

            Else
                Return False

            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' フッタ　閉じる ボタンクリック
    ''' </summary>
    Protected Overrides Function CloseClick() As Boolean

        Try

            If ComfirmeMsg(MsgType.Close) = DialogResult.Yes Then
                ' The change flag is cleared once the close is confirmed and before ProcessClose
                ' runs.
                _bIsChanged = False

                Return ProcessClose()
            Else
                Return False

            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

#End Region

    Protected Overrides Function Display() As Boolean

        Try

            ' The date validation must pass before the grid is reloaded.
            If IsDisplay() = False Then Return False

            Return ProcessDisplay()

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try

        Return True

    End Function


    Protected Overrides Function IsDisplay() As Boolean

        ' A start value of 0 or 10101 is treated as not entered.
        If (CInt(nz(dte_SyoriYmdStart.YMDValue, 0)) = 0) Or (CInt(nz(dte_SyoriYmdStart.YMDValue, 0)) = 10101) Then
            ErrorMsg("取込日が未入力です。")
            SetFocus(dte_SyoriYmdStart)

            Return False
        End If

        ' The end value is checked only while its control is visible; both values are compared as
        ' integers, and an end below the start is rejected.
        If (dte_SyoriYmdEnd.Visible) Then
            If (CInt(nz(dte_SyoriYmdEnd.YMDValue, 0)) = 0) Or (CInt(nz(dte_SyoriYmdEnd.YMDValue, 0)) = 10101) Then
                ErrorMsg("取込日が未入力です。")
                SetFocus(dte_SyoriYmdEnd)

                Return False
            End If

            If (CInt(nz(dte_SyoriYmdEnd.YMDValue, 0)) < CInt(nz(dte_SyoriYmdStart.YMDValue, 0))) Then
                ErrorMsg("取込日範囲が不正です。")
                SetFocus(dte_SyoriYmdEnd)

                Return False
            End If
        Else
            ' When the end control is hidden, it takes the start's OutValue, so the range covers a
            ' single day.
            Me.dte_SyoriYmdEnd.InValue = (nz(dte_SyoriYmdStart.OutValue, "")).ToString()
        End If

        Return True

    End Function

End Class
