' Exports the trade rows of one order as a tab-separated, Shift_JIS text file. The file is laid
' out as an assortment grid of six sizes by four colours, plus helpers that build an export file
' name and quote text fields. Me_MakeCSVAsotoSize12 runs one SQL query through SqlDB.SqlSelect and
' writes a fixed 55-name header. It then writes one line per returned row, using the first 55
' result columns. The later result columns are never written; they only decide whether a zero
' quantity is shown as a blank. The methods read form controls directly (txt_CsvDir, dsp_CsvKigo,
' dspYoteiKanriNo), so those must hold values before they are called.
Imports CommonForm
Imports CommonControl
Imports MySearch
Imports MyInfo
Imports MyUtility
Imports MySqlDB
Imports MyMessage

Partial Public Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' Members are numbered consecutively from DataKbn = 0, so HideAsortSize12 is 13; inserting or
    ''' reordering a member shifts the value of every member after it.
    ''' </summary>
    Public Enum SpdCol
        DataKbn = 0
        DataKbnName
        FileName
        StyleNo
        Suryo
        Nohinsaki
        KiboNoki
        KensaKbn
        KensaKbnName
        Biko
        HideHonsyaYmd
        HideHachukanriNo
        HidekanriNo
        HideAsortSize12
    End Enum

    ''' <summary>
    ''' Returns True only when the file has been fully written. It returns False when the query
    ''' finds no rows. It also returns False after any exception, because the Catch shows the
    ''' message and the function then ends without a Return, which yields the Boolean default.
    ''' </summary>
    Private Function Me_MakeCSVAsotoSize12(ByVal plngHacchuKanriNo As Long, _
                               ByVal csvfileName As String) As Boolean
        ' Declared outside the Try so the Finally block can close the writer even when an
        ' exception is thrown part way through writing.
        Dim ReVdr As System.IO.StreamWriter = Nothing
        Try
            Dim dtCsv As DataTable
            Dim sb As System.Text.StringBuilder
            Dim fildCont As Integer
            Dim encSjis As System.Text.Encoding
            Dim reccount As Integer
            Dim csvstr As String
            Dim dr As DataRow
            Dim itemCount As Integer
            Dim getData As String
            Dim field As Integer
            Dim dTotal As Decimal = 0
            Dim dSuuryou As Decimal = 0
            Dim strColor As String
            Dim strSize As String
            Dim strticket1 As String

            Dim dir As String

            'データソースの作成
            sb = New System.Text.StringBuilder()

            sb.Length = 0
            sb.Append(" SELECT ")
            sb.Append("      T.ＭａｋｅｒＣＤ  ")
            sb.Append("     ,T.計算数量  ")
            ' The item code gets the literal suffix '989' appended and is written under the
            ' BarCode header (column 2).
            sb.Append("     ,T.ＩｔｅｍＣ + '989' AS ＩｔｅｍＣ")
            ' COALESCE turns a missing size name into a single space, so each of the twelve
            ' size-name cells (columns 3 to 14) always has text.
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ１名,' ' )             AS  サイズ名称１ ") 'ASサイズ名称１
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ１Ａ,' ' )             AS  サイズ名称１Ａ") 'ASサイズ名称１
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ２名,' ' )             AS  サイズ名称２ ") 'ASサイズ名称２
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ２Ａ,' ' )             AS  サイズ名称２Ａ") 'ASサイズ名称２
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ３名,' ' )             AS  サイズ名称３ ") 'ASサイズ名称３
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ３Ａ,' ' )             AS  サイズ名称３Ａ") 'ASサイズ名称３
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ４名,' ' )             AS  サイズ名称４ ")
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ４Ａ,' ' )             AS  サイズ名称４Ａ")
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ５名,' ' )             AS  サイズ名称５ ")
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ５Ａ,' ' )             AS  サイズ名称５Ａ")
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ６名,' ' )             AS  サイズ名称６ ")
            sb.Append("     ,COALESCE(T.Ｓｉｚｅ６Ａ,' ' )             AS  サイズ名称６Ａ")
            sb.Append("     ,MM1.区分名称                              AS  色名称１１ ") 'ASカラー名称１
            sb.Append("     ,' '                                       AS  色名称１２ ") 'ASカラー名称１
            ' A colour code of 'X' is written as an empty cell. The raw value is still selected
            ' later as 色コード元値 for the blanking test.
            sb.Append("     ,CASE WHEN T.Ｃｏｌｏｒ１ = 'X' THEN '' ")
            sb.Append("           ELSE T.Ｃｏｌｏｒ１ END              AS  色コード１")
            sb.Append("     ,MM2.区分名称                              AS  色名称２１ ") 'ASカラー名称２
            sb.Append("     ,' '                                       AS  色名称２２ ") 'ASカラー名称２
            sb.Append("     ,CASE WHEN T.Ｃｏｌｏｒ２ = 'X' THEN '' ")
            sb.Append("           ELSE T.Ｃｏｌｏｒ２ END  AS 色コード２")
            sb.Append("     ,MM3.区分名称                              AS  色名称３１ ") 'ASカラー名称３
            sb.Append("     ,' '                                       AS  色名称３２ ") 'ASカラー名称３
            sb.Append("     ,CASE WHEN T.Ｃｏｌｏｒ３ = 'X' THEN '' ")
            sb.Append("           ELSE T.Ｃｏｌｏｒ３ END              AS  色コード３")
            sb.Append("     ,MM4.区分名称                              AS  色名称４１ ") 'ASカラー名称４
            sb.Append("     ,' '                                       AS  色名称４２ ") 'ASカラー名称４
            sb.Append("     ,CASE WHEN T.Ｃｏｌｏｒ４ = 'X' THEN '' ")
            sb.Append("           ELSE T.Ｃｏｌｏｒ４ END              AS 色コード４")
            ' Columns 27 to 50 are the 24 grid quantities, ordered size 1 colours 1 to 4, then
            ' size 2 colours 1 to 4, and so on up to size 6. The loop below relies on exactly this
            ' order.
            sb.Append("     ,CONVERT(DECIMAL,T.値１１)                 AS 値１１")
            sb.Append("     ,CONVERT(DECIMAL,T.値１２)                 AS 値１２")
            sb.Append("     ,CONVERT(DECIMAL,T.値１３)                 AS 値１３")
            sb.Append("     ,CONVERT(DECIMAL,T.値１４)                 AS 値１４")
            sb.Append("     ,CONVERT(DECIMAL,T.値２１)                 AS 値２１")
            sb.Append("     ,CONVERT(DECIMAL,T.値２２)                 AS 値２２")
            sb.Append("     ,CONVERT(DECIMAL,T.値２３)                 AS 値２３")
            sb.Append("     ,CONVERT(DECIMAL,T.値２４)                 AS 値２４")
            sb.Append("     ,CONVERT(DECIMAL,T.値３１)                 AS 値３１")
            sb.Append("     ,CONVERT(DECIMAL,T.値３２)                 AS 値３２")
            sb.Append("     ,CONVERT(DECIMAL,T.値３３)                 AS 値３３")
            sb.Append("     ,CONVERT(DECIMAL,T.値３４)                 AS 値３４")
            sb.Append("     ,CONVERT(DECIMAL,T.値４１)                 AS 値４１")
            sb.Append("     ,CONVERT(DECIMAL,T.値４２)                 AS 値４２")
            sb.Append("     ,CONVERT(DECIMAL,T.値４３)                 AS 値４３")
            sb.Append("     ,CONVERT(DECIMAL,T.値４４)                 AS 値４４")
            sb.Append("     ,CONVERT(DECIMAL,T.値５１)                 AS 値５１")
            sb.Append("     ,CONVERT(DECIMAL,T.値５２)                 AS 値５２")
            sb.Append("     ,CONVERT(DECIMAL,T.値５３)                 AS 値５３")
            sb.Append("     ,CONVERT(DECIMAL,T.値５４)                 AS 値５４")
            sb.Append("     ,CONVERT(DECIMAL,T.値６１)                 AS 値６１")
            sb.Append("     ,CONVERT(DECIMAL,T.値６２)                 AS 値６２")
            sb.Append("     ,CONVERT(DECIMAL,T.値６３)                 AS 値６３")
            sb.Append("     ,CONVERT(DECIMAL,T.値６４)                 AS 値６４")
            sb.Append("     ,CONVERT(DECIMAL,T.合計)                   AS 合計") 'ASトータル
            ' SETS is always a single space; nothing in the code fills it.
            sb.Append("     ,' '                                       AS  SETS ")
            sb.Append("     ,MTK.アソート用メーカー名                  AS  アソート用メーカー名")
            sb.Append("     ,MTK.電話番号                              AS  電話番号")

            ' Columns 55 to 70 (raw size codes, raw size A codes, raw colour codes) lie past the
            ' last written index 54. They are only read to decide whether a zero quantity becomes
            ' a blank.
            sb.Append("     ,T.Ｓｉｚｅ１                              AS  サイズコード１ ")
            sb.Append("     ,T.Ｓｉｚｅ２                              AS  サイズコード２ ")
            sb.Append("     ,T.Ｓｉｚｅ３                              AS  サイズコード３ ")
            sb.Append("     ,T.Ｓｉｚｅ４                              AS  サイズコード４ ")
            sb.Append("     ,T.Ｓｉｚｅ５                              AS  サイズコード５ ")
            sb.Append("     ,T.Ｓｉｚｅ６                              AS  サイズコード６ ")
            sb.Append("     ,T.Ｓｉｚｅ１Ａ                            AS  サイズコード１Ａ ")
            sb.Append("     ,T.Ｓｉｚｅ２Ａ                            AS  サイズコード２Ａ ")
            sb.Append("     ,T.Ｓｉｚｅ３Ａ                            AS  サイズコード３Ａ ")
            sb.Append("     ,T.Ｓｉｚｅ４Ａ                            AS  サイズコード４Ａ ")
            sb.Append("     ,T.Ｓｉｚｅ５Ａ                            AS  サイズコード５Ａ ")
            sb.Append("     ,T.Ｓｉｚｅ６Ａ                            AS  サイズコード６Ａ ")

            sb.Append("     ,T.Ｃｏｌｏｒ１                            AS  色コード元値１ ")
            sb.Append("     ,T.Ｃｏｌｏｒ２                            AS  色コード元値２ ")
            sb.Append("     ,T.Ｃｏｌｏｒ３                            AS  色コード元値３ ")
            sb.Append("     ,T.Ｃｏｌｏｒ４                            AS  色コード元値４ ")
            sb.Append(" FROM   ")
            sb.Append("    T_TORIHIKI T  ")
            ' The size placeholder 'XX' is mapped to 9999 before the INT conversion so it does not
            ' break the numeric join; any other size value must convert to INT for the query to
            ' run.
            sb.Append("       LEFT JOIN M_SIZE   MS1 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ１ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ１ END) = MS1.サイズコード")
            sb.Append("       LEFT JOIN M_SIZE   MS2 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ２ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ２ END) = MS2.サイズコード")
            sb.Append("       LEFT JOIN M_SIZE   MS3 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ３ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ３ END) = MS3.サイズコード")
            sb.Append("       LEFT JOIN M_SIZE   MS4 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ４ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ４ END) = MS4.サイズコード")
            sb.Append("       LEFT JOIN M_SIZE   MS5 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ５ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ５ END) = MS5.サイズコード")
            sb.Append("       LEFT JOIN M_SIZE   MS6 ON CONVERT(INT,CASE WHEN T.Ｓｉｚｅ６ = 'XX' THEN '9999' ELSE T.Ｓｉｚｅ６ END) = MS6.サイズコード")

            ' The colour key is built by prefixing the string '1010000' to the colour code and
            ' converting to INT; for example, code '12' gives 101000012. 'X' maps to 0 instead.
            sb.Append("       LEFT JOIN M_MEISYO MM1 ON CONVERT(INT, CASE WHEN T.Ｃｏｌｏｒ１ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ１ END) = MM1.区分ＩＤコード ")
            sb.Append("       LEFT JOIN M_MEISYO MM2 ON CONVERT(INT, CASE WHEN T.Ｃｏｌｏｒ２ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ２ END) = MM2.区分ＩＤコード ")
            sb.Append("       LEFT JOIN M_MEISYO MM3 ON CONVERT(INT, CASE WHEN T.Ｃｏｌｏｒ３ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ３ END) = MM3.区分ＩＤコード ")
            sb.Append("       LEFT JOIN M_MEISYO MM4 ON CONVERT(INT, CASE WHEN T.Ｃｏｌｏｒ４ = 'X' THEN '0' ELSE '1010000' + T.Ｃｏｌｏｒ４ END) = MM4.区分ＩＤコード ")
            ' LEFT JOIN keeps rows with no matching customer; the maker name and phone then come
            ' back null and are written as empty cells.
            sb.Append("       LEFT JOIN M_TOKUI  MTK ON T.得意先コード = MTK.得意先コード ")
            sb.Append(" WHERE 1 = 1 ")
            ' Only rows whose delete flag and trade kind are 0, or null (via COALESCE), are
            ' exported.
            sb.Append(" AND   COALESCE(T.削除区分,0) = " & 0.ToString())
            sb.Append(" AND   COALESCE(T.取引区分,0) = " & 0.ToString())
            ' The order number is concatenated straight into the SQL; because it is a Long, the
            ' text is only digits and an optional sign.
            sb.Append(" AND   T.発注管理番号 = " & plngHacchuKanriNo.ToString())
            ' This ordering is the order of the lines in the output file.
            sb.Append(" ORDER BY  ")
            sb.Append("      T.発注管理番号 ")
            sb.Append("     ,T.ＩＮＤＥＸＮｏ ")
            sb.Append("     ,T.データ区分 ")
            sb.Append("     ,T.取引区分 ")
            sb.Append("     ,T.管理番号 ")
            sb.Append("     ,T.枝番 ")
            dtCsv = SqlDB.SqlSelect(sb.ToString())
            ' With no rows, the method returns before touching the folder, so an existing file of
            ' that name is left in place.
            If dtCsv.Rows.Count = 0 Then
                Return False
            End If
            encSjis = System.Text.Encoding.GetEncoding("Shift_JIS")
            ' A trailing backslash is added only when missing. An empty folder value makes
            ' Substring throw, which the Catch reports, and the method returns False.
            dir = clsUtil.nz(txt_CsvDir.OutValue, "").ToString 'CSV格納フォルダ
            If dir.Substring(dir.Length - 1, 1) = "\" Then
            Else
                dir = dir + "\"
            End If

            ' The name is trimmed here and for the writer, so the existence check, the delete and
            ' the new file all use the same path.
            If System.IO.File.Exists(dir & csvfileName.Trim()) Then
                System.IO.File.Delete(dir & csvfileName.Trim())
            End If
            ReVdr = New System.IO.StreamWriter(dir & csvfileName.Trim(), False, encSjis)
            fildCont = dtCsv.Columns.Count
            ' 54 is the last column index written, matching the 55 header names; the column order
            ' of the SELECT must stay aligned with the header.
            reccount = 54
            '見出し
            csvstr = String.Empty

            ' The header is tab-separated despite the CSV naming, and each name corresponds by
            ' position to SELECT columns 0 to 54.
            csvstr += "Key_No"
            csvstr += vbTab
            csvstr += "Qty"
            csvstr += vbTab
            csvstr += "BarCode"
            csvstr += vbTab
            csvstr += "SizeA"
            csvstr += vbTab
            csvstr += "SizeA-2"
            csvstr += vbTab
            csvstr += "SizeB"
            csvstr += vbTab
            csvstr += "SizeB-2"
            csvstr += vbTab
            csvstr += "SizeC"
            csvstr += vbTab
            csvstr += "SizeC-2"
            csvstr += vbTab
            csvstr += "SizeD"
            csvstr += vbTab
            csvstr += "SizeD-2"
            csvstr += vbTab
            csvstr += "SizeE"
            csvstr += vbTab
            csvstr += "SizeE-2"
            csvstr += vbTab
            csvstr += "SizeF"
            csvstr += vbTab
            csvstr += "SizeF-2"
            csvstr += vbTab
            csvstr += "Col_Name1-1"
            csvstr += vbTab
            csvstr += "Col_Name1-2"
            csvstr += vbTab
            csvstr += "Col_Code1"
            csvstr += vbTab
            csvstr += "Col_Name2-1"
            csvstr += vbTab
            csvstr += "Col_Name2-2"
            csvstr += vbTab
            csvstr += "Col_Code2"
            csvstr += vbTab
            csvstr += "Col_Name3-1"
            csvstr += vbTab
            csvstr += "Col_Name3-2"
            csvstr += vbTab
            csvstr += "Col_Code3"
            csvstr += vbTab
            csvstr += "Col_Name4-1"
            csvstr += vbTab
            csvstr += "Col_Name4-2"
            csvstr += vbTab
            csvstr += "Col_Code4"
            csvstr += vbTab
            csvstr += "A_1"
            csvstr += vbTab
            csvstr += "A_2"
            csvstr += vbTab
            csvstr += "A_3"
            csvstr += vbTab
            csvstr += "A_4"
            csvstr += vbTab
            csvstr += "B_1"
            csvstr += vbTab
            csvstr += "B_2"
            csvstr += vbTab
            csvstr += "B_3"
            csvstr += vbTab
            csvstr += "B_4"
            csvstr += vbTab
            csvstr += "C_1"
            csvstr += vbTab
            csvstr += "C_2"
            csvstr += vbTab
            csvstr += "C_3"
            csvstr += vbTab
            csvstr += "C_4"
            csvstr += vbTab
            csvstr += "D_1"
            csvstr += vbTab
            csvstr += "D_2"
            csvstr += vbTab
            csvstr += "D_3"
            csvstr += vbTab
            csvstr += "D_4"
            csvstr += vbTab
            csvstr += "E_1"
            csvstr += vbTab
            csvstr += "E_2"
            csvstr += vbTab
            csvstr += "E_3"
            csvstr += vbTab
            csvstr += "E_4"
            csvstr += vbTab
            csvstr += "F_1"
            csvstr += vbTab
            csvstr += "F_2"
            csvstr += vbTab
            csvstr += "F_3"
            csvstr += vbTab
            csvstr += "F_4"
            csvstr += vbTab
            csvstr += "PCS"
            csvstr += vbTab
            csvstr += "SETS"
            csvstr += vbTab
            csvstr += "Maker_name"
            csvstr += vbTab
            csvstr += "Phone"

            ' The header is terminated with CRLF, the same as every record line.
            ReVdr.Write(csvstr)
            ReVdr.Write(vbCrLf)

            '明細
            For itemCount = 0 To dtCsv.Rows.Count - 1
                '1レコード分取得
                dr = dtCsv.Rows(itemCount)
                '各フィールド書き込み
                For field = 0 To dtCsv.Columns.Count - 1
                    ' A null cell becomes an empty string here, because DBNull.ToString returns
                    ' "".
                    getData = dr.Item(field).ToString

                    Select Case field
                        ' 27 to 50 are the quantity cells and 51 is the total; each one may be
                        ' replaced by a single space when it is zero.
                        Case 27 To 51
                            '数量区間のとき
                            dSuuryou = CType(clsUtil.nz(getData, 0), Decimal)

                            ' These are reset for every cell so that the total (field 51), which
                            ' sets none of them, cannot reuse codes left over from a previous
                            ' cell.
                            strticket1 = String.Empty
                            strColor = String.Empty
                            strSize = String.Empty

                            ' The mapping is field = 27 + (size − 1) × 4 + (colour − 1). For
                            ' example, field 33 gives 6, so size 6 \ 4 + 1 = 2 (column 56 and 62)
                            ' and colour 6 Mod 4 + 1 = 3 (column 69). Note that strSize receives
                            ' the colour code.
                            If field = 27 Then
                                strticket1 = dr.Item(55).ToString() 'Sサイズコード1
                                strColor = dr.Item(61).ToString() 'Sサイズコード1A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 28 Then
                                strticket1 = dr.Item(55).ToString() 'Sサイズコード1
                                strColor = dr.Item(61).ToString() 'Sサイズコード1A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 29 Then
                                strticket1 = dr.Item(55).ToString() 'Sサイズコード1
                                strColor = dr.Item(61).ToString() 'Sサイズコード1A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 30 Then
                                strticket1 = dr.Item(55).ToString() 'Sサイズコード1
                                strColor = dr.Item(61).ToString() 'Sサイズコード1A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            If field = 31 Then
                                strticket1 = dr.Item(56).ToString() 'Sサイズコード2
                                strColor = dr.Item(62).ToString() 'Sサイズコード2A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 32 Then
                                strticket1 = dr.Item(56).ToString() 'Sサイズコード2
                                strColor = dr.Item(62).ToString() 'Sサイズコード2A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 33 Then
                                strticket1 = dr.Item(56).ToString() 'Sサイズコード2
                                strColor = dr.Item(62).ToString() 'Sサイズコード2A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 34 Then
                                strticket1 = dr.Item(56).ToString() 'Sサイズコード2
                                strColor = dr.Item(62).ToString() 'Sサイズコード2A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            If field = 35 Then
                                strticket1 = dr.Item(57).ToString() 'Sサイズコード3
                                strColor = dr.Item(63).ToString() 'Sサイズコード3A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 36 Then
                                strticket1 = dr.Item(57).ToString() 'Sサイズコード3
                                strColor = dr.Item(63).ToString() 'Sサイズコード3A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 37 Then
                                strticket1 = dr.Item(57).ToString() 'Sサイズコード3
                                strColor = dr.Item(63).ToString() 'Sサイズコード3A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 38 Then
                                strticket1 = dr.Item(57).ToString() 'Sサイズコード3
                                strColor = dr.Item(63).ToString() 'Sサイズコード3A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            If field = 39 Then
                                strticket1 = dr.Item(58).ToString() 'Sサイズコード4
                                strColor = dr.Item(64).ToString() 'Sサイズコード4A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 40 Then
                                strticket1 = dr.Item(58).ToString() 'Sサイズコード4
                                strColor = dr.Item(64).ToString() 'Sサイズコード4A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 41 Then
                                strticket1 = dr.Item(58).ToString() 'Sサイズコード4
                                strColor = dr.Item(64).ToString() 'Sサイズコード4A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 42 Then
                                strticket1 = dr.Item(58).ToString() 'Sサイズコード4
                                strColor = dr.Item(64).ToString() 'Sサイズコード4A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            If field = 43 Then
                                strticket1 = dr.Item(59).ToString() 'Sサイズコード5
                                strColor = dr.Item(65).ToString() 'Sサイズコード5A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 44 Then
                                strticket1 = dr.Item(59).ToString() 'Sサイズコード5
                                strColor = dr.Item(65).ToString() 'Sサイズコード5A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 45 Then
                                strticket1 = dr.Item(59).ToString() 'Sサイズコード5
                                strColor = dr.Item(65).ToString() 'Sサイズコード5A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 46 Then
                                strticket1 = dr.Item(59).ToString() 'Sサイズコード5
                                strColor = dr.Item(65).ToString() 'Sサイズコード5A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            If field = 47 Then
                                strticket1 = dr.Item(60).ToString() 'Sサイズコード6
                                strColor = dr.Item(66).ToString() 'Sサイズコード6A
                                strSize = dr.Item(67).ToString() 'S色コード元値1
                            End If
                            If field = 48 Then
                                strticket1 = dr.Item(60).ToString() 'Sサイズコード6
                                strColor = dr.Item(66).ToString() 'Sサイズコード6A
                                strSize = dr.Item(68).ToString() 'S色コード元値2
                            End If
                            If field = 49 Then
                                strticket1 = dr.Item(60).ToString() 'Sサイズコード6
                                strColor = dr.Item(66).ToString() 'Sサイズコード6A
                                strSize = dr.Item(69).ToString() 'S色コード元値3
                            End If
                            If field = 50 Then
                                strticket1 = dr.Item(60).ToString() 'Sサイズコード6
                                strColor = dr.Item(66).ToString() 'Sサイズコード6A
                                strSize = dr.Item(70).ToString() 'S色コード元値4
                            End If
                            ' The total is blanked whenever it is 0, regardless of the size or
                            ' colour codes.
                            If field = 51 Then
                                If dSuuryou = 0 Then
                                    getData = " "
                                End If
                            Else
                                ' Passes the raw size code and raw colour code. A zero quantity
                                ' becomes a blank only when the size is 'XX' and the colour is
                                ' 'X'; otherwise 0 is written as "0".
                                getData = Me_MakeCSVAsotoValueString(dSuuryou, strticket1, strSize)
                            End If
                    End Select

                    ' Fields above 54 are read but never written.
                    If field <= reccount Then '出力フィールド
                        ' A tab is written before every field except the first, so no line starts
                        ' or ends with a separator.
                        If field = 0 Then

                        Else
                            Call ReVdr.Write(ControlChars.Tab)
                        End If
                        Call ReVdr.Write(getData)
                    End If
                Next
                ' Each record ends with CRLF.
                ReVdr.Write(vbCrLf)
            Next
            ' The writer is closed before returning True so the file is flushed; the Finally block
            ' calls Close again on the same writer.
            ReVdr.Close()
            Return True
        Catch ex As Exception
            ' After the message, control runs off the end of the function, so the caller receives
            ' False.
            MessageManager.ErrorMsg(ex.Message)
        Finally
            If ReVdr IsNot Nothing Then
                ReVdr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Formats one grid quantity with Decimal.ToString. The result is a single space only when the
    ''' value is 0, sizeCode is exactly "XX" and ColorCode is exactly "X". For example, (0, "XX",
    ''' "X") gives " ", (0, "01", "X") gives "0", and (3, "XX", "X") gives "3".
    ''' </summary>
    Private Function Me_MakeCSVAsotoValueString(ByVal value As Decimal, ByVal sizeCode As String, ByVal ColorCode As String) As String
        Dim ret As String = String.Empty

        ret = value.ToString

        ' The comparisons are exact and case-sensitive, so "xx" or a code with surrounding spaces
        ' does not count as the placeholder.
        If sizeCode = "XX" And ColorCode = "X" Then
            If value = 0 Then
                ret = " "
            End If
        End If

        Return (ret)

    End Function

    ''' <summary>
    ''' Builds a file name in the form symbol-number-suffix, with no extension. The symbol comes
    ''' from dsp_CsvKigo, and the suffix is chosen by datakbn.
    ''' </summary>
    Private Function Me_FileName(ByVal datakbn As Integer, ByVal refNo As String) As String
        Dim strFileName As String = String.Empty
        Dim kanriNumber As String = String.Empty
        ' Only "SU" or "su" exactly take refNo as the number; any other casing or symbol uses the
        ' zero-padded planned number from the form.
        Select Case dsp_CsvKigo.OutValue
            Case "SU", "su"
                kanriNumber = refNo
            Case Else
                ' An empty or null value becomes 0. The number is padded to seven digits, so 123
                ' becomes "0000123", while a longer number is kept whole rather than cut.
                kanriNumber = CType(clsUtil.nz(dspYoteiKanriNo.OutValue, 0), Integer).ToString("0").PadLeft(7, "0")
        End Select

        ' For example, symbol "AB", number "0000123" and datakbn 1 give "AB-0000123-nmy_tN". A
        ' datakbn outside 0 to 2 returns an empty string.
        Select Case datakbn
            Case 0
                strFileName += dsp_CsvKigo.OutValue
                strFileName += "-"
                strFileName += kanriNumber
                strFileName += "-nmy_asN"
            Case 1
                strFileName += dsp_CsvKigo.OutValue
                strFileName += "-"
                strFileName += kanriNumber
                strFileName += "-nmy_tN"
            Case 2
                strFileName += dsp_CsvKigo.OutValue
                strFileName += "-"
                strFileName += kanriNumber
                strFileName += "-nmy_sN"
        End Select

        Return strFileName
    End Function

    ''' <summary>
    ''' Returns the field unchanged unless NeedEncloseDoubleQuotes says it needs quoting, in which
    ''' case it returns the quoted form.
    ''' </summary>
    Private Function EncloseDoubleQuotesIfNeed(ByVal [field] As String) As String
        If NeedEncloseDoubleQuotes([field]) Then
            Return EncloseDoubleQuotes([field])
        End If
        Return [field]
    End Function

    ''' <summary>
    ''' Each embedded double quote is doubled and the whole field is then wrapped in quotes; for
    ''' example, a"b becomes "a""b".
    ''' </summary>
    Private Function EncloseDoubleQuotes(ByVal [field] As String) As String
        If [field].IndexOf(""""c) > -1 Then
            [field] = [field].Replace("""", """""")
        End If
        Return """" & [field] & """"
    End Function

    ''' <summary>
    ''' A field needs quoting if it contains a double quote, comma, CR or LF, or if it starts or
    ''' ends with a space or a tab. An empty string matches none of these and is returned bare.
    ''' </summary>
    Private Function NeedEncloseDoubleQuotes(ByVal [field] As String) As Boolean
        Return [field].IndexOf(""""c) > -1 OrElse _
            [field].IndexOf(","c) > -1 OrElse _
            [field].IndexOf(ControlChars.Cr) > -1 OrElse _
            [field].IndexOf(ControlChars.Lf) > -1 OrElse _
            [field].StartsWith(" ") OrElse _
            [field].StartsWith(vbTab) OrElse _
            [field].EndsWith(" ") OrElse _
            [field].EndsWith(vbTab)
    End Function

    Private Function UnkoSyoreikin(ByVal dTarget As Decimal) As Decimal

    End Function

End Class
