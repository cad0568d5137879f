' Copies the first worksheet of the workbook named in txt_CsvFileName into spdSheet through Excel
' automation, one grid row for each source row after the header whose first cell is not blank. The
' radio buttons pick the layout. With rdb0 or rdb2, grid columns 1 to 51 and 71 are filled, and
' rdb2 reads six extra source columns. Otherwise grid columns 52 to 83 are filled. After loading,
' every grid row gets label cell types with per-column alignment through Me_SpreadCellType, and
' the Finally block releases the Excel objects on success and on error. The method returns True
' only when at least one row was loaded.
Imports MyUtility
Imports MyUtility.clsUtil
Imports MyMessage
Imports MyMessage.MessageManager
Imports MyUtility.Msg
Imports MyPrintMaster
Imports FarPoint.Win.Spread

Imports Microsoft.Office.Interop

Partial Public Class MSE101
    Inherits CommonForm.MasterForm

    '---------------------------------------------------------------------------
    '
    ' 概要      : 画面表示イベント
    ' 特記事項  :
    ' 定数      : 
    ' 変数      : 
    '
    '---------------------------------------------------------------------------
    Protected Overrides Function ProcessDisplay() As Boolean

        ' The grid stays hidden while rows are added. It is shown again after loading,
        ' so it reappears even when loading fails.
        spdList.Visible = False
        ' The wait cursor is restored on both exits, in the Catch block on error and after the Try
        ' block on success.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' spread初期化処理
        spdSheet.RowCount = 0

        ' cntBlk counts blank first cells, yyyymmdd holds parsed dates, iRowCount is the
        ' zero-based index of the last grid row written, and strData holds cell text that needs
        ' cleaning or parsing before it is stored.
        Dim cntBlk As Integer
        Dim yyyymmdd As Date
        Dim iRowCount As Integer
        Dim strData As String

        'Excel Appインスタンス生成 
        Dim oExcel As Excel.Application = New Excel.Application
        'Workbook（Excelファイル）操作オブジェクト 
        Dim oBooks As Excel.Workbook
        'Worksheet（ワークシート）操作オブジェクト 
        Dim oSheet As Excel.Worksheet

        ' Starting as Nothing lets the Finally block tell which COM objects were actually
        ' obtained, so it releases only those.
        oBooks = Nothing
        oSheet = Nothing
        cntBlk = 0
        strData = String.Empty
        iRowCount = 0
        ' If the open below fails, the grid is emptied and the user gets an error dialog.
        Try

            ' Excel起動
            oBooks = oExcel.Workbooks.Open(txt_CsvFileName.OutValue)

            'ワークブック → シートを開く → ワークシートの１番目のシートを操作
            oSheet = oBooks.Sheets(1)

            ' Inside this block, .Cells and .Rows refer to the source worksheet, while
            ' spdSheet.Cells refers to the grid.
            With oSheet

                ' blkCnt is the source column cursor. It is advanced before each read, so the
                ' first read uses column 1. iRow is used only by the formatting loop after the
                ' rows are loaded.
                Dim i, r, blkCnt, iRow As Integer

                ' i is never changed, so it stays 0. Source column numbers below are therefore
                ' blkCnt itself.
                i = 0
                ' Starting at -1 makes the first data row land on grid row 0. The loop runs to the
                ' worksheet's full row count, not the used range, so in practice it ends at the
                ' blank-row limit or at the sheet's last row.
                iRowCount = -1
                '行を上から順にループ
                For r = 1 To .Rows.Count
                    ' The column cursor is reset for each source row, so every row is read from
                    ' column 1 again.
                    blkCnt = i

                    ' Row 1 is treated as a header and is never copied or counted as blank.
                    If (r = 1) Then
                        Continue For
                    End If

                    ''Validate First column
                    If .Cells(r, 1).Value Is Nothing Then
                        ' cntBlk is reset on each data row, so it counts consecutive blank rows.
                        ' A Nothing cell adds 1 here only, and the loop ends once the count
                        ' reaches 11.
                        cntBlk = cntBlk + 1
                        ' The limit is checked only here, when the cell is Nothing.
                        ' Whitespace-only cells raise cntBlk at the ElseIf below but cannot end
                        ' the loop alone. For example, ten whitespace rows followed by one empty
                        ' cell give 11, and the loop exits.
                        If cntBlk > 10 Then
                            Exit For
                        End If
                    End If

                    ''Validate First column
                    If .Cells(r, 1).Value Is Nothing Then
                        ' A row with an empty first cell adds no grid row, whatever its other
                        ' columns hold.
                        Continue For
                    ElseIf nz(.Cells(r, 1).Value, "").ToString.Trim.Length = 0 Then
                        ' A first cell holding only spaces is skipped like an empty one and adds
                        ' to the blank count, but it never triggers the exit check above.
                        cntBlk = cntBlk + 1
                    Else
                        cntBlk = 0

                        ' The grid grows by one row before its cells are written, so the indices
                        ' exist. For example, non-blank rows 2 and 3, an empty row 4 and a
                        ' non-blank row 5 give grid rows 0, 1 and 2.
                        iRowCount = iRowCount + 1
                        spdSheet.RowCount = iRowCount + 1
                        ' Each added row gets a fixed height of 23.
                        spdSheet.Rows(iRowCount).Height = 23

                        ' Or evaluates both radio buttons. When neither is checked, the Else
                        ' branch fills the other column set.
                        If rdb0.Checked Or rdb2.Checked Then

                            ' Grid columns 1 to 8 read source columns 1 to 8 in both rdb0 and rdb2
                            ' mode.
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 1).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''製造進度
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 2).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''工廠
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 3).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''エンドカスタマー
                            blkCnt = blkCnt + 1
                            ' Only column 4 is trimmed. Its trimmed text is later passed to
                            ' Me_NefudaSoSet for column 71.
                            spdSheet.Cells(iRowCount, 4).Value = nz(.Cells(r, blkCnt).Value, "").ToString.Trim      ''スタイル＃
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 5).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''オプション名
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 6).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''部品カテゴリーNo
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 7).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''部品No
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 8).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''CTNクラス(%)
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                ' The extra rdb2 cells read the next source column at blkCnt,
                                ' and blkCnt advances. So with rdb2 every later
                                ' source column sits one further right per extra cell. For
                                ' example, grid column 10 reads source column 9 under rdb0 and
                                ' source column 10 under rdb2.
                                spdSheet.Cells(iRowCount, 9).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''CTN入り数
                            End If

                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 10).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''部品名
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                ' Same rule as column 9: the source column is blkCnt,
                                ' which moves on.
                                spdSheet.Cells(iRowCount, 11).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''部品名(日本語)
                            End If

                            blkCnt = blkCnt + 1
                            ' Columns 12, 14, 16 and 18 follow the same pattern as 10: each is
                            ' followed by an rdb2-only column that takes the next source column.
                            spdSheet.Cells(iRowCount, 12).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''受注数
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                spdSheet.Cells(iRowCount, 13).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''完成予定
                            End If

                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 14).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''Balance
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                spdSheet.Cells(iRowCount, 15).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''完成予定
                            End If

                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 16).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''M/O
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                spdSheet.Cells(iRowCount, 17).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''完成予定
                            End If
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 18).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''Before
                            If rdb2.Checked Then
                                blkCnt = blkCnt + 1
                                spdSheet.Cells(iRowCount, 19).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''完成予定
                            End If

                            ' At this point blkCnt is 13 under rdb0 and 19 under rdb2, so column
                            ' 20 reads source column 14 or 20. Under rdb2, every grid column from
                            ' 1 to 51 reads the source column with the same number.
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 20).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫区分
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 21).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''締切日
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 22).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Forecast受渡し地
                            blkCnt = blkCnt + 1
                            ' The cell at column _SheetHeight takes the next source column in
                            ' sequence: 17 under rdb0, 23 under rdb2.
                            spdSheet.Cells(iRowCount, _SheetHeight).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''纒め区分
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 24).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Order Before数
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 25).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Delay数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 26).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Forecast Buffer
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 27).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            ' Columns 27 to 48 share one label, but each reads its own next source
                            ' column. Under rdb0, grid column n reads source column n minus 6 from
                            ' column 24 onward, so column 48 reads 42.
                            spdSheet.Cells(iRowCount, 28).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 29).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 30).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 31).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 32).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 33).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 34).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 35).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 36).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 37).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 38).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 39).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 40).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 41).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 42).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 43).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 44).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 45).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 46).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 47).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 48).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫数量
                            blkCnt = blkCnt + 1
                            ' Under rdb0, columns 49, 50 and 51 read source columns 43, 44 and 45.
                            ' Under rdb2 they read 49, 50 and 51.
                            spdSheet.Cells(iRowCount, 49).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''PRT日
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 50).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''購入先
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 51).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''カラー
                            ' Column 4 always holds a string, because every read goes through nz
                            ' and ToString, so its ToString call gets the trimmed value. In these
                            ' two modes, column 71 is computed from it rather than read from the
                            ' sheet.
                            spdSheet.Cells(iRowCount, 71).Value = Me_NefudaSoSet(spdSheet.Cells(iRowCount, 4).Value.ToString()).ToString()
                        Else
                            ' In this mode the cursor starts again at source column 1, so grid
                            ' columns 52 to 83 read source columns 1 to 32 in order, with the grid
                            ' column equal to the source column plus 51.
                            blkCnt = blkCnt + 1
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString            ''PRT日
                            If strData.Length > 0 Then
                                ' Only one leading single quote is removed. For example, "'0012"
                                ' becomes "0012" and "''A" becomes "'A". Only columns 52 and 56
                                ' get this treatment.
                                If strData.Substring(0, 1) = "'" Then
                                    strData = strData.Substring(1, strData.Length - 1)
                                End If
                            End If
                            spdSheet.Cells(iRowCount, 52).Value = strData            ''PRT日
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 53).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''購入先
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 54).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''カラー
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 55).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Spec
                            blkCnt = blkCnt + 1
                            ' Columns 55 and 56 read consecutive source columns, 4 and 5. Only 56
                            ' has a leading quote removed.
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString            ''spec
                            If strData.Length > 0 Then
                                If strData.Substring(0, 1) = "'" Then
                                    strData = strData.Substring(1, strData.Length - 1)
                                End If
                            End If
                            spdSheet.Cells(iRowCount, 56).Value = strData            ''spec
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 57).Value = nz(.Cells(r, blkCnt).Value, "").ToString           ''増減数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 58).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''不良品数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 59).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''Vendor
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 60).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''ノンシー数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 61).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''SCH番号
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 62).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''DL数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 63).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''PI No.
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 64).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''LN No.
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 65).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''改善分析数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 66).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''不足数量
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 67).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''在庫品数量
                            blkCnt = blkCnt + 1

                            ''発送予定日
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString
                            ' IsDate tests the text against the current culture, and the
                            ' assignment converts it implicitly to a Date. The result shows only
                            ' the date, any time part is dropped, and "/" in the format becomes
                            ' the culture's date separator. Text that is not a date, including an
                            ' empty cell, leaves the column blank.
                            If IsDate(strData) Then
                                yyyymmdd = strData
                                spdSheet.Cells(iRowCount, 68).Value = yyyymmdd.ToString("yyyy/MM/dd")
                            Else
                                spdSheet.Cells(iRowCount, 68).Value = String.Empty
                            End If

                            blkCnt = blkCnt + 1
                            ''到着予定日
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString
                            ' Same date handling as column 68, applied to source column 18.
                            If IsDate(strData) Then
                                yyyymmdd = strData
                                spdSheet.Cells(iRowCount, 69).Value = yyyymmdd.ToString("yyyy/MM/dd")
                            Else
                                spdSheet.Cells(iRowCount, 69).Value = String.Empty
                            End If

                            blkCnt = blkCnt + 1
                            ' Column 70 is copied as plain text from source column 19.
                            spdSheet.Cells(iRowCount, 70).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''調達期間

                            blkCnt = blkCnt + 1
                            ' In this mode column 71 is read directly from source column 20,
                            ' unlike the computed value in the other two modes.
                            spdSheet.Cells(iRowCount, 71).Value = nz(.Cells(r, blkCnt).Value, "").ToString            ''指定PRDクラス

                            blkCnt = blkCnt + 1

                            ''PRD入荷(予定)日
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString
                            ' Same date handling, applied to source column 21 for column 72.
                            If IsDate(strData) Then
                                yyyymmdd = strData
                                spdSheet.Cells(iRowCount, 72).Value = yyyymmdd.ToString("yyyy/MM/dd")
                            Else
                                spdSheet.Cells(iRowCount, 72).Value = String.Empty
                            End If

                            blkCnt = blkCnt + 1
                            ' Columns 73 to 81 copy source columns 22 to 30 as plain text.
                            spdSheet.Cells(iRowCount, 73).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 74).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 75).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 76).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 77).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 78).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 79).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 80).Value = nz(.Cells(r, blkCnt).Value, "").ToString
                            blkCnt = blkCnt + 1
                            spdSheet.Cells(iRowCount, 81).Value = nz(.Cells(r, blkCnt).Value, "").ToString

                            ''完成納期
                            blkCnt = blkCnt + 1
                            ' Columns 82 and 83 read source columns 31 and 32 with the same date
                            ' check and format as column 68.
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString
                            If IsDate(strData) Then
                                yyyymmdd = strData
                                spdSheet.Cells(iRowCount, 82).Value = yyyymmdd.ToString("yyyy/MM/dd")
                            Else
                                spdSheet.Cells(iRowCount, 82).Value = String.Empty
                            End If

                            blkCnt = blkCnt + 1
                            strData = nz(.Cells(r, blkCnt).Value, "").ToString
                            If IsDate(strData) Then
                                yyyymmdd = strData
                                spdSheet.Cells(iRowCount, 83).Value = yyyymmdd.ToString("yyyy/MM/dd")
                            Else
                                spdSheet.Cells(iRowCount, 83).Value = String.Empty
                            End If

                        End If
                    End If
                Next r

                ' Formatting covers every loaded row and all 83 columns in every mode, including
                ' columns the current mode left empty. With zero rows the loop does not run.
                For iRow = 0 To spdSheet.RowCount - 1
                    ' Each call passes the grid row, the column, a cell type name and an alignment
                    ' word. The words are passed exactly as written, in mixed case.
                    Me_SpreadCellType(iRow, 1, "Label", "Right")
                    Me_SpreadCellType(iRow, 2, "Label", "Left")
                    Me_SpreadCellType(iRow, 3, "Label", "Right")
                    Me_SpreadCellType(iRow, 4, "Label", "Right")
                    Me_SpreadCellType(iRow, 5, "Label", "Right")
                    Me_SpreadCellType(iRow, 6, "Label", "Right")
                    Me_SpreadCellType(iRow, 7, "Label", "Left")
                    Me_SpreadCellType(iRow, 8, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 9, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 10, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 11, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 12, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 13, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 14, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 15, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 16, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 17, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 18, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 19, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 20, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 21, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 22, "Label", "CENTER")
                    ' The _SheetHeight column sits between 22 and 24 here as well and is centred
                    ' like its neighbours.
                    Me_SpreadCellType(iRow, _SheetHeight, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 24, "Label", "Right")
                    Me_SpreadCellType(iRow, 25, "Label", "Right")
                    Me_SpreadCellType(iRow, 26, "Label", "Right")
                    Me_SpreadCellType(iRow, 27, "Label", "Right")
                    Me_SpreadCellType(iRow, 28, "Label", "Right")
                    Me_SpreadCellType(iRow, 29, "Label", "Right")
                    Me_SpreadCellType(iRow, 30, "Label", "Right")
                    Me_SpreadCellType(iRow, 31, "Label", "Right")
                    Me_SpreadCellType(iRow, 32, "Label", "Right")
                    Me_SpreadCellType(iRow, 33, "Label", "Right")
                    Me_SpreadCellType(iRow, 34, "Label", "Right")
                    Me_SpreadCellType(iRow, 35, "Label", "Right")
                    Me_SpreadCellType(iRow, 36, "Label", "Right")
                    Me_SpreadCellType(iRow, 37, "Label", "Right")
                    Me_SpreadCellType(iRow, 38, "Label", "Right")
                    Me_SpreadCellType(iRow, 39, "Label", "Right")
                    Me_SpreadCellType(iRow, 40, "Label", "Right")
                    Me_SpreadCellType(iRow, 41, "Label", "Right")
                    Me_SpreadCellType(iRow, 42, "Label", "Right")
                    Me_SpreadCellType(iRow, 43, "Label", "Right")
                    Me_SpreadCellType(iRow, 44, "Label", "Right")
                    Me_SpreadCellType(iRow, 45, "Label", "Right")
                    Me_SpreadCellType(iRow, 46, "Label", "Right")
                    Me_SpreadCellType(iRow, 47, "Label", "Right")
                    Me_SpreadCellType(iRow, 48, "Label", "Right")
                    Me_SpreadCellType(iRow, 49, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 50, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 51, "Label", "Right")
                    Me_SpreadCellType(iRow, 52, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 53, "Label", "Left")
                    Me_SpreadCellType(iRow, 54, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 55, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 56, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 57, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 58, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 59, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 60, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 61, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 62, "Label", "Right")
                    Me_SpreadCellType(iRow, 63, "Label", "Right")
                    Me_SpreadCellType(iRow, 64, "Label", "Right")
                    Me_SpreadCellType(iRow, 65, "Label", "Right")
                    Me_SpreadCellType(iRow, 66, "Label", "Right")
                    Me_SpreadCellType(iRow, 67, "Label", "Right")
                    Me_SpreadCellType(iRow, 68, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 69, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 70, "Label", "Right")
                    Me_SpreadCellType(iRow, 71, "Label", "Right")
                    Me_SpreadCellType(iRow, 72, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 73, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 74, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 75, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 76, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 77, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 78, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 79, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 80, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 81, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 82, "Label", "CENTER")
                    Me_SpreadCellType(iRow, 83, "Label", "CENTER")
                Next iRow

            End With

        Catch ex As Exception
            ' Any error is written to the console and shown to the user. Rows loaded before the
            ' failure are cleared, and the method reports failure.
            Console.WriteLine(ex.StackTrace)
            ' Rows loaded before the failure are dropped, so the grid never shows a partial file.
            spdSheet.RowCount = 0
            ' The grid and cursor are restored here because Return skips the lines after the Try
            ' block.
            spdList.Visible = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ErrorMsg(ex.Message)
            SetFocus(txt_CsvFileName)
            ' The Finally block still runs after this Return, so Excel is shut down on the error
            ' path too.
            Return False
        Finally
            '-----------------------object接続切断------------------------
            If oSheet IsNot Nothing Then Runtime.InteropServices.Marshal.FinalReleaseComObject(oSheet) : oSheet = Nothing
            ' The sheet is released first, then the workbook is closed and released, then the
            ' application is released. The order runs from child to parent.
            If oBooks IsNot Nothing Then
                oBooks.Close()
                Runtime.InteropServices.Marshal.FinalReleaseComObject(oBooks) : oBooks = Nothing
            End If

            If oExcel IsNot Nothing Then
                ' Alerts are switched off before Quit so that Excel shows no dialog while it shuts
                ' down.
                oExcel.DisplayAlerts = False
                oExcel.Quit()
                Runtime.InteropServices.Marshal.FinalReleaseComObject(oExcel) : oExcel = Nothing
            End If
            ' The Range objects returned by each .Cells call are never released by name. The
            ' forced collection lets their wrappers be finalized so the Excel process can exit.
            GC.Collect()
        End Try

        ' Only the success path reaches here, because the Catch block returns on its own.
        spdList.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' An empty result covers two cases: no data rows, or a blank first column throughout.
        ' Both show the same message and send focus back to the file name.
        If spdSheet.RowCount > 0 Then
            ' Focus goes to the first cell of the loaded grid.
            SetFocus(spdList, 0, 0)
            Return True
        Else
            ' The message is shown as written, and focus returns to the file name so the user can
            ' choose another file.
            ErrorMsg("対象データが存在しません。")
            SetFocus(txt_CsvFileName)
            Return False
        End If

    End Function 'ProcessDisplay

End Class
