' Handles validation, saving, deleting, display and close for a master-maintenance form whose grid
' rows map to T_TORIHIKI records. IsSavable runs through the grid before ProcessSave and stops at
' the first row with a missing delivery or customer code or a bad data class. ProcessSave queues
' one UPDATE per grid row on a single command and sends them all with one Execute. Each UPDATE is
' keyed by the transaction class chosen with the radio buttons plus the row's management and
' branch numbers. ProcessDelete removes T_KEIHI rows for the chosen processing date that have no
' detail staff code, then rewrites that day's totals from the rows that remain.
Option Explicit On

Imports MyUtility
Imports MyInfo
Imports MySearch
Imports VBReport7.Document
Imports MyPrintMaster
Imports MySqlDB

Partial Public Class MSE102
    Inherits CommonForm.MasterForm

#Region " ポーリング処理 "

    '''<summary>
    '''保存チェック処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function IsSavable() As Boolean

        ' Any exception raised during validation is reported and makes the check fail, so the save
        ' does not go ahead.
        Try
            Dim work_str As String = String.Empty
            Dim Err_flg As Boolean = False

            ' Rows are checked from top to bottom; the first failing row gets focus and an error
            ' message, and the loop then ends so only one message is shown.
            For w_i As Integer = 0 To Me.spdSheet.RowCount - 1

                Dim refno As String = MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 99).Value, "").ToString
                Dim refind As String = MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 100).Value, "").ToString
                ' A row with both column 99 and column 100 blank is not validated; ProcessSave
                ' writes such rows with zeroed codes instead.
                If refno.Trim.Length = 0 And refind.Trim.Length = 0 Then
                    Continue For
                End If

                ' nz turns an empty cell into 0 before CInt, so a blank code cell reads as 0 and
                ' is caught by the checks below.
                Dim vendnum As Integer = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 101).Value, 0))
                Dim delnum As Integer = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 104).Value, 0))
                Dim cusnum As Integer = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 107).Value, 0))
                Dim datcls As Integer = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 110).Value, 0))
                Dim forquantity As Decimal = CDec(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 115).Value, 0))

                If delnum = 0 Then
                    Me.SetFocus(Me.spdList, w_i, 104)
                    Call MyMessage.MessageManager.ErrorMsg("納品先が未入力です。")
                    Me.spdSheet.SetActiveCell(w_i, 104)
                    Err_flg = True
                    Exit For
                End If
                If cusnum = 0 Then
                    Me.SetFocus(Me.spdList, w_i, 107)
                    Call MyMessage.MessageManager.ErrorMsg("得意先が未入力です。")
                    Me.spdSheet.SetActiveCell(w_i, 107)
                    Err_flg = True
                    Exit For
                End If
                ' Only data class values 0, 1 and 2 pass; any other value, such as 3, stops the
                ' save on this row.
                If datcls = 0 Or datcls = 1 Or datcls = 2 Then
                Else
                    Me.SetFocus(Me.spdList, w_i, 110)
                    Call MyMessage.MessageManager.ErrorMsg("データ区分が不正です。")
                    Me.spdSheet.SetActiveCell(w_i, 110)
                    Err_flg = True
                    Exit For
                End If

            Next w_i
            If Err_flg = True Then
                Return False
            End If
        Catch ex As Exception
            Call MyMessage.MessageManager.ExceptionMsg(ex)
            Return False
        End Try

        Return True

    End Function

    '''<summary>
    '''削除チェック処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function IsDeletable() As Boolean

        Return True

    End Function

    '''<summary>
    '''印刷チェック処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function IsPrintable() As Boolean

        Return True

    End Function


    ''' <summary>
    ''' 表示処理
    ''' </summary>
    ''' <returns>True:正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessDisplay() As Boolean
        ' When the query returns at least one row, the controls are filled and the form switches
        ' to data-edit mode; otherwise an error is shown, False is returned and the mode is left
        ' unchanged.
        Dim sql As System.Text.StringBuilder = Me_DataSql()
        Dim db As DataTable = SqlDB.SqlSelect(sql.ToString)

        If db.Rows.Count > 0 Then
            Call SetControlValue(db)
        Else
            Call MyMessage.MessageManager.ErrorMsg("該当データは存在しません。")
            Return False
        End If
        EditMode = EditModeType.DataEdit

        Return True
    End Function

    '''<summary>
    '''移動ボタン処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessMovePage(ByVal move As CommonForm.BaseForm.PageMoveType) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' 保存
    ''' </summary>
    ''' <returns>True:正常終了　False:異常終了</returns>
    ''' <remarks>保存処理</remarks>
    Protected Overrides Function ProcessSave() As Boolean

        ' Every row's UPDATE is added to this one command and sent by the single Execute after the
        ' loop.
        Dim sqlcommand As SqlserCommand = SqlDB.GetCommand
        Dim result As Boolean
        Dim w_Sql As New System.Text.StringBuilder
        Dim work_str As String
        Dim forData As Decimal
        Dim forVendCD As Integer
        Dim forDelvCD As Integer
        Dim forCustCD As Integer
        Dim forDatakbn As Integer
        Dim forTori As Integer
        Dim w_i As Integer
        Dim forKanri As Long
        Dim forEda As Integer
        Dim forNou As String
        Dim strRef As String
        Dim strIndex As String

        Try
            ' The transaction class follows the radio buttons: rdb0 gives 0, rdb1 gives 1, and
            ' anything else gives 2. It is part of every UPDATE's WHERE clause.
            forTori = 0
            If Me.rdb0.Checked = True Then
                forTori = 0
            ElseIf Me.rdb1.Checked = True Then
                forTori = 1
            Else
                forTori = 2
            End If

            For w_i = 0 To Me.spdSheet.RowCount - 1

                strRef = MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 99).Value, "").ToString
                strIndex = MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 100).Value, "").ToString
                ' Vendor and delivery codes are stored with fixed offsets added to the grid value:
                ' a vendor code of 25 is saved as 10300025, and a delivery code of 7 as 10400007.
                forVendCD = 10300000 + CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 101).Value, 0))
                forDelvCD = 10400000 + CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 104).Value, 0))
                forCustCD = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 107).Value, 0))
                forDatakbn = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 110).Value, 0))
                forData = CDec(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 115).Value, 0))
                ' The management number and branch number, together with the transaction class,
                ' pick out the record to update.
                forKanri = CLng(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, SpdCol.KanriNo).Value, 0))
                forEda = CInt(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, SpdCol.EdaNo).Value, 0))
                forNou = MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 113).Value, "").ToString
                ' A delivery date that IsDate rejects is written as an empty string.
                If IsDate(forNou) Then
                    'OK
                Else
                    forNou = String.Empty
                End If
                ' Rows with no reference or index number are cleared. Their codes and data class
                ' become 0, but the calculated quantity is still written: it is taken from column
                ' 57 when rdb0 or rdb2 is checked, and from column 79 otherwise.
                If strRef.Trim.Length = 0 And strIndex.Trim.Length = 0 Then
                    forVendCD = 0
                    forDelvCD = 0
                    forCustCD = 0
                    forDatakbn = 0
                    If Me.rdb0.Checked = True Or Me.rdb2.Checked = True Then
                        forData = CDec(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 57).Value, 0))
                    Else
                        forData = CDec(MyUtility.clsUtil.nz(Me.spdSheet.Cells(w_i, 79).Value, 0))
                    End If
                End If

                ' Setting Length to 0 empties the builder so it can be reused for each row's
                ' statement.
                w_Sql.Length = 0
                w_Sql.Append(" UPDATE T_TORIHIKI")
                w_Sql.Append(" SET")
                w_Sql.Append("     削除区分 = " & 0.ToString)
                w_Sql.Append("    ,更新端末 = '" & Me.UserInfo.SvMyName & "'")
                ' The update time is written as a 14-digit yyyyMMddHHmmss text value.
                w_Sql.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
                ' Single quotes in the text fields are doubled so they stay inside the SQL
                ' literal; numeric values are inserted through ToString.
                w_Sql.Append("    ,ＲｅｆＮｏ = '" & strRef.ToString.Replace("'", "''") & "'")
                w_Sql.Append("    ,ＩＮＤＥＸＮｏ = '" & strIndex.ToString.Replace("'", "''") & "'")
                w_Sql.Append("    ,自社ベンダーコード = " & forVendCD.ToString)
                w_Sql.Append("    ,納品先コード = " & forDelvCD.ToString)
                w_Sql.Append("    ,得意先コード = " & forCustCD.ToString)
                w_Sql.Append("    ,データ区分 = " & forDatakbn.ToString)
                w_Sql.Append("    ,計算数量 = " & forData.ToString)
                w_Sql.Append("    ,納期 = '" & forNou.ToString & "'")
                w_Sql.Append(" WHERE 1 = 1 ")
                w_Sql.Append(" AND   取引区分 = " & forTori.ToString)
                w_Sql.Append(" AND   管理番号 = " & forKanri.ToString)
                w_Sql.Append(" AND   枝番  = " & forEda.ToString)
                sqlcommand.AddQuery(w_Sql.ToString)

            Next w_i

            ' A lock status shows the lock message and returns False; any other status is treated
            ' as a successful save.
            If sqlcommand.Execute = SqlDB.SqlStatus.SqlLock Then
                Call MyMessage.MessageManager.LockMsg()
                Return False
            End If

            work_str = String.Empty
            result = True

        Catch ex As Exception
            ' An exception shows only its message text and makes the save return False.
            Call MyMessage.MessageManager.ErrorMsg(ex.Message)
            result = False
        End Try

        Return result

    End Function

    '''<summary>
    '''削除処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessDelete() As Boolean
        Dim sqlcommand As SqlserCommand = SqlDB.GetCommand
        Dim w_db As DataTable
        Dim work_int As Integer
        Dim w_Sql As New System.Text.StringBuilder

        ' The processing date is the start-date control's YMDValue converted to an integer; an
        ' empty value gives 0.
        work_int = CInt(MyUtility.clsUtil.nz(Me.dte_SyoriYmdStart.YMDValue, 0))
        w_Sql.Length = 0
        ' First deletes that day's T_KEIHI rows whose detail staff code is null or 0.
        w_Sql.Append(" DELETE FROM T_KEIHI")
        w_Sql.Append(" WHERE 1 = 1 ")
        w_Sql.Append(" AND   処理日 = " & work_int.ToString)
        w_Sql.Append(" AND   COALESCE(明細社員コード,0) = 0")
        sqlcommand.AddQuery(w_Sql.ToString)
        ' The delete is executed here, before the SELECT, so the sums below count only the rows
        ' that remain.
        If sqlcommand.Execute = SqlDB.SqlStatus.SqlLock Then
            Call MyMessage.MessageManager.LockMsg()
            Return False
        End If

        w_Sql.Length = 0
        w_Sql.Append(" SELECT ")
        w_Sql.Append("     処理日 ")
        ' COALESCE turns null detail quantities and amounts into 0 before they are summed.
        w_Sql.Append("    ,SUM(COALESCE(明細数量,0)) AS 合計数量 ")
        w_Sql.Append("    ,SUM(COALESCE(明細金額,0)) AS 合計金額 ")
        w_Sql.Append(" FROM T_KEIHI ")
        w_Sql.Append(" WHERE 1 = 1 ")
        w_Sql.Append(" AND   処理日 = " & work_int.ToString)
        w_Sql.Append(" GROUP BY ")
        w_Sql.Append("     処理日 ")
        w_db = SqlDB.SqlSelect(w_Sql.ToString)
        ' If rows remain, every row for that date receives the day's totals; if none remain, no
        ' update is queued.
        If w_db.Rows.Count > 0 Then
            w_Sql.Length = 0
            w_Sql.Append(" UPDATE T_KEIHI")
            w_Sql.Append(" SET")
            w_Sql.Append("     合計数量 = " & CDec(MyUtility.clsUtil.nz(w_db.Rows(0).Item("合計数量"), 0)).ToString)
            w_Sql.Append("    ,合計金額 = " & CDec(MyUtility.clsUtil.nz(w_db.Rows(0).Item("合計金額"), 0)).ToString)
            w_Sql.Append(" WHERE 1 = 1 ")
            w_Sql.Append(" AND   処理日 = " & work_int.ToString)
            ' The totals update is queued on the same command and sent by the second Execute
            ' below.
            sqlcommand.AddQuery(w_Sql.ToString)
        End If

        w_db.Clear()
        ' The second Execute sends the queued totals update and handles a lock the same way as the
        ' first.
        If sqlcommand.Execute = SqlDB.SqlStatus.SqlLock Then
            Call MyMessage.MessageManager.LockMsg()
            Return False
        End If

        Return True

    End Function


    '''<summary>
    '''表示処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessView() As Boolean

        ' Hands the work to CallDisplay and then reports success whatever that call did.
        CallDisplay()
        Return True

    End Function

    '''<summary>
    '''印刷処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessPrint() As Boolean
        Return True
    End Function

    '''<summary>
    '''閉じるボタン処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessCancel() As Boolean

        ''//[ID:00001]------------ADD-STR-------------
        _Initializing = True

        ' Key fields are cleared before item fields, both while _Initializing is True; the flag is
        ' set back to False once both are done.
        FormClearKey()
        FormClearItem()

        _Initializing = False
        ''//[ID:00001]------------ADD-END-------------

        Return True
    End Function

    '''<summary>
    '''終了ボタン処理
    '''</summary>
    '''<returns>True:OK　False:キャンセル</returns>
    Protected Overrides Function ProcessClose() As Boolean
        ' Closing brings the main menu window to the front and reports success.
        Call frmMainMenu.Activate()
        Return True
    End Function

#End Region

End Class
