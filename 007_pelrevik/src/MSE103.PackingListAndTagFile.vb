' Builds a paged packing-list report and writes a tab-separated price-tag file, both for one
' order-management number. Me_Report_Packing runs the packing query and, for each row, calls the
' header helper and then the detail helper. Along the way it sums the quantity, keeps the last
' INDEX number and collects the distinct detail file names, which the footer writes at the end.
' The helpers share the page position through the ByRef tmpCy, dtlCnt and bKKey, so for each row
' the header must run before the detail. Me_MakeCSVNefuda reads this month's counter from
' T_YYYYMM, numbers each output line from it, and then saves the advanced counter back.
Partial Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' Returns the number of rows printed, 0 when the query finds nothing, or -999 after showing
    ''' the error message when an exception occurs.
    ''' </summary>
    Private Function Me_Report_Packing(ByVal plngHacchuKanriNo As Long) As Integer
        Dim bKKey As Boolean
        Dim dt As DataTable
        Dim dtlCnt As Integer
        Dim total As Decimal
        Dim totalCarton As Decimal
        Dim fileCnt As Integer
        Dim oldDataKbn As Integer
        Dim fileNames() As String
        Dim fileName As String
        Dim indexNo As String
        Dim sb As New System.Text.StringBuilder

        ' Starting at 100 makes the first header call reach its 22 threshold, so a page is always
        ' opened before the first detail line is written.
        dtlCnt = 100
        bKKey = True
        Dim tmpCy As Integer = 0
        totalCarton = 0
        total = 0
        indexNo = String.Empty
        fileName = String.Empty
        oldDataKbn = -1
        fileCnt = 0
        ' fileNames is used from index 1; slot 0 stays empty, so fileCnt is both the count and the
        ' last index.
        ReDim fileNames(fileCnt)
        totalCarton = 1

        Dim bAdd As Boolean

        Try
            sb = Me_DataSqlForPacking(plngHacchuKanriNo)
            dt = MySqlDB.SqlDB.SqlSelect(sb.ToString())

            If dt.Rows.Count = 0 Then
                Return 0
            End If

            For rowIdx As Integer = 0 To dt.Rows.Count - 1
                Dim dtRow As DataRow = dt.Rows(rowIdx)

                ' Page breaks come first: once dtlCnt reaches 22, the header opens a new page and
                ' resets the row offset before this row is placed.
                Me_Report_Packing_Header(tmpCy, dtlCnt, bKKey, dtRow)

                ' bKKey is true here only when the data kind differs from the previous row, so the
                ' goods name prints on the first line of each kind. A page break alone leaves
                ' bKKey false, because the header has already cleared it.
                If oldDataKbn <> CInt(MyUtility.clsUtil.nz(dtRow("データ区分"), 0)) Then
                    bKKey = True
                    oldDataKbn = CInt(MyUtility.clsUtil.nz(dtRow("データ区分"), 0))
                End If

                Me_Report_Packing_Detail(tmpCy, bKKey, dtRow)

                dtlCnt += 1
                bKKey = False
                total += CDec(MyUtility.clsUtil.nz(dtRow("計算数量"), 0))
                ' Only the last row's INDEX number survives to the footer.
                indexNo = MyUtility.clsUtil.nz(dtRow("ＩＮＤＥＸＮｏ"), "").ToString()

                ' A linear search keeps each detail file name once. For example, names A, B, A end
                ' up as fileNames(1)=A and fileNames(2)=B.
                bAdd = True
                If fileCnt > 0 Then
                    For fileIdx As Integer = 1 To fileCnt
                        If fileNames(fileIdx) = MyUtility.clsUtil.nz(dtRow("明細ファイル名"), "").ToString() Then
                            bAdd = False
                            Exit For
                        End If
                    Next
                End If
                If bAdd Then
                    fileCnt += 1
                    ReDim Preserve fileNames(fileCnt)
                    fileNames(fileCnt) = MyUtility.clsUtil.nz(dtRow("明細ファイル名"), "").ToString()
                End If
            Next

            If dt.Rows.Count > 0 Then
                ' tmpCy is recomputed as the last used row offset; the footer itself writes only
                ' to row-0 cells.
                tmpCy = (dtlCnt - 1) * 1
                fileName = String.Empty
                If fileCnt > 0 Then
                    For fileIdx As Integer = 1 To fileCnt
                        ' Joins the names with " / ", for example A and B become "A / B".
                        If fileName.Length <> 0 Then
                            fileName &= " / "
                        End If
                        fileName &= fileNames(fileIdx)
                    Next
                End If
                Me_Report_Packing_Footer(tmpCy, totalCarton, total, indexNo, fileName, plngHacchuKanriNo)
            End If

            Return dt.Rows.Count

        Catch ex As Exception
            MyMessage.MessageManager.ErrorMsg(ex.Message)
            Return -999
        End Try
    End Function

    Private Sub Me_Report_Packing_Header(ByRef tmpCy As Integer, ByRef dtlCnt As Integer, ByRef bKKey As Boolean, ByVal dtRow As DataRow)
        ' The row offset is dtlCnt - 1. A page therefore holds offsets 0 to 20 (dtlCnt 1 to 21),
        ' and when dtlCnt reaches 22 the next row starts a new page.
        tmpCy = (dtlCnt - 1) * 1

        If dtlCnt >= 22 Then
            bKKey = True
            dtlCnt = 1
            tmpCy = 0
        End If

        If bKKey Then
            bKKey = False
            ' Each new page blanks INDEXNO and FILENAME; the footer fills them once after all rows
            ' are placed.
            repCtrl.Page.Repeat(1)
            repCtrl.Cell("**INDEXNO", 0, 0).Value = String.Empty
            repCtrl.Cell("**FILENAME", 0, 0).Value = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Writes one detail line at row offset tmpCy. The goods label depends on the data kind, 0, 1
    ''' or 2, and any other kind leaves that cell untouched. The label is blanked unless bkKey marks
    ''' the first line of a kind.
    ''' </summary>
    Private Sub Me_Report_Packing_Detail(ByVal tmpCy As Integer, ByVal bkKey As Boolean, ByVal dtRow As DataRow)
        repCtrl.Cell("**NO", 0, tmpCy).Value = String.Empty

        Select Case CDec(MyUtility.clsUtil.nz(dtRow("データ区分"), 0))
            Case 0
                repCtrl.Cell("**GOODS", 0, tmpCy).Value = "HARUKAYA ASOTO SEAL"
            Case 1
                repCtrl.Cell("**GOODS", 0, tmpCy).Value = "HARUKAYA PRICE TAG"
            Case 2
                repCtrl.Cell("**GOODS", 0, tmpCy).Value = "HARUKAYA PRICE SEAL"
        End Select

        If Not bkKey Then
            repCtrl.Cell("**GOODS", 0, tmpCy).Value = String.Empty
        End If

        ' Kind 0 shows the maker code; kinds 1 and 2 show the item number.
        Select Case CDec(MyUtility.clsUtil.nz(dtRow("データ区分"), 0))
            Case 0
                repCtrl.Cell("**CODE", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("ＭａｋｅｒＣＤ"), "").ToString().Trim()
            Case 1, 2
                repCtrl.Cell("**CODE", 0, tmpCy).Value = MyUtility.clsUtil.nz(dtRow("品番"), "").ToString().Trim()
        End Select

        ' With the "#,#" format 1234 becomes "1,234" and a zero quantity becomes an empty string.
        repCtrl.Cell("**QUANTITY", 0, tmpCy).Value = CDec(MyUtility.clsUtil.nz(dtRow("計算数量"), 0)).ToString("#,#")
        repCtrl.Cell("**PCS", 0, tmpCy).Value = "PCS"
    End Sub

    Private Sub Me_Report_Packing_Footer(ByVal tmpCy As Integer, ByVal TotalCarton As Decimal, ByVal Total As Decimal, ByVal indexNo As String, ByVal fileName As String, ByVal HachuKanriNo As Long)
        ' The number is right-aligned to 8 characters, for example 1234 becomes " No:    1234".
        repCtrl.Cell("**KANRINO", 0, 0).Value = " No:" & HachuKanriNo.ToString().PadLeft(8, " "c)
        repCtrl.Cell("**TOTALQTY", 0, 0).Value = Total.ToString("#,#")
        repCtrl.Cell("**TOTALPCS", 0, 0).Value = "PCS"
        repCtrl.Cell("**INDEXNO", 0, 0).Value = indexNo
        repCtrl.Cell("**FILENAME", 0, 0).Value = fileName
    End Sub

    ''' <summary>
    ''' Writes a file named csvfileName into the directory in txt_CsvDir, holding one line for each
    ''' active row with transaction kind 1 and the given data kind for the order. Returns True once
    ''' the file is written and the counter is stored, and False when there are no rows or the
    ''' update hits a lock.
    ''' </summary>
    Private Function Me_MakeCSVNefuda(ByVal plngHacchuKanriNo As Long, ByVal csvfileName As String, ByVal DataKbnLabelOrSeal As Integer) As Boolean
        Dim bInsert As Boolean
        Dim cmd As MySqlDB.SqlserCommand
        Dim dt As DataTable
        Dim tax As Decimal
        Dim wkValue As Decimal
        Dim counter As Integer
        Dim sb As System.Text.StringBuilder
        Dim enc As System.Text.Encoding
        Dim csvDir As String
        Dim line As String
        Dim sw As System.IO.StreamWriter = Nothing
        Dim keyNo As String

        Try
            wkValue = 0
            tax = 0
            sb = New System.Text.StringBuilder
            cmd = MySqlDB.SqlDB.GetCommand()
            counter = 0
            bInsert = False

            sb.Length = 0
            sb.Append(" SELECT ")
            sb.Append("     カウンタ  ")
            sb.Append(" FROM   ")
            sb.Append("     T_YYYYMM  ")
            sb.Append(" WHERE 1 = 1 ")
            sb.Append(" AND   COALESCE(削除区分,0) = " & 0.ToString())
            ' The month key is the current year and month as a yyyyMM integer. The update below
            ' uses the same key.
            sb.Append(" AND   COALESCE(年月,0)     = " & CInt(Now.ToString("yyyyMM")).ToString())
            dt = MySqlDB.SqlDB.SqlSelect(sb.ToString())

            ' When this month has no counter row, numbering starts from 0 and a row is inserted
            ' before the update.
            If dt.Rows.Count = 0 Then
                counter = 0
                bInsert = True
            Else
                counter = CInt(MyUtility.clsUtil.nz(dt.Rows(0)("カウンタ"), 0))
            End If

            dt.Clear()

            sb.Length = 0
            sb.Append(" SELECT ")
            sb.Append("      'NS00000000' AS KEY_NO ")
            sb.Append("     ,T.計算数量  ")
            sb.Append("     ,T.ＳＫＵコード  ")
            sb.Append("     ,T.ベンダーコード  ")
            sb.Append("     ,T.品番  ")
            sb.Append("     ,T.西松屋売価１  ")
            sb.Append("     ,CONVERT(INT, COALESCE(T.季節区分,'0')) 季節区分  ")
            ' Size, colour and season codes are cut from fixed positions in the SKU code:
            ' characters 3–6 for DIVKID, 10–11 for size and 12 for colour.
            sb.Append("     ,SUBSTRING(T.ＳＫＵコード,3,4)               AS  DIVKID ")
            sb.Append("     ,CONVERT(INT,SUBSTRING(T.ＳＫＵコード,10,2)) AS  サイズコード ")
            sb.Append("     ,CONVERT(INT,SUBSTRING(T.ＳＫＵコード,12,1)) AS  色コード ")
            sb.Append("     ,MM.区分名称                                 AS  色名称 ")
            sb.Append("     ,MK.区分名称                                 AS  季節名称 ")
            sb.Append("     ,MS.値札用サイズ名称                         AS  サイズ名称")
            sb.Append("     ,T.取引区分                                AS  取引区分 ")
            sb.Append("     ,T.管理番号                                AS  管理番号 ")
            sb.Append("     ,T.枝番                                    AS  枝番 ")
            sb.Append("     ,T.発注管理番号                            AS  発注管理番号 ")
            sb.Append(" FROM   ")
            sb.Append("    T_TORIHIKI T  ")
            sb.Append("       LEFT JOIN M_SIZE   MS ON CONVERT(INT,SUBSTRING(T.ＳＫＵコード,10,2))             = MS.サイズコード  ")
            ' The lookup IDs are built by joining text, for example colour digit 3 gives '1010000'
            ' + '3' = 10100003.
            sb.Append("       LEFT JOIN M_MEISYO MM ON CONVERT(INT,'1010000' + SUBSTRING(T.ＳＫＵコード,12,1)) = MM.区分ＩＤコード  ")
            sb.Append("       LEFT JOIN M_MEISYO MK ON CONVERT(INT,'1050000' + CONVERT(VARCHAR, CONVERT(INT, COALESCE(T.季節区分,'0')))) = MK.区分ＩＤコード   ")
            sb.Append(" WHERE 1 = 1 ")
            sb.Append(" AND   COALESCE(T.削除区分,0) = " & 0.ToString())
            sb.Append(" AND   COALESCE(T.取引区分,0) = " & 1.ToString())
            sb.Append(" AND   COALESCE(T.データ区分,0) = " & DataKbnLabelOrSeal.ToString())
            sb.Append(" AND   T.発注管理番号 = " & plngHacchuKanriNo.ToString())
            sb.Append(" ORDER BY  ")
            sb.Append("      T.発注管理番号 ")
            sb.Append("     ,T.ＩＮＤＥＸＮｏ ")
            sb.Append("     ,T.データ区分 ")
            sb.Append("     ,T.取引区分 ")
            sb.Append("     ,T.管理番号 ")
            sb.Append("     ,T.枝番 ")
            dt = MySqlDB.SqlDB.SqlSelect(sb.ToString())

            If dt.Rows.Count = 0 Then
                Return False
            End If

            enc = System.Text.Encoding.GetEncoding("Shift_JIS")

            csvDir = MyUtility.clsUtil.nz(txt_CsvDir.OutValue, "").ToString()
            ' A trailing backslash is added so the file name can be appended directly.
            If csvDir.Substring(csvDir.Length - 1, 1) <> "\" Then
                csvDir &= "\"
            End If

            ' An existing file with the same name is deleted, so each run replaces it.
            If System.IO.File.Exists(csvDir & csvfileName.Trim()) Then System.IO.File.Delete(csvDir & csvfileName.Trim())

            ' The file is written in Shift_JIS and overwritten rather than appended to. Fields are
            ' separated by tabs and lines end with CRLF, starting with the header row below.
            sw = New System.IO.StreamWriter(csvDir & csvfileName.Trim(), False, enc)

            line = String.Empty
            line &= "key_no"
            line &= vbTab
            line &= "qty"
            line &= vbTab
            line &= "size"
            line &= vbTab
            line &= "color1"
            line &= vbTab
            line &= "dhg_id"
            line &= vbTab
            line &= "mk_id"
            line &= vbTab
            line &= "mk_code"
            line &= vbTab
            line &= "div_kid"
            line &= vbTab
            line &= "price1"
            line &= vbTab
            line &= "jan_g"
            line &= vbTab
            line &= "price2"
            sw.Write(line)
            sw.Write(vbCrLf)

            For rowIdx As Integer = 0 To dt.Rows.Count - 1
                Dim dtRow As DataRow = dt.Rows(rowIdx)
                line = String.Empty

                ' Keys continue from the stored counter: "NS" + yyMM + the counter padded to 4
                ' digits, so counter 7 gives NS + yyMM + "0007". PadLeft does not truncate, so
                ' 10000 prints as five digits.
                counter += 1
                keyNo = String.Empty
                keyNo &= "NS"
                keyNo &= Now.ToString("yyMM")
                keyNo &= counter.ToString("0").PadLeft(4, "0"c)
                line &= keyNo

                ' The quantity is halved and passed to ToRoundUp with 0 digits. The "#" format
                ' prints nothing for a zero result.
                wkValue = MyUtility.clsUtil.ToRoundUp(CDec(MyUtility.clsUtil.nz(dtRow("計算数量"), 0)) / 2, 0)
                line &= vbTab
                line &= wkValue.ToString("#")

                line &= vbTab
                ' A size name containing サイズ無 becomes a single space, a numeric name gets "cm"
                ' appended (for example "90" becomes "90cm"), and any other name is copied as is.
                If MyUtility.clsUtil.nz(dtRow("サイズ名称"), "").ToString().IndexOf("サイズ無") >= 0 Then
                    line &= " "
                ElseIf IsNumeric(MyUtility.clsUtil.nz(dtRow("サイズ名称"), "").ToString().Trim()) Then
                    line = line & MyUtility.clsUtil.nz(dtRow("サイズ名称"), "").ToString() & "cm"
                Else
                    line &= MyUtility.clsUtil.nz(dtRow("サイズ名称"), "").ToString()
                End If

                line &= vbTab
                ' Colour code 9 prints a space instead of a colour name.
                If CInt(MyUtility.clsUtil.nz(dtRow("色コード"), 0)) = 9 Then
                    line &= " "
                Else
                    line &= MyUtility.clsUtil.nz(dtRow("色名称"), "").ToString()
                End If

                line &= vbTab
                line &= MyUtility.clsUtil.nz(dtRow("季節名称"), "").ToString()
                line &= vbTab
                line &= MyUtility.clsUtil.nz(dtRow("ベンダーコード"), "").ToString()
                line &= vbTab
                line &= MyUtility.clsUtil.nz(dtRow("品番"), "").ToString()
                line &= vbTab
                line &= MyUtility.clsUtil.nz(dtRow("DIVKID"), "").ToString()

                wkValue = CDec(MyUtility.clsUtil.nz(dtRow("西松屋売価１"), 0))
                ' Tax is computed with today's date as a yyyyMMdd number. The taxed price is
                ' written twice, before and after the SKU code, each time with "#,0" grouping
                ' behind a backslash.
                tax = MyUtility.clsUtil.ComputeTax(wkValue, Me.MySystem.TaxRndKbn, CLng(Now.ToString("yyyyMMdd")))
                line &= vbTab
                line = line & "\" & (wkValue + tax).ToString("#,0")
                line &= vbTab
                line &= MyUtility.clsUtil.nz(dtRow("ＳＫＵコード"), "").ToString()
                line &= vbTab
                line = line & "\" & (wkValue + tax).ToString("#,0")

                sw.Write(line)
                sw.Write(vbCrLf)
            Next

            ' The file is closed before the counter is saved, so the stored counter moves forward
            ' only after every line has been written.
            sw.Close()

            ' The INSERT is queued before the UPDATE, so a new month row exists when the counter
            ' is set. Both run together in cmd.Execute.
            If bInsert Then
                sb.Length = 0
                sb.Append(" INSERT INTO T_YYYYMM (年月) VALUES")
                sb.Append(" (")
                sb.Append("   " & CInt(Now.ToString("yyyyMM")).ToString())
                sb.Append(" )")
                cmd.AddQuery(sb.ToString())
            End If

            sb.Length = 0
            sb.Append(" UPDATE T_YYYYMM")
            sb.Append(" SET")
            sb.Append("     更新端末 = '" & Me.UserInfo.SvMyName.Replace("'", "''") & "'")
            sb.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
            sb.Append("    ,カウンタ = " & counter.ToString())
            sb.Append(" WHERE 1 = 1 ")
            sb.Append(" AND   COALESCE(削除区分,0) = " & 0.ToString())
            sb.Append(" AND   COALESCE(年月,0)     = " & CInt(Now.ToString("yyyyMM")).ToString())
            cmd.AddQuery(sb.ToString())

            ' On a lock the file has already been written, but the counter is not stored.
            If cmd.Execute() = MySqlDB.SqlDB.SqlStatus.SqlLock Then
                MyMessage.MessageManager.LockMsg()
                Return False
            End If

            Return True

        Catch ex As Exception
            ' The writer is closed on an error so the file is not left open.
            If sw IsNot Nothing Then sw.Close()
            MyMessage.MessageManager.ErrorMsg(ex.Message)
        End Try
    End Function

End Class
