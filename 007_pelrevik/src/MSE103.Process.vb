' Handles the order-sheet screen: it shows, checks, saves and deletes T_HACHU records built from
' the detail grid spdSheet. Display runs IsDisplay and then ProcessDisplay. ProcessDisplay either
' previews a new order number or loads an existing order into _HacchuData and the controls.
' IsSavable checks the header fields and the grid, and blanks empty rows; ProcessSave then queues
' all its SQL on one command, writing one T_HACHU line per filled row and linking matching
' T_TORIHIKI rows to the order number. After saving, the checkboxes decide whether label files are
' generated and a report preview opens.
Imports MyUtility
Imports MyInfo
Imports MyUtility.clsUtil
Imports CommonForm
Imports System.Text
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySqlDB.SqlGet
Imports MySearch
Imports MyMessage

Partial Public Class MSE103
    Inherits CommonForm.InputForm

    'MyBase.EditModeとは違う。
    '入力時にチェックプログラムを走らせないためのフラグ。    

#Region "入力チェック"

    ''' <summary>
    ''' Runs the key check first and fetches data only when it passes. If either step throws, the
    ''' exception message is shown and execution falls through to the final Return True.
    ''' </summary>
    Protected Overrides Function Display() As Boolean

        Try
            '入力チェック
            If IsDisplay() = False Then
                Return False
            End If
            '表示用データ取得
            Return ProcessDisplay()

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Outside new-entry mode an order number is required, because ProcessDisplay loads by it.
    ''' IsZeroEmpty treats the 0 that FormClearKey sets as empty. In new-entry mode nothing is
    ''' checked and True is returned.
    ''' </summary>
    Protected Overrides Function IsDisplay() As Boolean

        ''データの存在チェックを行う
        If MyBase.EditMode <> BaseForm.EditModeType.NewDataAppend Then
            If txt_KanriNo.IsZeroEmpty = True Then
                Call MessageManager.ErrorMsg("伝票No.を入力してください。")
                Call SetErrorFocus(txt_KanriNo)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks the header fields, then walks every grid row. The first rule that fails shows its
    ''' message, moves focus and returns False. SetTotal runs after the grid loop whether or not a
    ''' row failed. Any exception is reported and counts as not savable.
    ''' </summary>
    Protected Overrides Function IsSavable() As Boolean

        Try

            '****************
            '* ヘッダー部チェック *
            '****************

            '担当者未入力チェック
            If (CInt(MyUtility.clsUtil.nz(txt_TantoCode.OutValue, 0)) = 0) Then
                Me.SetErrorFocus(txt_TantoCode)
                Call MessageManager.ErrorMsg("担当者を入力してください。")
                Return False
            End If

            '発注日未入力チェック
            If (CInt(MyUtility.clsUtil.nz(dte_HacchuYmd.YMDValue, 0)) = 0 _
             Or CInt(MyUtility.clsUtil.nz(dte_HacchuYmd.YMDValue, 0)) = 10101) Then
                Me.SetErrorFocus(dte_HacchuYmd)
                Call MessageManager.ErrorMsg("発注日を入力してください。")
                Return False
            End If

            '印字ファイル場所未入力チェック
            If MyUtility.clsUtil.nz(txt_CsvDir.OutValue, "").ToString.Length = 0 Then
                Me.SetErrorFocus(txt_CsvDir)
                Call MessageManager.ErrorMsg("印字ファイル場所を入力してください。")
                Return False
            End If


            '****************
            '*  明細部チェック  *
            '****************
            Dim Row_Data As Boolean = True      'チェック用
            Dim Row_Err As Boolean = False      'チェック用
            ' intCnt counts filled rows for the eight-row limit. Row_Data above stays True until a
            ' filled row is seen, which means the grid has no details.
            Dim intCnt As Integer = 0           '明細データ件数
            For i As Integer = 0 To spdSheet.RowCount - 1
                ' Column 0 holds the data kind compared for duplicates. Column 2 holds the index
                ' number that decides whether the row counts as filled.
                Dim aaa As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(i, 0).Value, 0)
                Dim bbb As String = MyUtility.Str.IwantDbString(clsUtil.nz(spdSheet.Cells(i, 2).Value, "").ToString())

                '****************
                '*  データ区分チェック  *
                '****************
                If bbb.Length = 0 Then
                    ' A row without an index number is cleared in every column, both Value and
                    ' Tag. ProcessSave then skips it and any partial input left in it is
                    ' discarded.
                    For j As Integer = 0 To spdSheet.ColumnCount - 1
                        spdSheet.Cells(i, j).Value = String.Empty
                        spdSheet.Cells(i, j).Tag = String.Empty
                    Next
                Else
                    Row_Data = False
                    intCnt = intCnt + 1
                    If (MyBase.EditMode = BaseForm.EditModeType.NewDataAppend) Then
                        ' Column 11 holds the order number the row is already linked to. A new
                        ' order may take only rows with 0 there.
                        If (CLng(MyUtility.clsUtil.nz(spdSheet.Cells(i, 11).Value, 0)) <> 0) Then
                            Me.SetFocus(spdList, 0, 0)
                            Call MessageManager.ErrorMsg("この行は別の発注書に反映済みです。")
                            spdSheet.SetActiveCell(i, 0)
                            Row_Err = True
                            Exit For
                        End If
                    Else    '更新の場合
                        ' When updating, a row linked to this same order is allowed. For example,
                        ' column 11 = 120 with order 120 passes, but 121 is rejected.
                        If (CLng(MyUtility.clsUtil.nz(spdSheet.Cells(i, 11).Value, 0)) <> 0) _
                         AndAlso (CLng(MyUtility.clsUtil.nz(spdSheet.Cells(i, 11).Value, 0)) <> CLng(MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0))) Then
                            Me.SetFocus(spdList, 0, 0)
                            Call MessageManager.ErrorMsg("この行は別の発注書に反映済みです。")
                            spdSheet.SetActiveCell(i, 0)
                            Row_Err = True
                            Exit For
                        End If
                    End If

                    ' A value of -999 in column 12 marks a row for which no data was found by
                    ' Index-No, Ref-No and data kind, as the message says.
                    If (CLng(MyUtility.clsUtil.nz(spdSheet.Cells(i, 12).Value, 0)) = -999) Then
                        Me.SetFocus(spdList, 0, 0)
                        Call MessageManager.ErrorMsg("Index-No、Ref-No、データ区分で参照できるデータは存在しません。")
                        spdSheet.SetActiveCell(i, 0)
                        Row_Err = True
                        Exit For
                    End If

                    If (i = spdSheet.RowCount - 1) Then

                    Else
                        ' Compares this row's data kind with each later filled row, so each data
                        ' kind may appear at most once. For example, kinds 0, 1, 0 fail on the
                        ' third row, and that later row becomes the active cell.
                        For j As Integer = i + 1 To spdSheet.RowCount - 1
                            Dim ccc As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(j, 0).Value, 0)
                            Dim ddd As String = MyUtility.Str.IwantDbString(clsUtil.nz(spdSheet.Cells(j, 2).Value, "").ToString())
                            '選択された名前が空白の場合の処理を行う（新規行のため）
                            If ddd.Length = 0 Then
                            Else
                                If aaa = ccc Then
                                    Me.SetFocus(spdList, 0, 0)
                                    Call MessageManager.ErrorMsg("同じデータ区分が存在します。")
                                    spdSheet.SetActiveCell(j, 0)
                                    Row_Err = True
                                    Exit For
                                End If
                            End If
                        Next
                        ' Leaves the outer loop as well once the inner scan has found a duplicate.
                        If Row_Err = True Then
                            Exit For
                        End If
                    End If

                End If
            Next
            Call SetTotal()
            '明細行のチェックを行う
            If (Row_Err = True) Then
                Return False
            ElseIf (Row_Data = True) Then
                Call Me.SetFocus(spdList, 0, 0)
                Call MessageManager.ErrorMsg("明細が入力されていません。")
                spdSheet.SetActiveCell(0, 0)
                Return False
            ElseIf (intCnt > 8) Then
                Call Me.SetFocus(spdList, 0, 0)
                Call MessageManager.ErrorMsg("明細が８行を超えています。")
                spdSheet.SetActiveCell(0, 0)
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Deletion is never blocked by a check here.
    ''' </summary>
    Protected Overrides Function IsDeletable() As Boolean

        Return True

    End Function

    Protected Overrides Function IsPrintable() As Boolean

        Return True

    End Function

#End Region

#Region "処理"

    ''' <summary>
    ''' In new-entry mode the file labels are cleared and the next order number is only previewed.
    ''' ProcessSave calls 発注書管理番号取得 again and saves under whatever it returns at that time.
    ''' Otherwise the order is loaded into _HacchuData by its number. A deleted or missing order is
    ''' refused with focus back on the number field, and a found one fills the controls.
    ''' </summary>
    Protected Overrides Function ProcessDisplay() As Boolean

        If MyBase.EditMode = BaseForm.EditModeType.NewDataAppend Then

            'キー情報・値設定
            dsp_AsotoFileInfo.InValue = "発注管理番号＋_asoto.txt"
            dsp_NefudaFileInfo.InValue = "発注管理番号＋_nefuda.txt"
            dsp_AsotoSize12FileInfo.InValue = "発注管理番号＋_asotosize12.txt"
            dsp_AsotoFileInfo.InValue = String.Empty
            dsp_NefudaFileInfo.InValue = String.Empty
            dsp_AsotoSize12FileInfo.InValue = String.Empty
            dspYoteiKanriNo.InValue = 発注書管理番号取得()

            Return True

        Else

            '表示対象商品項目取得
            dspYoteiKanriNo.InValue = txt_KanriNo.OutValue
            Dim strSql As New StringBuilder()
            strSql = Me_DataSql(MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0), "")

            _HacchuData = MySqlDB.SqlDB.SqlSelect(strSql.ToString)

            If _HacchuData.Rows.Count > 0 Then
                ' Only the first row's deletion flag is checked, compared as text against the
                ' integer form of the Delete value.
                If _HacchuData.Rows(0).Item("削除区分").ToString = CInt(SakujyoKbn.Delete).ToString Then
                    MessageManager.ErrorMsg("すでに削除されているデータです。" & vbCrLf & _
                                            "この発注を選択することはできません。")
                    Call SetErrorFocus(txt_KanriNo)
                    Return False
                End If

                SetControlValue(_HacchuData, True)

                ChangeFuncKeyEnabled()

                Return True
            Else
                MyMessage.MessageManager.ErrorMsg("発注管理№が存在しません。")
                Call SetErrorFocus(txt_KanriNo)
                Return False
            End If

        End If

    End Function

    ''' <summary>
    ''' Loads the neighbouring order in the given direction. If none exists, it shows the no-back or
    ''' no-next message and moves focus to the partner company or the order number, depending on
    ''' display status and edit mode. On success it clears the form first so nothing from the
    ''' previous order remains. It then switches to edit mode, so a later save replaces this order's
    ''' lines instead of creating a new order.
    ''' </summary>
    Protected Overrides Function ProcessMovePage(ByVal move As BaseForm.PageMoveType) As Boolean

        Dim dataPageMove As DataTable = GetDataPageMove(move)

        'データが取得できなかったら、処理を中断する
        If dataPageMove.Rows.Count = 0 Then
            If move = BaseForm.PageMoveType.BackPage Then
                Call MessageManager.NoBackData()
            Else
                Call MessageManager.NoNextData()
            End If

            If MyBase.FormDisplayStatus = BaseForm.DisplayStatus.Display Then
                Call SetFocus(txt_AiteKaisya)
            Else
                If MyBase.EditMode = BaseForm.EditModeType.NewDataAppend Then
                    Call SetFocus(txt_AiteKaisya)
                Else
                    Call SetFocus(txt_KanriNo)
                End If
            End If

            Return False

        End If

        '画面クリア
        ProcessCancel()

        '_HacchuDataに表示対象情報を設定
        _HacchuData = dataPageMove

        'コントロールに値をセット
        SetControlValue(_HacchuData, True)
        ' Copies the loaded order number into the display label, as ProcessDisplay does in edit
        ' mode.
        dspYoteiKanriNo.InValue = txt_KanriNo.OutValue

        'FuncKeyBar制御
        ChangeFuncKeyEnabled()

        '表示状態変更
        MyBase.EditMode = BaseForm.EditModeType.DataEdit

        '相手先会社にフォーカスをセット
        Call SetFocus(txt_AiteKaisya)

        Return True

    End Function

    ''' <summary>
    ''' Queues all statements on one command object and runs them with a single Execute, so the
    ''' deletion of old lines, the inserts, the updates and the T_TORIHIKI links go together. Only a
    ''' lock status stops the save. Otherwise a completion message is shown, and the optional file
    ''' generation and report preview run for the saved order number.
    ''' </summary>
    Protected Overrides Function ProcessSave() As Boolean

        Dim sqlCmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()

        '登録文字列格納用項目
        Dim strSql As New StringBuilder()
        Dim message As String
        Dim strPreview As String = String.Empty


        ''sql文
        ''管理番号が空の場合は新規とする
        Dim knNo As Long = MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0)
        ' The three file names are cleared so that only data kinds present in the grid get a file
        ' name, and therefore a generated file, below.
        dsp_AsotoFileInfo.InValue = String.Empty
        dsp_NefudaFileInfo.InValue = String.Empty
        dsp_AsotoSize12FileInfo.InValue = String.Empty
        If MyBase.EditMode = BaseForm.EditModeType.NewDataAppend Then
            '発注売上伝票管理番号の最大値+1の取得
            knNo = 発注書管理番号取得()
        Else
            '更新の場合、T_HACHUのレコードを事前に削除する。
            strSql.Length = 0
            ' Every existing line of the order is removed and rewritten from the grid. Grid rows
            ' that were removed therefore disappear, and the line numbers are renumbered.
            strSql.Append(" DELETE FROM T_HACHU")
            strSql.Append(" WHERE 1 = 1 ")
            strSql.Append(" AND   発注管理番号 = " & knNo.ToString)
            sqlCmd.AddQuery(strSql.ToString)
            ' The rows the order linked are freed, as ProcessDelete does; the lines below link theirs again.
            sqlCmd.AddQuery(" UPDATE T_TORIHIKI SET 発注管理番号 = 0 WHERE 発注管理番号 = @p0", knNo)
        End If

        Dim intHachuGyo As Integer = 0      '発注行番号采番用
        Dim decSuuryou As Decimal = 0       '数量集計用
        Dim decKei As Decimal = 0           '合計集計用
        Dim intCnt As Integer = 0           '明細データ件数
        For i As Integer = 0 To spdSheet.RowCount - 1
            ' Partner company and contact codes are offset before they are stored. For example,
            ' company code 25 becomes 15100025 and contact code 3 becomes 15200003.
            Dim intAiteKaisya As Integer = 15100000 + CInt(MyUtility.clsUtil.nz(txt_AiteKaisya.OutValue, 0))
            Dim intAiteTanto As Integer = 15200000 + CInt(MyUtility.clsUtil.nz(txt_AiteTanto.OutValue, 0))
            Dim csvDir As String = MyUtility.clsUtil.nz(txt_CsvDir.OutValue, "").ToString
            ' Adds a trailing backslash if one is missing, so C:\out becomes C:\out\. An empty
            ' path would make Substring throw, which the check in IsSavable prevents.
            If csvDir.Substring(csvDir.Length - 1, 1) = "\" Then
            Else
                csvDir = csvDir & "\"
            End If

            Dim intDataKbn As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(i, 0).Value, 0)
            Dim strIndexNo As String = MyUtility.Str.IwantDbString(clsUtil.nz(spdSheet.Cells(i, 2).Value, "").ToString())
            Dim strAsotoNo As String = MyUtility.Str.IwantDbString(clsUtil.nz(spdSheet.Cells(i, 3).Value, "").ToString())
            ' Quantity and delivery destination are read from the cells' Tag rather than their
            ' shown Value; the other fields use Value.
            Dim decSuryou As Decimal = MyUtility.clsUtil.nz(spdSheet.Cells(i, 4).Tag, 0)
            Dim intNounyusaki As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(i, 5).Tag, 0)
            Dim strNoki As String = MyUtility.clsUtil.nz(spdSheet.Cells(i, 6).Value, "").ToString
            Dim strBiko As String = MyUtility.Str.IwantDbString(clsUtil.nz(spdSheet.Cells(i, 9).Value, "").ToString())
            Dim intFile_HK As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(i, 7).Value, 0)
            Dim intHonsyaUri As Integer = MyUtility.clsUtil.nz(spdSheet.Cells(i, 10).Value, 0)

            ''****************
            ''*  明細部登録 *
            ''****************
            If strIndexNo.Length = 0 Then
            Else
                'ファイル名設定
                Select Case intDataKbn
                    ' If several rows share a kind, the last row's index number wins; IsSavable
                    ' rejects such duplicates.
                    Case 0
                        dsp_AsotoFileInfo.InValue = strIndexNo & ".txt"
                    Case 1
                        dsp_NefudaFileInfo.InValue = strIndexNo & ".txt"
                    Case 2
                        dsp_AsotoSize12FileInfo.InValue = strIndexNo & ".txt"
                End Select

                'データ区分が０の時だけ合計を設定
                If intDataKbn = 0 Then
                    ' Column 13 is read only for kind 0 rows; other kinds leave intCnt as it is.
                    ' intCnt later chooses between the asoto and asoto size 12 output for the
                    ' asoto label.
                    intCnt = MyUtility.clsUtil.nz(spdSheet.Cells(i, 13).Value, 0)
                End If

                '発注行番号連番用
                intHachuGyo += 1
                ''=============================

                'sql文
                'T_HACHU登録処理
                strSql.Length = 0
                strSql.Append(" INSERT INTO T_HACHU (発注管理番号, 発注行番号) VALUES")
                strSql.Append(" (")
                strSql.Append("   " & knNo.ToString)
                strSql.Append("  ," & intHachuGyo.ToString)
                strSql.Append(" )")
                sqlCmd.AddQuery(strSql.ToString)
                ''============================
                strSql.Length = 0
                strSql.Append(" UPDATE T_HACHU")
                strSql.Append(" SET")
                strSql.Append("     削除区分 = " & CInt(SakujyoKbn.Available).ToString)
                strSql.Append("    ,更新端末 = '" & MyBase.UserInfo.SvMyName & "'")
                ' The timestamp is the local clock as yyyyMMddHHmmss text and is taken separately
                ' for each statement.
                strSql.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
                strSql.Append("    ,相手先会社コード = " & intAiteKaisya.ToString)
                strSql.Append("    ,相手先担当者コード = " & intAiteTanto.ToString)
                strSql.Append("    ,相手先メールアドレス = ''")

                strSql.Append("    ,自社担当者コード = " & CInt(MyUtility.clsUtil.nz(txt_TantoCode.OutValue, 0)).ToString)
                strSql.Append("    ,発注日 = " & CInt(MyUtility.clsUtil.nz(dte_HacchuYmd.YMDValue, 0)).ToString)

                ' All three print-file-name columns store the same directory. Doubling single
                ' quotes keeps the text valid inside the SQL string literal.
                strSql.Append("    ,印字アソートファイル名 = '" & csvDir.Replace("'", "''") & "'")
                strSql.Append("    ,印字値札ファイル名 = '" & csvDir.Replace("'", "''") & "'")
                strSql.Append("    ,印字アソートサイズ１２ファイル名 = '" & csvDir.Replace("'", "''") & "'")

                strSql.Append("    ,ＲｅｆＮｏ = '" & MyUtility.clsUtil.nz(txt_RefNo.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,ＩＮＤＥＸＮｏ = '" & MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,ＩＮＶＯＩＣＥＮｏ = '" & MyUtility.clsUtil.nz(txt_Invoice.OutValue, "").ToString.Replace("'", "''") & "'")

                ' In edit mode, when the checkbox is both checked and visible, the head-office
                ' sales date is reset to 0. Otherwise the row's column 10 value is written.
                If MyBase.EditMode = BaseForm.EditModeType.DataEdit And cbx_HonsyaUriYmd.Checked And cbx_HonsyaUriYmd.Visible = True Then
                    strSql.Append("    ,本社用売上日 = 0")
                Else
                    strSql.Append("    ,本社用売上日 = " & intHonsyaUri.ToString)
                End If

                strSql.Append("    ,脚注備考１ = '" & MyUtility.clsUtil.nz(txt_Biko1.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,脚注備考２ = '" & MyUtility.clsUtil.nz(txt_Biko2.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,脚注備考３ = '" & MyUtility.clsUtil.nz(txt_Biko3.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,脚注備考４ = '" & MyUtility.clsUtil.nz(txt_Biko4.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,脚注備考５ = '" & MyUtility.clsUtil.nz(txt_Biko5.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,脚注備考６ = '" & MyUtility.clsUtil.nz(txt_Biko6.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append("    ,明細最終コメント = '" & MyUtility.clsUtil.nz(txt_Comment.OutValue, "").ToString.Replace("'", "''") & "'")

                strSql.Append("    ,明細データ区分 = " & intDataKbn.ToString)
                strSql.Append("    ,明細ファイル名 = '" & strIndexNo & "'")
                strSql.Append("    ,明細主な品番 = '" & strAsotoNo & "'")
                strSql.Append("    ,明細数量= " & decSuryou.ToString)
                strSql.Append("    ,明細納品先コード = " & intNounyusaki.ToString)
                strSql.Append("    ,明細希望納期 = '" & strNoki.Replace("'", "''") & "'")
                strSql.Append("    ,明細備考 = '" & strBiko & "'")
                strSql.Append("    ,明細ホルマリン検査区分 = " & intFile_HK.ToString)
                strSql.Append(" WHERE 1 = 1 ")
                strSql.Append(" AND   発注管理番号 = " & knNo.ToString)
                strSql.Append(" AND   発注行番号   = " & intHachuGyo.ToString)
                sqlCmd.AddQuery(strSql.ToString)
                ''=============================
                strSql.Length = 0
                ' Links transaction rows to this order using the row's data kind plus the header's
                ' INDEX No and Ref No, so the matching rows of each kind take knNo.
                strSql.Append(" UPDATE T_TORIHIKI")
                strSql.Append(" SET")
                strSql.Append("     更新端末 = '" & MyBase.UserInfo.SvMyName & "'")
                strSql.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
                strSql.Append("    ,発注管理番号 = " & knNo.ToString)
                strSql.Append(" WHERE 1 = 1 ")
                strSql.Append(" AND   データ区分 = " & intDataKbn.ToString)
                strSql.Append(" AND   ＩＮＤＥＸＮｏ = '" & MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString.Replace("'", "''") & "'")
                strSql.Append(" AND   ＲｅｆＮｏ = '" & MyUtility.clsUtil.nz(txt_RefNo.OutValue, "").ToString.Replace("'", "''") & "'")
                sqlCmd.AddQuery(strSql.ToString)
                ''=============================

            End If

        Next    '「For i As Integer = 0 To spdSheet.RowCount - 1」のループ終了

        'データベース更新
        If sqlCmd.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            '重複時の処理
            MessageManager.LockMsg()
            Return False
        End If

        '登録完了メッセージ表示
        message = String.Empty
        If MyBase.EditMode = BaseForm.EditModeType.NewDataAppend Then
            ' Only new orders show their number, padded to eight characters; for example, 123
            ' becomes five spaces followed by 123.
            message = message & "発注管理№：［ " & knNo.ToString.PadLeft(8, " "c) & " ］で、"
        End If
        message = message & "登録完了しました。"
        '追加の処理が有れば、前段をセットしておく
        strPreview = String.Empty
        ' Builds the follow-up sentence from the checkboxes. With both lists and the CSV option
        ' checked, it gives the combined preview text, a line break, 及び and then 印字データの生成. With
        ' none checked, the message has no second part.
        If _
            cbx_HachusyoList.Checked = True _
            And cbx_PackingList.Checked = True _
        Then
            strPreview = strPreview & "発注書及びパッキングリストのプレビュー"
        Else
            If cbx_HachusyoList.Checked = True Then
                strPreview = strPreview & "発注書のプレビュー"
            End If
            If cbx_PackingList.Checked = True Then
                strPreview = strPreview & "パッキングリストのプレビュー"
            End If
        End If
        If cbx_CsvFile.Checked = True Then
            If strPreview.Length = 0 Then
            Else
                strPreview = strPreview & System.Environment.NewLine
                strPreview = strPreview & "及び"
            End If
            strPreview = strPreview & "印字データの生成"
        End If
        If strPreview.Length = 0 Then
        Else
            message = message & System.Environment.NewLine
            message = message & System.Environment.NewLine
            message = message & strPreview & "を実施します。"
        End If
        MessageManager.CustomMsg(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        If cbx_CsvFile.Checked = True Then
            ' The wait cursor, Refresh and DoEvents let the form repaint after the message box,
            ' before the slower file work starts.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ''アソートファイル生成
            If dsp_AsotoFileInfo.OutValue.ToString.Length = 0 Then

            Else
                ' intCnt here is the column 13 value of the last kind 0 row. A value of 0 selects
                ' the plain asoto output and any other value selects the size 12 variant; both use
                ' the asoto file name.
                If intCnt = 0 Then
                    '合計が０の時はアソート
                    Me_MakeCSVAsoto(knNo, dsp_AsotoFileInfo.OutValue)
                Else
                    'アソートサイズ１２
                    Me_MakeCSVAsotoSize12(knNo, dsp_AsotoFileInfo.OutValue)
                End If
                ''=========================================
            End If

            ''値札ファイル生成
            If dsp_NefudaFileInfo.OutValue.ToString.Length = 0 Then

            Else
                ' The nefuda and size 12 names both go to Me_MakeCSVNefuda, which tells them apart
                ' by the last argument, 1 or 2.
                Me_MakeCSVNefuda(knNo, dsp_NefudaFileInfo.OutValue, 1)
                ''=========================================
            End If

            'アソートサイズ１２ファイル生成
            If dsp_AsotoSize12FileInfo.OutValue.ToString.Length = 0 Then

            Else
                Me_MakeCSVNefuda(knNo, dsp_AsotoSize12FileInfo.OutValue, 2)
                ''=========================================
            End If
        End If

        ' One preview call covers either list or both, and Me_Report receives the saved order
        ' number.
        If cbx_HachusyoList.Checked = True _
         Or cbx_PackingList.Checked = True Then
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ''帳票印刷処理
            Me_Report(BaseForm.PrintType.Preview, knNo)
        End If

        ' Restores the cursor that either optional step above may have changed.
        Me.Cursor = Cursors.Default
        Me.Refresh()

        Return True

    End Function

    ''' <summary>
    ''' Unlinks the transaction rows from the order first, then deletes all of its T_HACHU lines.
    ''' Both statements are queued on one command and run by one Execute, and only a lock status
    ''' returns False. The order number comes straight from the key field, and 0 is used when it is
    ''' empty.
    ''' </summary>
    Protected Overrides Function ProcessDelete() As Boolean

        'トランザクション開始
        Dim sqlCmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()

        '登録文字列格納用項目
        Dim strSql As New StringBuilder()

        'trn1発注取引情報を削除
        strSql.Length = 0
        strSql.Append(" UPDATE T_TORIHIKI SET ")
        strSql.Append(" 発注管理番号 = 0 ")
        strSql.Append(" WHERE 1 = 1 ")
        strSql.Append(" AND   発注管理番号 = " & CLng(MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0)).ToString)
        sqlCmd.AddQuery(strSql.ToString)

        ''sql文
        ''trn2発注書基本部情報を削除
        strSql.Length = 0
        strSql.Append(" DELETE FROM T_HACHU")
        strSql.Append(" WHERE 1 = 1 ")
        strSql.Append(" AND   発注管理番号 = " & CLng(MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0)).ToString)
        sqlCmd.AddQuery(strSql.ToString)

        If sqlCmd.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MessageManager.LockMsg()
            Return False
        Else
            Return True
        End If

    End Function

#End Region

#Region "関数"

    ''' <summary>
    ''' Moves focus to the partner company first; the result is whatever CallDisplay returns.
    ''' </summary>
    Protected Overrides Function ProcessView() As Boolean

        Call SetFocus(txt_AiteKaisya)

        Return CallDisplay()

    End Function

    Protected Overrides Function ProcessPrint() As Boolean

        Return True

    End Function

#End Region

#Region "導入"

    ''' <summary>
    ''' _Initializing is True only while both clear routines run, and is set back afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCancel() As Boolean

        _Initializing = True

        Call FormClearKey()
        Call FormClearItem()

        _Initializing = False

        Return True

    End Function

    ''' <summary>
    ''' Closing hands activation back to the main menu form and always reports success.
    ''' </summary>
    Protected Overrides Function ProcessClose() As Boolean

        Call My.Forms.frmMainMenu.Activate()
        Return True

    End Function

#End Region

    ''' <summary>
    ''' Resets the key to 0, which IsDisplay treats as not entered.
    ''' </summary>
    Private Sub FormClearKey()

        txt_KanriNo.InValue = 0

    End Sub


End Class
