' Fills order-entry grid rows from transaction data looked up by the form's index and reference
' numbers, and prints the order sheet and packing list through a report control. Me_SpreadValue
' runs after a grid cell changes: it fills the row from the kind column and then calls
' Me_SpreadValueIndexNo, which queries T_TORIHIKI and writes the row's cells, tags and the CSV
' symbol display. Me_Report opens the report file, runs the order and packing sections selected by
' the check boxes, and shows the result in a viewer. The order section pages its detail rows
' through shared ByRef counters in its header helper, then writes a footer below the last detail
' row.
Option Explicit On

Imports CommonForm

Partial Public Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' Refreshes one grid row after a cell change; targetContorolNo names the changed column, and
    ''' -1 runs all three blocks in order. The order matters: with -1 and an empty column 2 the row
    ''' is cleared first, and the kind block then resets column 0 to "0" and reloads the row from
    ''' the database. A negative targetRow does nothing.
    ''' </summary>
    Private Sub Me_SpreadValue(ByVal targetContorolNo As Integer, ByVal targetRow As Integer)

        If targetRow >= 0 Then
            If targetContorolNo = 2 Or targetContorolNo = -1 Then
                ' An empty column 2 clears the row's other data columns; columns 10 and 13 are not
                ' touched here.
                If MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 2).Value, "").ToString.Length = 0 Then
                    spdSheet.Cells(targetRow, 0).Value = String.Empty
                    spdSheet.Cells(targetRow, 1).Value = String.Empty
                    spdSheet.Cells(targetRow, 3).Value = String.Empty
                    spdSheet.Cells(targetRow, 4).Value = String.Empty
                    spdSheet.Cells(targetRow, 5).Value = String.Empty
                    spdSheet.Cells(targetRow, 6).Value = String.Empty
                    spdSheet.Cells(targetRow, 7).Value = String.Empty
                    spdSheet.Cells(targetRow, 8).Value = String.Empty
                    spdSheet.Cells(targetRow, 9).Value = String.Empty
                    spdSheet.Cells(targetRow, 11).Value = String.Empty
                    spdSheet.Cells(targetRow, 12).Value = String.Empty
                End If
            End If
        End If

        If targetRow >= 0 Then
            If targetContorolNo = 0 Or targetContorolNo = -1 Then
                ' An empty kind defaults to "0", so the Select Case below always sees a number.
                If MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 0).Value, "").ToString.Length = 0 Then spdSheet.Cells(targetRow, 0).Value = "0"
                ' Kind 0, 1 or 2 sets the label in column 1 and the matching text in column 9; any
                ' other value leaves both columns as they were.
                Select Case CInt(MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 0).Value, 0))
                    Case 0
                        spdSheet.Cells(targetRow, 1).Value = "アソート"
                        spdSheet.Cells(targetRow, 9).Value = "新ｱｿｰﾄｼｰﾙ"
                    Case 1
                        spdSheet.Cells(targetRow, 1).Value = "下げ値札"
                        spdSheet.Cells(targetRow, 9).Value = "新下げ値札"
                    Case 2
                        spdSheet.Cells(targetRow, 1).Value = "シール値札"
                        spdSheet.Cells(targetRow, 9).Value = "新シール値札"
                End Select
                Me_SpreadValueIndexNo(targetRow)
                ' The kind is kept in the cell Tag as a normalized integer string, e.g. "02" is
                ' stored as "2".
                spdSheet.Cells(targetRow, 0).Tag = CInt(MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 0).Value, 0)).ToString
                ' The totals are recalculated only after the row has been reloaded by the call
                ' above.
                Me.SetTotal()
            End If
        End If

        If targetRow >= 0 Then
            If targetContorolNo = 7 Or targetContorolNo = -1 Then
                ' Column 7 is a flag; an empty value becomes 0, and column 8 shows "無" for 0 and
                ' "有" for any other number.
                If MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 7).Value, "").ToString.Length = 0 Then spdSheet.Cells(targetRow, 7).Value = "0"
                Dim xchk As Integer = CInt(MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 7).Value, 0))
                If xchk = 0 Then
                    spdSheet.Cells(targetRow, 8).Value = "無"
                Else
                    spdSheet.Cells(targetRow, 8).Value = "有"
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the row for the kind in column 0 and the form's IndexNo and RefNo, checks whether that
    ''' IndexNo already belongs to another order, and updates the size-12 label and CSV symbol
    ''' display as side effects.
    ''' </summary>
    Private Sub Me_SpreadValueIndexNo(ByVal targetRow As Integer)
        Dim dt As DataTable
        Dim strSQL As New System.Text.StringBuilder
        Dim xd As Integer = CInt(MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 0).Value, 0))
        Dim xIndexNo As String = MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString
        Dim xRefNo As String = MyUtility.clsUtil.nz(txt_RefNo.OutValue, "").ToString

        'IndexNo変更処理 発生時の反映先未反映チェック
        '1：IndexNo未入力時
        If xIndexNo.Length = 0 Then
            ' With no IndexNo entered the row's data columns are cleared and no query runs; column
            ' 2 and column 13 keep their values.
            spdSheet.Cells(targetRow, 0).Value = String.Empty
            spdSheet.Cells(targetRow, 1).Value = String.Empty
            spdSheet.Cells(targetRow, 3).Value = String.Empty
            spdSheet.Cells(targetRow, 4).Value = String.Empty
            spdSheet.Cells(targetRow, 5).Value = String.Empty
            spdSheet.Cells(targetRow, 6).Value = String.Empty
            spdSheet.Cells(targetRow, 7).Value = String.Empty
            spdSheet.Cells(targetRow, 8).Value = String.Empty
            spdSheet.Cells(targetRow, 9).Value = String.Empty
            spdSheet.Cells(targetRow, 11).Value = String.Empty
            spdSheet.Cells(targetRow, 12).Value = String.Empty
            Exit Sub
        End If

        ' Builds one summary row per IndexNo from active transactions of this kind, taking the
        ' lowest codes and dates, the highest size-12 flag, the quantity total and a distinct item
        ' count. The customer's CSV symbol and the delivery-site name are looked up by subquery
        ' and left join.
        strSQL.Length = 0
        strSQL.Append(" SELECT ")
        strSQL.Append("     TMP.ＩＮＤＥＸＮｏ ")
        strSQL.Append("    ,TMP.発注管理番号 ")
        strSQL.Append("    ,TMP.管理番号 ")
        strSQL.Append("    ,TMP.納品先コード ")
        strSQL.Append("    ,TMP.納期 ")
        strSQL.Append("    ,TMP.合計計算数量 ")
        strSQL.Append("    ,TMP.カウント数 ")
        strSQL.Append("    ,TMP.得意先コード ")
        strSQL.Append("    ,TMP.アソートサイズ１２区分 ")
        strSQL.Append("    ,(SELECT ＣＳＶ記号 FROM M_TOKUI WHERE 得意先コード = TMP.得意先コード) AS ＣＳＶ記号 ")
        strSQL.Append("    ,COALESCE(M.区分名称,'') AS 納品先名 ")
        strSQL.Append(" FROM ")
        strSQL.Append("   ( ")
        strSQL.Append("    SELECT ")
        strSQL.Append("       T.ＩＮＤＥＸＮｏ ")
        strSQL.Append("      ,MIN(発注管理番号)     AS 発注管理番号 ")
        strSQL.Append("      ,MIN(納品先コード)     AS 納品先コード ")
        strSQL.Append("      ,MIN(納期)             AS 納期 ")
        strSQL.Append("      ,MIN(管理番号)         AS 管理番号 ")
        strSQL.Append("      ,MIN(得意先コード)     AS 得意先コード ")
        strSQL.Append("      ,MAX(アソートサイズ１２区分)         AS アソートサイズ１２区分 ")
        strSQL.Append("      ,SUM(計算数量)         AS 合計計算数量 ")
        ' Kinds 1 and 2 count distinct 品番 values; kind 0 and any other kind count distinct ＩｔｅｍＣ
        ' values.
        If xd = 1 Or xd = 2 Then '1:下げ値札 2:シール値札
            strSQL.Append("      ,COUNT(DISTINCT 品番)        AS カウント数 ")
        Else
            strSQL.Append("      ,COUNT(DISTINCT ＩｔｅｍＣ)  AS カウント数 ")
        End If
        strSQL.Append("    FROM ")
        strSQL.Append("       T_TORIHIKI T")
        strSQL.Append("    WHERE 1 = 1 ")
        strSQL.Append("    AND   COALESCE(T.削除区分,0) = " & CInt(InputForm.DeleteKubun.Ｋａｄｏ).ToString)
        strSQL.Append("    AND   COALESCE(T.データ区分,0) = " & xd.ToString)
        ' Both filter values are placed inside quoted SQL literals, with each single quote doubled
        ' so it stays inside the literal.
        strSQL.Append("    AND   COALESCE(T.ＩＮＤＥＸＮｏ,'') = '" & xIndexNo.ToString.Replace("'", "''") & "'")
        strSQL.Append("    AND   COALESCE(T.ＲｅｆＮｏ,'') = '" & xRefNo.ToString.Replace("'", "''") & "'")
        strSQL.Append("    GROUP BY ")
        strSQL.Append("       T.ＩＮＤＥＸＮｏ ")
        strSQL.Append("   ) AS TMP ")
        strSQL.Append("   LEFT JOIN M_MEISYO AS M ON TMP.納品先コード = M.区分ＩＤコード")
        dt = MySqlDB.SqlDB.SqlSelect(strSQL.ToString)

        'データがない時
        If dt.Rows.Count = 0 Then
            spdSheet.Cells(targetRow, 11).Value = String.Empty
            ' With no match, column 12 gets "-999" instead of an empty value, and the kind in
            ' column 0 and the file name in column 2 are cleared as well.
            spdSheet.Cells(targetRow, 12).Value = "-999"
            spdSheet.Cells(targetRow, 0).Value = String.Empty
            spdSheet.Cells(targetRow, 1).Value = String.Empty
            spdSheet.Cells(targetRow, 3).Value = String.Empty
            spdSheet.Cells(targetRow, 4).Value = String.Empty
            spdSheet.Cells(targetRow, 5).Value = String.Empty
            spdSheet.Cells(targetRow, 6).Value = String.Empty
            spdSheet.Cells(targetRow, 7).Value = String.Empty
            spdSheet.Cells(targetRow, 8).Value = String.Empty
            spdSheet.Cells(targetRow, 9).Value = String.Empty
            Me.dsp_CsvKigo.InValue = String.Empty
            spdSheet.Cells(targetRow, 2).Value = String.Empty
            Exit Sub
        End If

        Me.dsp_CsvKigo.InValue = MyUtility.clsUtil.nz(dt.Rows(0).Item("ＣＳＶ記号"), "").ToString
        ' The file name in column 2 comes from the kind and RefNo, not from the query result.
        spdSheet.Cells(targetRow, 2).Value = Me_FileName(xd, xRefNo)

        spdSheet.Cells(targetRow, 11).Value = MyUtility.clsUtil.nz(dt.Rows(0).Item("発注管理番号"), 0).ToString
        spdSheet.Cells(targetRow, 12).Value = MyUtility.clsUtil.nz(dt.Rows(0).Item("管理番号"), 0).ToString
        ' The count is turned into full-width digits with a suffix, e.g. 12 becomes "１２品番".
        spdSheet.Cells(targetRow, 3).Value = StrConv(MyUtility.clsUtil.nz(dt.Rows(0).Item("カウント数"), 0).ToString, VbStrConv.Wide, 0) & "品番"

        spdSheet.Cells(targetRow, 6).Value = MyUtility.clsUtil.nz(dt.Rows(0).Item("納期"), "").ToString
        ' The Tag keeps the raw total for SetTotal, and the Value holds the display text; 1234
        ' shows as "1,234", and because of the "#,#" format a total of 0 shows as an empty string.
        spdSheet.Cells(targetRow, 4).Tag = CDec(MyUtility.clsUtil.nz(dt.Rows(0).Item("合計計算数量"), 0)).ToString
        spdSheet.Cells(targetRow, 4).Value = CDec(MyUtility.clsUtil.nz(dt.Rows(0).Item("合計計算数量"), 0)).ToString("#,#")
        ' The delivery-site code goes in the Tag and its name in the Value, so the name can be
        ' shown while the code is kept.
        spdSheet.Cells(targetRow, 5).Tag = MyUtility.clsUtil.nz(dt.Rows(0).Item("納品先コード"), 0).ToString
        spdSheet.Cells(targetRow, 5).Value = MyUtility.clsUtil.nz(dt.Rows(0).Item("納品先名"), "").ToString


        ' Only kind 0 sets column 13 and the size-12 label; for other kinds the label keeps its
        ' current visibility.
        Select Case xd
            Case 0 'アソート
                spdSheet.Cells(targetRow, 13).Value = MyUtility.clsUtil.nz(dt.Rows(0).Item("アソートサイズ１２区分"), 0).ToString
                If CInt(MyUtility.clsUtil.nz(dt.Rows(0).Item("アソートサイズ１２区分"), 0)) = 1 Then
                    Me.lblSize12.Visible = True
                Else
                    Me.lblSize12.Visible = False
                End If
            Case Else
                spdSheet.Cells(targetRow, 13).Value = String.Empty
        End Select

        ' A nonzero order number means the IndexNo is already linked to an order. New entry always
        ' reports it, and edit mode reports it unless the number matches txt_KanriNo. The message
        ' is only shown: the row keeps the loaded values.
        If CLng(MyUtility.clsUtil.nz(dt.Rows(0).Item("発注管理番号"), 0)) = 0 Then '既存データなし
        Else
            If Me.EditMode = InputForm.EditModeType.NewDataAppend Then '新規の場合は既存データチェック
                MyMessage.MessageManager.ErrorMsg("このIndexNoは別の発注書に反映済みです。")
            Else
                If CLng(MyUtility.clsUtil.nz(spdSheet.Cells(targetRow, 11).Value, 0)) = CLng(MyUtility.clsUtil.nz(txt_KanriNo.OutValue, 0)) Then
                    '自分のデータなので問題なし
                Else
                    MyMessage.MessageManager.ErrorMsg("このIndexNoは別の発注書に反映済みです。")
                End If
            End If
        End If
    End Sub

#Region "b-1.Spread"
    ''' <summary>
    ''' Clears the values in a block of cells, then empties the Tag of every column in the affected
    ''' rows so totals that read from tags no longer see old values. The loop treats row2 as a row
    ''' count. Any exception is caught and ignored.
    ''' </summary>
    Private Sub ClearSpreadValue(ByVal row As Integer, ByVal col As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
        Try
            Dim dataModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = CType(spdSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
            dataModel.ClearData(row, col, row2, col2)
            ' The active cell moves to column 0 of the first cleared row.
            spdSheet.SetActiveCell(row, 0)

            For i As Integer = row To row + row2 - 1
                For j As Integer = 0 To spdSheet.ColumnCount - 1
                    spdSheet.Cells(i, j).Tag = String.Empty
                Next
            Next
        Catch ex As Exception

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Colors one grid row. Unlocked cells get ColoringColor, and locked cells get light gray; when
    ''' ColoringColor is the input focus color, locked cells get that color too, so the whole row
    ''' matches.
    ''' </summary>
    Private Sub Me_SpreadColor(ByVal iRow As Integer, ByVal ColoringColor As Color)
        Dim c As System.Drawing.Color
        Dim black As System.Drawing.Color
        c = ColoringColor
        If ColoringColor = FormLauncher.Launcher.ColorInfo.InputFocusColor Then
            black = FormLauncher.Launcher.ColorInfo.InputFocusColor
        Else
            black = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
        For i As Integer = 0 To spdSheet.ColumnCount - 1
            If spdSheet.Cells(iRow, i).Locked Then
                spdSheet.Cells(iRow, i).BackColor = black
            Else
                spdSheet.Cells(iRow, i).BackColor = c
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the report in a fixed order: start and open the report file, then a page for each
    ''' checked section, then end the report. A viewer opens only if a section returned a positive
    ''' row count, so the -999 error result never counts. The function returns True unless an
    ''' exception is raised.
    ''' </summary>
    Private Function Me_Report(ByVal printType As PrintType, ByVal plngHacchuKanriNo As Long) As Boolean
        Try
            Dim p_Cnt_H As Integer = 0
            Dim p_Cnt_P As Integer = 0

            repCtrl = New AdvanceSoftware.VBReport7.Xlsx.XlsxReport
            repCtrl.FileName = Application.StartupPath() & _REPORTPATH

            ' The report is started under the order-sheet name, and the viewer later gets its
            ' document by that same name.
            repCtrl.Report.Start(_H_REPORTSHEET)
            repCtrl.Report.File()

            If Me.cbx_HachusyoList.Checked = True Then
                repCtrl.Page.Start(_H_REPORTSHEET, "1")
                ' The order section only runs when its check box is ticked; otherwise its count
                ' stays 0.
                p_Cnt_H = Me_Report_Hacchu(plngHacchuKanriNo)
                repCtrl.Page.End()
            Else
                p_Cnt_H = 0
            End If

            If Me.cbx_PackingList.Checked = True Then
                repCtrl.Page.Start(_P_REPORTSHEET, "2")
                p_Cnt_P = Me_Report_Packing(plngHacchuKanriNo)
                repCtrl.Page.End()
            End If

            repCtrl.Report.End()

            If p_Cnt_H > 0 Or p_Cnt_P > 0 Then
                '出力先-選択
                '   1.プレビュー 2.印刷 3.PDF出力
                Vi.GetDocument(repCtrl.GetDocument(_H_REPORTSHEET), _REPORTTITLE, _PreviewSaveKind, True)
                Me.Cursor = Cursors.Default
                Me.Refresh()
                Vi.ShowDialog(Me)
            Else
                MyMessage.MessageManager.ErrorMsg("帳票処理が異常終了しました")
            End If

            Me_Report = True
        Catch outerEx As Exception
            MyMessage.MessageManager.ErrorMsg(outerEx.Message)
        Finally
        End Try

    End Function


    ''' <summary>
    ''' Writes one detail line per query row and returns the row count, 0 for no data, or -999 after
    ''' an error message. rowCnt starts at 100 so the first header call is past the 24-row limit and
    ''' starts a page at offset 0.
    ''' </summary>
    Private Function Me_Report_Hacchu(ByVal plngHacchuKanriNo As Long) As Integer
        Dim strSQL As New System.Text.StringBuilder
        Dim dt As DataTable
        Dim rowCnt As Integer = 100
        Dim tmpCy As Integer = 0
        Dim isNewKey As Boolean = True
        Dim comments2 As Decimal = 0
        Dim tmp As String = String.Empty

        Try
            strSQL = Me_DataSql(plngHacchuKanriNo, "")
            dt = MySqlDB.SqlDB.SqlSelect(strSQL.ToString)
            If dt.Rows.Count = 0 Then Return 0
            Dim tmpRow As DataRow
            ' While looping, the quantities are added up for the footer, and only the last row's
            ' final comment is kept.
            For i As Integer = 0 To dt.Rows.Count - 1
                tmpRow = dt.Rows(i)
                '見出し出力
                Me_Report_Hacchu_Header(tmpCy, rowCnt, isNewKey, tmpRow)
                '明細出力
                Me_Report_Hacchu_Detail(tmpCy, isNewKey, tmpRow)
                rowCnt = rowCnt + 1
                isNewKey = False
                comments2 = comments2 + CDec(MyUtility.clsUtil.nz(tmpRow.Item("明細数量"), 0))
                tmp = MyUtility.clsUtil.nz(tmpRow.Item("明細最終コメント"), "").ToString
            Next
            ' rowCnt has already moved past the last detail, so tmpCy is the offset just below it;
            ' with 5 rows on a page it ends at 6 and the footer is written at offset 5.
            If dt.Rows.Count > 0 Then
                '見出し（備考の上）
                tmpCy = (rowCnt - 1) * 1
                '合計数量など
                Me_Report_Hacchu_Footer(tmpCy, comments2, tmp)
            End If

            Return dt.Rows.Count

        Catch outerEx As Exception
            MyMessage.MessageManager.ErrorMsg(outerEx.Message)
            Return -999
        End Try
    End Function
    ''' <summary>
    ''' Works out the detail offset for the current row and starts a new page when needed; tmpCy,
    ''' dtlCnt and bKKey are ByRef and carry paging state between rows. A page holds offsets 0
    ''' through 22: when dtlCnt reaches 24 the counter resets to 1 and the offset to 0.
    ''' </summary>
    Private Sub Me_Report_Hacchu_Header(ByRef tmpCy As Integer, ByRef dtlCnt As Integer, ByRef bKKey As Boolean, ByVal dtRow As DataRow)
        tmpCy = (dtlCnt - 1) * 1
        If dtlCnt >= 24 Then
            bKKey = True
            dtlCnt = 1
            tmpCy = 0
        End If

        If bKKey = True Then
            Dim dateTime As String
            Dim intDate As Integer
            bKKey = False

            ' A new page is repeated from the template before the header fields are filled, so
            ' each page gets its own copy of the header cells.
            repCtrl.Page.Repeat(1)

            repCtrl.Cell("**相手会社", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("相手会社名称"), "").ToString
            repCtrl.Cell("**相手担当者", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("相手担当名称"), "").ToString
            repCtrl.Cell("**自社担当", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("社員名称"), "").ToString

            ' The order date is an eight-digit yyyymmdd integer shown as yyyy/mm/dd; a missing
            ' date becomes "0000/00/00", which IsDate rejects, so the year, month and day cells
            ' are left empty.
            intDate = CInt(MyUtility.clsUtil.nz(dtRow("発注日"), 0))
            dateTime = intDate.ToString("0000/00/00")
            If IsDate(dateTime) = True Then
                repCtrl.Cell("**発注年", 0, 0).Value = dateTime.Substring(0, 4)
                ' Month and day go through CInt to drop leading zeros, so "03" prints as "3".
                repCtrl.Cell("**発注月", 0, 0).Value = CInt(MyUtility.clsUtil.nz(dateTime.Substring(5, 2), 0)).ToString
                repCtrl.Cell("**発注日", 0, 0).Value = CInt(MyUtility.clsUtil.nz(dateTime.Substring(8, 2), 0)).ToString
            Else
                repCtrl.Cell("**発注年", 0, 0).Value = String.Empty
                repCtrl.Cell("**発注月", 0, 0).Value = String.Empty
                repCtrl.Cell("**発注日", 0, 0).Value = String.Empty
            End If

            repCtrl.Cell("**脚注備考１", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考１"), "").ToString
            repCtrl.Cell("**脚注備考２", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考２"), "").ToString
            repCtrl.Cell("**脚注備考３", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考３"), "").ToString
            repCtrl.Cell("**脚注備考４", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考４"), "").ToString
            repCtrl.Cell("**脚注備考５", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考５"), "").ToString
            repCtrl.Cell("**脚注備考６", 0, 0).Value = MyUtility.clsUtil.nz(dtRow("脚注備考６"), "").ToString

        End If

    End Sub

    ''' <summary>
    ''' Writes one detail line at offset tmpCy on the current page; bkKey is not read here.
    ''' </summary>
    Private Sub Me_Report_Hacchu_Detail(ByVal tmpCy As Integer, ByVal bkKey As Boolean, ByVal dtRow As DataRow)
        Dim totalQty As Decimal = 0
        Dim dateTime As String = String.Empty

        repCtrl.Cell("**明細ファイル名", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("明細ファイル名"), "").ToString
        repCtrl.Cell("**明細INDEXNO", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("ＩＮＤＥＸＮｏ"), "").ToString
        repCtrl.Cell("**明細STYLENO", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("明細主な品番"), "").ToString
        repCtrl.Cell("**明細数量", 0, tmpCy).Value = CDec(MyUtility.clsUtil.nz(dtRow("明細数量"), 0)).ToString("#,#")
        repCtrl.Cell("**明細納品先", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("納入先名称"), "").ToString
        dateTime = MyUtility.clsUtil.nz(dtRow("明細希望納期"), "").ToString
        If IsDate(dateTime) Then
            ' The requested delivery date is expected as yyyy/mm/dd text; month and day are padded
            ' with spaces to two characters, so month 3 day 5 prints as " 3/ 5".
            repCtrl.Cell("**明細希望納期", 0, tmpCy).Value = CInt(MyUtility.clsUtil.nz(dateTime.Substring(5, 2), 0)).ToString.PadLeft(2, " "c) & "/" & CInt(MyUtility.clsUtil.nz(dateTime.Substring(8, 2), 0)).ToString.PadLeft(2, " "c)
        Else
            repCtrl.Cell("**明細希望納期", 0, tmpCy).Value = String.Empty
        End If
        repCtrl.Cell("**明細備考", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("明細備考"), "").ToString


    End Sub
    ''' <summary>
    ''' Writes the footer: the last row's comment in the IndexNo column at offset tmpCy, and the
    ''' quantity total.
    ''' </summary>
    Private Sub Me_Report_Hacchu_Footer(ByVal tmpCy As Integer, ByVal Total As Decimal, ByVal comments As String)
        Dim Address As String = String.Empty
        Dim toCellRow As Integer
        Dim backColor As Color
        Dim toCellRow2 As Integer
        Dim T1 As Decimal = 0
        With repCtrl

            ' The merged remarks range covers columns D to M on one sheet row, found by adding 9
            ' to the offset.
            toCellRow = tmpCy + 9
            toCellRow2 = toCellRow
            backColor = System.Drawing.Color.LightGray
            '備　　考
            Address = "D" & toCellRow.ToString & ":" & "M" & toCellRow2.ToString
            .Cell(Address).Attr.MergeCells = False
            .Cell(Address).Attr.MergeCells = True
            .Cell(Address).Attr.HorizontalAlignment = AdvanceSoftware.VBReport7.HorizontalAlignment.Left

            Address = "C" & toCellRow.ToString & ":" & "V" & toCellRow2.ToString
            .Cell("**明細INDEXNO", 0, tmpCy).Value = comments

            ' The total uses "#,#", so a total of 0 prints as an empty cell.
            .Cell("**脚注数量合計", 0, 0).Value = Total.ToString("#,#")

        End With

    End Sub
End Class
