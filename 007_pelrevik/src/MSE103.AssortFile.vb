' Exports the rows of one 発注管理番号 from T_TORIHIKI, with size names, color names and customer maker
' details joined in, into a tab-delimited Shift_JIS text file for assortment output. The single
' function builds a SELECT, runs it through MySqlDB.SqlDB.SqlSelect, writes a fixed 49-name
' header, then writes one line per row. Cells in the size-by-color value block are rewritten
' through Me_MakeCSVAsotoValueString using the row's size and color codes. The target directory
' comes from txt_CsvDir on the form. The function returns True only after the file is fully
' written, and False when nothing matches or any step throws.
Imports System.IO
Imports System.Text
Imports FarPoint.Win.SpreadJ
Imports FarPoint.Win
Imports MyUtility
Imports MyInfo

Partial Public Class MSE103
    Inherits CommonForm.InputForm

#Region "CSV出力 共通部分"
    ''' <summary>
    ''' Writes the file csvfileName into the txt_CsvDir directory for the given order number. It
    ''' returns False without touching the disk when the query finds no rows. If any exception is
    ''' thrown, the message is shown, the function falls through, and it returns the default False.
    ''' </summary>
    Private Function Me_MakeCSVAsoto(ByVal plngHacchuKanriNo As Long,
                                 ByVal csvfileName As String) As Boolean
        ' Declared outside the Try so the Finally block can still release the file handle when
        ' writing fails partway.
        Dim SW As StreamWriter = Nothing
        Try
            Dim objDT As DataTable                   'DataTable
            Dim decKingaku As Decimal = 0
            Dim decGokeiKingaku As Decimal = 0

            'SELECT文組み立て
            Dim strSQL As System.Text.StringBuilder
            strSQL = New System.Text.StringBuilder()

            strSQL.Length = 0
            ' The column order of this SELECT is the contract for the writing loop, which
            ' addresses cells by position. The 59 result columns are: 0–2 maker, quantity and
            ' barcode; 3–8 size names; 9–20 three cells per color slot; 21–44 values 値１１–値６４; 45
            ' 合計; 46 SETS; 47–48 maker name and phone; 49–54 raw size codes; 55–58 raw color
            ' codes. Inserting or reordering a column shifts every index used below.
            strSQL.Append(" SELECT ")
            strSQL.Append("      T.ＭａｋｅｒＣＤ  ")
            strSQL.Append("     ,T.計算数量  ")
            ' String concatenation, so item code 'A1' becomes 'A1989'. It is written under the
            ' BarCode header.
            strSQL.Append("     ,T.ＩｔｅｍＣ + '989' AS ＩｔｅｍＣ")
            ' Each size name falls back to a single space when the size join finds no M_SIZE row,
            ' so the cell is never empty.
            strSQL.Append("     ,COALESCE(MS1.アソート用サイズ名称,' ')    AS  サイズ名称１")
            strSQL.Append("     ,COALESCE(MS2.アソート用サイズ名称,' ')    AS  サイズ名称２")
            strSQL.Append("     ,COALESCE(MS3.アソート用サイズ名称,' ')    AS  サイズ名称３")
            strSQL.Append("     ,COALESCE(MS4.アソート用サイズ名称,' ')    AS  サイズ名称４")
            strSQL.Append("     ,COALESCE(MS5.アソート用サイズ名称,' ')    AS  サイズ名称５")
            strSQL.Append("     ,COALESCE(MS6.アソート用サイズ名称,' ')    AS  サイズ名称６")
            ' Color names have no COALESCE, so a missing M_MEISYO match comes back as DBNull,
            ' which ToString turns into an empty cell.
            strSQL.Append("     ,MM1.区分名称                              AS  色名称１１ ")
            strSQL.Append("     ,' '                                       AS  色名称１２ ")
            ' A color of 'X' is written as an empty code. Any other value is passed through
            ' unchanged.
            strSQL.Append("     ,CASE WHEN T.Ｃｏｌｏｒ１ = 'X' THEN '' ")
            strSQL.Append("           ELSE T.Ｃｏｌｏｒ１ END              AS  色コード１")
            strSQL.Append("     ,MM2.区分名称                              AS  色名称２１ ")
            strSQL.Append("     ,' '                                       AS  色名称２２ ")
            strSQL.Append("     ,CASE WHEN T.Ｃｏｌｏｒ２ = 'X' THEN '' ")
            strSQL.Append("           ELSE T.Ｃｏｌｏｒ２ END  AS 色コード２")
            strSQL.Append("     ,MM3.区分名称                              AS  色名称３１ ")
            strSQL.Append("     ,' '                                       AS  色名称３２ ")
            strSQL.Append("     ,CASE WHEN T.Ｃｏｌｏｒ３ = 'X' THEN '' ")
            strSQL.Append("           ELSE T.Ｃｏｌｏｒ３ END              AS  色コード３")
            strSQL.Append("     ,MM4.区分名称                              AS  色名称４１ ")
            strSQL.Append("     ,' '                                       AS  色名称４２ ")
            strSQL.Append("     ,CASE WHEN T.Ｃｏｌｏｒ４ = 'X' THEN '' ")
            strSQL.Append("           ELSE T.Ｃｏｌｏｒ４ END              AS 色コード４")
            ' Each 値 column is named size digit then color digit: 値２３ is size slot 2 with color
            ' slot 3. The loop relies on this to pair each value with its codes.
            strSQL.Append("     ,CONVERT(DECIMAL,T.値１１)                 AS 値１１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値１２)                 AS 値１２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値１３)                 AS 値１３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値１４)                 AS 値１４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値２１)                 AS 値２１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値２２)                 AS 値２２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値２３)                 AS 値２３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値２４)                 AS 値２４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値３１)                 AS 値３１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値３２)                 AS 値３２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値３３)                 AS 値３３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値３４)                 AS 値３４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値４１)                 AS 値４１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値４２)                 AS 値４２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値４３)                 AS 値４３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値４４)                 AS 値４４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値５１)                 AS 値５１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値５２)                 AS 値５２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値５３)                 AS 値５３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値５４)                 AS 値５４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値６１)                 AS 値６１")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値６２)                 AS 値６２")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値６３)                 AS 値６３")
            strSQL.Append("     ,CONVERT(DECIMAL,T.値６４)                 AS 値６４")
            strSQL.Append("     ,CONVERT(DECIMAL,T.合計)                   AS 合計")
            ' SETS is always a single space; no data feeds it.
            strSQL.Append("     ,' '                                       AS  SETS ")
            strSQL.Append("     ,MTK.アソート用メーカー名                  AS  アソート用メーカー名")
            strSQL.Append("     ,MTK.電話番号                              AS  電話番号")
            ' Columns 49–58 repeat the raw size and color codes after the printed columns. They
            ' are read only as lookup inputs for the value cells and are never written, because
            ' output stops at index 48.
            strSQL.Append("     ,T.Ｓｉｚｅ１                              AS  サイズコード１ ")
            strSQL.Append("     ,T.Ｓｉｚｅ２                              AS  サイズコード２ ")
            strSQL.Append("     ,T.Ｓｉｚｅ３                              AS  サイズコード３ ")
            strSQL.Append("     ,T.Ｓｉｚｅ４                              AS  サイズコード４ ")
            strSQL.Append("     ,T.Ｓｉｚｅ５                              AS  サイズコード５ ")
            strSQL.Append("     ,T.Ｓｉｚｅ６                              AS  サイズコード６ ")
            strSQL.Append("     ,T.Ｃｏｌｏｒ１                            AS  色コード元値１ ")
            strSQL.Append("     ,T.Ｃｏｌｏｒ２                            AS  色コード元値２ ")
            strSQL.Append("     ,T.Ｃｏｌｏｒ３                            AS  色コード元値３ ")
            strSQL.Append("     ,T.Ｃｏｌｏｒ４                            AS  色コード元値４ ")
            strSQL.Append(" FROM   ")
            strSQL.Append("    T_TORIHIKI T  ")
            ' 'XX' is mapped to '9999' before CONVERT(INT, …), so that marker does not break the
            ' integer conversion. Any other non-numeric size text would still make the conversion
            ' fail and the whole query throw.
            strSQL.Append("       LEFT JOIN M_SIZE   MS1 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ１ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ１ END) = MS1.サイズコード")
            strSQL.Append("       LEFT JOIN M_SIZE   MS2 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ２ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ２ END) = MS2.サイズコード")
            strSQL.Append("       LEFT JOIN M_SIZE   MS3 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ３ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ３ END) = MS3.サイズコード")
            strSQL.Append("       LEFT JOIN M_SIZE   MS4 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ４ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ４ END) = MS4.サイズコード")
            strSQL.Append("       LEFT JOIN M_SIZE   MS5 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ５ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ５ END) = MS5.サイズコード")
            strSQL.Append("       LEFT JOIN M_SIZE   MS6 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ６ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ６ END) = MS6.サイズコード")
            ' The join key is the text '1010000' followed by the color, converted to INT. For
            ' example, color '05' gives '101000005', which becomes 101000005. 'X' maps to 0
            ' instead, so the concatenation is skipped for the no-color marker.
            strSQL.Append("       LEFT JOIN M_MEISYO MM1 ON CONVERT(INT,  CASE WHEN T.Ｃｏｌｏｒ１ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ１ END) = MM1.区分ＩＤコード  ")
            strSQL.Append("       LEFT JOIN M_MEISYO MM2 ON CONVERT(INT,  CASE WHEN T.Ｃｏｌｏｒ２ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ２ END) = MM2.区分ＩＤコード  ")
            strSQL.Append("       LEFT JOIN M_MEISYO MM3 ON CONVERT(INT,  CASE WHEN T.Ｃｏｌｏｒ３ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ３ END) = MM3.区分ＩＤコード  ")
            strSQL.Append("       LEFT JOIN M_MEISYO MM4 ON CONVERT(INT,  CASE WHEN T.Ｃｏｌｏｒ４ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ４ END) = MM4.区分ＩＤコード ")
            strSQL.Append("       LEFT JOIN M_TOKUI  MTK ON T.得意先コード = MTK.得意先コード ")
            strSQL.Append(" WHERE 1 = 1 ")
            ' NULL 削除区分 and 取引区分 are treated as 0, so only rows whose flags are 0 or unset are
            ' exported.
            strSQL.Append(" AND   COALESCE(T.削除区分,0) = " & 0.ToString)
            strSQL.Append(" AND   COALESCE(T.取引区分,0) = " & 0.ToString)
            ' The order number is embedded as literal text in the SQL, not passed as a parameter.
            strSQL.Append(" AND   T.発注管理番号 = " & plngHacchuKanriNo.ToString)
            ' This ordering fixes the line order in the output file.
            strSQL.Append(" ORDER BY  ")
            strSQL.Append("      T.発注管理番号 ")
            strSQL.Append("     ,T.ＩＮＤＥＸＮｏ ")
            strSQL.Append("     ,T.データ区分 ")
            strSQL.Append("     ,T.取引区分 ")
            strSQL.Append("     ,T.管理番号 ")
            strSQL.Append("     ,T.枝番 ")

            objDT = MySqlDB.SqlDB.SqlSelect(strSQL.ToString)
            ' Returning here leaves any existing file with the same name in place, because
            ' deletion happens only after rows are found.
            If objDT.Rows.Count = 0 Then Return False

            Dim path_name As String
            Dim sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
            ' A trailing backslash is added when missing, so 'C:\out' and 'C:\out\' give the same
            ' path. An empty directory makes Substring throw, which ends in the Catch and returns
            ' False.
            path_name = clsUtil.nz(txt_CsvDir.OutValue, "").ToString
            If path_name.Substring(path_name.Length - 1, 1) = "\" Then
            Else
                path_name = path_name & "\"
            End If
            ' An existing file is removed first, so the new output replaces it completely.
            If File.Exists(path_name & csvfileName.Trim) Then
                File.Delete(path_name & csvfileName.Trim)
            End If
            ' The file is written in Shift_JIS, so characters outside that encoding cannot be
            ' stored as-is.
            SW = New StreamWriter(path_name & csvfileName.Trim, False, sjis)

            Dim intMeiSaiSu As Integer
            intMeiSaiSu = objDT.Columns.Count           '明細数

            Dim intI As Integer
            Dim decValue As Decimal
            Dim strTitleLine As String

            Dim dtrDR As DataRow
            Dim strDRValue As String
            Dim intK As Integer
            ' The last column index written to the file. Indices 0–48 give 49 cells, matching the
            ' 49 header names built below.
            Dim H_MAXDETAIL As Integer = 48
            Dim strCol_name As String
            Dim strCol_code As String

            ' Header names follow the SELECT order one for one: Key_No is column 0, A_1–F_4 are
            ' columns 21–44, PCS is 合計 at 45, and Phone is 48.
            strTitleLine = String.Empty
            strTitleLine &= "Key_No"
            strTitleLine &= vbTab
            strTitleLine &= "Qty"
            strTitleLine &= vbTab
            strTitleLine &= "BarCode"
            strTitleLine &= vbTab
            strTitleLine &= "SizeA"
            strTitleLine &= vbTab
            strTitleLine &= "SizeB"
            strTitleLine &= vbTab
            strTitleLine &= "SizeC"
            strTitleLine &= vbTab
            strTitleLine &= "SizeD"
            strTitleLine &= vbTab
            strTitleLine &= "SizeE"
            strTitleLine &= vbTab
            strTitleLine &= "SizeF"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name1-1"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name1-2"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Code1"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name2-1"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name2-2"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Code2"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name3-1"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name3-2"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Code3"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name4-1"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Name4-2"
            strTitleLine &= vbTab
            strTitleLine &= "Col_Code4"
            strTitleLine &= vbTab
            ' The letters A–F follow the size slot and the digits 1–4 follow the color slot. For
            ' example, B_3 is 値２３ at column 30.
            strTitleLine &= "A_1"
            strTitleLine &= vbTab
            strTitleLine &= "A_2"
            strTitleLine &= vbTab
            strTitleLine &= "A_3"
            strTitleLine &= vbTab
            strTitleLine &= "A_4"
            strTitleLine &= vbTab
            strTitleLine &= "B_1"
            strTitleLine &= vbTab
            strTitleLine &= "B_2"
            strTitleLine &= vbTab
            strTitleLine &= "B_3"
            strTitleLine &= vbTab
            strTitleLine &= "B_4"
            strTitleLine &= vbTab
            strTitleLine &= "C_1"
            strTitleLine &= vbTab
            strTitleLine &= "C_2"
            strTitleLine &= vbTab
            strTitleLine &= "C_3"
            strTitleLine &= vbTab
            strTitleLine &= "C_4"
            strTitleLine &= vbTab
            strTitleLine &= "D_1"
            strTitleLine &= vbTab
            strTitleLine &= "D_2"
            strTitleLine &= vbTab
            strTitleLine &= "D_3"
            strTitleLine &= vbTab
            strTitleLine &= "D_4"
            strTitleLine &= vbTab
            strTitleLine &= "E_1"
            strTitleLine &= vbTab
            strTitleLine &= "E_2"
            strTitleLine &= vbTab
            strTitleLine &= "E_3"
            strTitleLine &= vbTab
            strTitleLine &= "E_4"
            strTitleLine &= vbTab
            strTitleLine &= "F_1"
            strTitleLine &= vbTab
            strTitleLine &= "F_2"
            strTitleLine &= vbTab
            strTitleLine &= "F_3"
            strTitleLine &= vbTab
            strTitleLine &= "F_4"
            strTitleLine &= vbTab
            strTitleLine &= "PCS"
            strTitleLine &= vbTab
            strTitleLine &= "SETS"
            strTitleLine &= vbTab
            strTitleLine &= "Maker_name"
            strTitleLine &= vbTab
            strTitleLine &= "Phone"
            ' The header and data lines all end with CRLF.
            SW.Write(strTitleLine)
            SW.Write(vbCrLf)

            ' Each row's cells are read by column index and joined with tab characters. No quoting
            ' or escaping is applied, so a tab or line break inside a value would shift the
            ' layout.
            For intI = 0 To objDT.Rows.Count - 1
                dtrDR = objDT.Rows(intI)
                For intK = 0 To objDT.Columns.Count - 1
                    strDRValue = dtrDR(intK).ToString

                    Select Case intK
                        ' The bounds of this range are the class fields _P_MAXDETAIL and
                        ' _H_MAXDETAIL. The branches below test the same intK against those fields
                        ' and against literal indices 22 and 24–45.
                        Case _P_MAXDETAIL To _H_MAXDETAIL + 22
                            ' The numeric form of the cell is used for the zero test on 合計 and is
                            ' passed to Me_MakeCSVAsotoValueString for value cells.
                            decValue = clsUtil.nz(strDRValue, 0)

                            ' Both are reset for every cell, so an index matched by none of the
                            ' branches below passes empty name and code strings.
                            strCol_name = String.Empty
                            strCol_code = String.Empty

                            ' Each branch picks the raw size code (columns 49–54) and raw color
                            ' code (columns 55–58) for the value at intK. For example, intK 30
                            ' (値２２) reads column 50 for size 2 and column 56 for color 2.
                            If intK = _P_MAXDETAIL Then
                                strCol_name = dtrDR(49).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 22 Then
                                strCol_name = dtrDR(49).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = _H_MAXDETAIL Then
                                strCol_name = dtrDR(49).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 24 Then
                                strCol_name = dtrDR(49).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            ' The size 2 group uses column 50 and cycles through color columns
                            ' 55–58, the same way the size 1 group above uses column 49.
                            If intK = 25 Then
                                strCol_name = dtrDR(50).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 26 Then
                                strCol_name = dtrDR(50).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = 27 Then
                                strCol_name = dtrDR(50).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 28 Then
                                strCol_name = dtrDR(50).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            If intK = 29 Then
                                strCol_name = dtrDR(51).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 30 Then
                                strCol_name = dtrDR(51).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = 31 Then
                                strCol_name = dtrDR(51).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 32 Then
                                strCol_name = dtrDR(51).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            If intK = 33 Then
                                strCol_name = dtrDR(52).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 34 Then
                                strCol_name = dtrDR(52).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = 35 Then
                                strCol_name = dtrDR(52).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 36 Then
                                strCol_name = dtrDR(52).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            If intK = 37 Then
                                strCol_name = dtrDR(53).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 38 Then
                                strCol_name = dtrDR(53).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = 39 Then
                                strCol_name = dtrDR(53).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 40 Then
                                strCol_name = dtrDR(53).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            ' The size 6 group uses column 54, which covers value indices 41–44.
                            If intK = 41 Then
                                strCol_name = dtrDR(54).ToString
                                strCol_code = dtrDR(55).ToString
                            End If
                            If intK = 42 Then
                                strCol_name = dtrDR(54).ToString
                                strCol_code = dtrDR(56).ToString
                            End If
                            If intK = 43 Then
                                strCol_name = dtrDR(54).ToString
                                strCol_code = dtrDR(57).ToString
                            End If
                            If intK = 44 Then
                                strCol_name = dtrDR(54).ToString
                                strCol_code = dtrDR(58).ToString
                            End If

                            ' The nested single-line If has no Else, so this Else belongs to the
                            ' outer test on 45. For 合計, a zero becomes a single space and any
                            ' other total is written unchanged. Every other index in the range is
                            ' replaced by the helper's result.
                            If intK = 45 Then
                                If decValue = 0 Then strDRValue = " "
                            Else
                                strDRValue = Me_MakeCSVAsotoValueString(decValue, strCol_name, strCol_code)
                            End If
                    End Select

                    ' Lookup columns 49–58 are skipped here but stay available for the value cells
                    ' of the same row.
                    If intK <= H_MAXDETAIL Then
                        ' No tab is written before the first cell, so each line has exactly 48
                        ' separators.
                        If intK = 0 Then
                        Else
                            SW.Write(vbTab)
                        End If
                        SW.Write(strDRValue)
                    End If
                Next
                SW.Write(vbCrLf)
            Next

            ' Closing before the return flushes all buffered text to disk before True is reported.
            SW.Close()

            Return True
        Catch ex As Exception
            ' Any failure — query, path, delete or write — is shown as a message rather than
            ' rethrown. The caller only sees the False return.
            Call MyMessage.MessageManager.ErrorMsg(ex.Message)
        Finally
            ' This closes the file on the exception path as well. After the normal Close above,
            ' closing a StreamWriter a second time has no further effect.
            If SW IsNot Nothing Then SW.Close()
        End Try
    End Function

#End Region

End Class
