' Builds a printed list from the rows the user ticked in the on-screen grid. Me_Report_Honsya
' copies the ticked rows into spdPrint_Sheet1, one column to the left, and sorts them. It then
' walks them in order, calling Me_Report_Honsya_Header to open a report page when one is needed
' and Me_Report_Honsya_Detail to write each row into the template. The three methods share a
' running template-row counter, passed ByRef as iShtCnt/dtlCnt, from which each row offset is
' derived as counter - 1. They also share a flag that makes Detail write a customer heading and a
' column-label row before the data row.
Imports CommonForm
Imports MyInfo
Imports FarPoint.Win
Imports AdvanceSoftware.VBReport7
Imports MyPrintMaster
Partial Public Class MSE201
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' Column order of spdSheet, with the tick box at 0; in spdPrint_Sheet1 every column sits one
    ''' index lower because the tick column is dropped when copying.
    ''' </summary>
    Enum SpdCol
        '画面項目
        BtnCheck = 0
        HachuYmd
        DataKbn
        FileName
        IndexNo
        RefNo
        InvoiceNo
        StyleNo
        Nohinsaki
        KiboNoki
        HonsyaTkCode
        Suryo
        KazeiKbn
        UriTanka
        IriTanka
        HachuKanriNo
        HachuGyo
        TorihikiKbn
        HinmeiSentoString
        HonsyaTkName
    End Enum

#Region "帳票出力"

    ''' <summary>
    ''' Returns the number of ticked rows (0 when none are ticked), or -999 after showing the error
    ''' message if anything throws.
    ''' </summary>
    Private Function Me_Report_Honsya() As Integer

        '変数定義
        Dim strSql As New System.Text.StringBuilder
        ' Starting above 1000 makes the first Header call treat the page as full, so it opens the
        ' first page and resets the counter to 1.
        Dim iShtCnt As Integer = 5000
        ' While True, the next detail write is preceded by a customer heading and a column-label
        ' row.
        Dim bKKey As Boolean = True
        Dim tmpCy As Integer = 0
        Dim Spd_Syanai_temp As Decimal = 0
        Dim tmpStr As String = String.Empty

        Dim iCnt As Integer
        Me_Report_Honsya = 0
        Try

            iCnt = 0
            '帳票用変数の初期化
            Me.spdPrint_Sheet1.RowCount = 0

            ' The first pass only counts ticked rows, so the print grid can be sized before the
            ' copy.
            For r As Integer = 0 To Me.spdSheet.RowCount - 1
                ' The tick state is compared as text, so a null cell counts as unticked.
                If MyUtility.clsUtil.nz(Me.spdSheet.Cells(r, SpdCol.BtnCheck).Value, "").ToString = "True" Then
                    iCnt = iCnt + 1
                End If
            Next

            Me.spdPrint_Sheet1.RowCount = iCnt
            ' z is the next print row; it advances only for ticked rows, which keeps the copied
            ' rows contiguous.
            Dim z As Integer = -1

            For i As Integer = 0 To Me.spdSheet.RowCount - 1

                If MyUtility.clsUtil.nz(Me.spdSheet.Cells(i, SpdCol.BtnCheck).Value, "").ToString = "True" Then
                    z += 1
                    For k As Integer = 0 To Me.spdSheet.ColumnCount - 1
                        ' Column 0 is skipped and every other column k lands in k-1; Tag is copied
                        ' along with Value because Detail reads the quantity from Tag.
                        If k <> 0 Then
                            Me.spdPrint_Sheet1.Cells(z, k - 1).Tag = MyUtility.clsUtil.nz(Me.spdSheet.Cells(i, k).Tag, "")
                            Me.spdPrint_Sheet1.Cells(z, k - 1).Value = MyUtility.clsUtil.nz(Me.spdSheet.Cells(i, k).Value, "")
                        End If
                    Next
                End If

            Next
            ' The keys are enum values used on the shifted print grid without the -1 offset, so
            ' they select the columns holding HonsyaTkCode, KazeiKbn and IndexNo, in that
            ' priority, all ascending.
            Dim sorts(2) As FarPoint.Win.Spread.SortInfo
            'ソートキーセット
            sorts(0) = New FarPoint.Win.Spread.SortInfo(SpdCol.KiboNoki, True)
            sorts(1) = New FarPoint.Win.Spread.SortInfo(SpdCol.Suryo, True)
            sorts(2) = New FarPoint.Win.Spread.SortInfo(SpdCol.FileName, True)
            Me.spdPrint_Sheet1.SortRows(0, Me.spdPrint_Sheet1.RowCount, sorts)

            ' ソート比較用
            Dim tmp_StrStyleNo As String = String.Empty
            ' These hold the previous row's key values, read from the same shifted columns as the
            ' sort keys, so a change is detected against the row just written.
            Dim tmp_StrKibo As String = String.Empty
            Dim tmp_StrIndex As String = String.Empty

            For i As Integer = 0 To Me.spdPrint_Sheet1.RowCount - 1
                ' Header runs before the break checks, so a page break is decided on the counter
                ' as the previous row left it.
                Me_Report_Honsya_Header(tmpCy, iShtCnt, bKKey, i)

                ' A change in the first key starts a new customer group: all keys are reloaded,
                ' the heading flag is raised and one blank template row is skipped.
                If tmp_StrStyleNo = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.KiboNoki).Value, "").ToString Then
                    '' 同じなら ブレーク処理を考慮しない

                Else
                    tmp_StrStyleNo = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.KiboNoki).Value, "").ToString
                    tmp_StrKibo = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.Suryo).Value, "").ToString
                    tmp_StrIndex = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.FileName).Value, "").ToString
                    bKKey = True '2014/01/28 追加
                    iShtCnt = iShtCnt + 1
                    tmpCy = (iShtCnt - 1) * 1
                End If

                ' Within a group, a change of the second or third key only skips one blank row;
                ' right after a group change this check always matches because the keys were just
                ' reloaded.
                If (tmp_StrKibo = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.Suryo).Value, "").ToString) And
                    (tmp_StrIndex = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.FileName).Value, "").ToString) Then
                    ' 同じ場合 ブレーク処理を考慮しない
                Else
                    tmp_StrKibo = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.Suryo).Value, "").ToString
                    tmp_StrIndex = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(i, SpdCol.FileName).Value, "").ToString
                    iShtCnt = iShtCnt + 1
                    tmpCy = (iShtCnt - 1) * 1
                End If

                ' Detail advances iShtCnt past any heading and label rows it writes, while tmpCy
                ' goes in ByVal and stays unchanged here.
                Me_Report_Honsya_Detail(iShtCnt, tmpCy, bKKey, i)

                ' Trace: first row, counter 5000 → Header resets it to 1 → the key change makes it
                ' 2 → Detail puts the heading at offset 1, labels at 2 and data at 3, leaving 4,
                ' and this line makes it 5. A next row with equal keys writes at offset 4; one
                ' with a new second key writes at 5, leaving 4 blank.
                iShtCnt = iShtCnt + 1
                bKKey = False

            Next

            Me_Report_Honsya = iCnt

        Catch ex As Exception
            MyMessage.MessageManager.ErrorMsg(ex.Message)
            Return -999

        End Try

    End Function

    ''' <summary>
    ''' Sets tmpCy to dtlCnt - 1. Once the counter reaches 1001 the page counts as full: the counter
    ''' restarts at 1, the offset at 0, and the flag is raised so Detail repeats the customer
    ''' heading on the new page.
    ''' </summary>
    Private Sub Me_Report_Honsya_Header(ByRef tmpCy As Integer, ByRef dtlCnt As Integer, ByRef bKKey As Boolean, ByVal iRow As Integer)

        tmpCy = (dtlCnt - 1) * 1
        If dtlCnt >= 1000 + 1 Then
            bKKey = True
            dtlCnt = 1
            tmpCy = 0
        End If

        ' Only a reset reaches this here, because the loop clears the flag after every row and
        ' raises it for a group change only after this call. Repeat(1) adds a template page whose
        ' header cells get the start date and the login name.
        If bKKey Then
            Me.repCtrl.Page.Repeat(1)
            ' EXCELテンプレートに初期値セット=初期値をセットした状態で印刷プレビューは開く（ Preview=1 ）
            Me.repCtrl.Cell("**売上日", 0, 0).Value = Me.dte_SyoriYmdStart.Text.ToString
            Me.repCtrl.Cell("**担当者", 0, 0).Value = Me.UserInfo.LoginNM

        End If

    End Sub

    ''' <summary>
    ''' Writes one data row at offset tmpCy; when bkKey is set, it first writes a merged customer
    ''' heading and a boxed label row, moving dtlCnt and tmpCy down one row for each.
    ''' </summary>
    Private Sub Me_Report_Honsya_Detail(ByRef dtlCnt As Integer, ByVal tmpCy As Integer, ByVal bkKey As Boolean, ByVal iRow As Integer)

        '   変数定義 
        Dim Spd_Syanai As Decimal = 0
        Dim tmpStr As String = String.Empty
        ' Adding -1 maps each enum value onto the print grid, whose columns are one lower than the
        ' screen grid's.
        Dim starRule As Integer = -1 ''2014/03/25 追加
        If bkKey Then
            ' The heading row is blanked first so nothing else in the template shows beside the
            ' customer name.
            Me.repCtrl.Cell("**課税", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**品名１", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**品名２", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**数量", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**売単価", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**INDEX", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**発注番号", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**納品先", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**入り値", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**備考", 0, tmpCy).Value = String.Empty
            Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Value = String.Empty

            Me.repCtrl.Cell("**品名１", 0, tmpCy).Value = "受注先 " & MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.HonsyaTkName + starRule).Value, "").ToString

            Dim tmpColor As System.Drawing.Color = System.Drawing.Color.LightGray
            ' The heading spans columns B to L of sheet row tmpCy + 4, so offset 1 gives B5:L5 and
            ' offset 0 is sheet row 4; merging is turned off and then on for that range.
            tmpStr = "B" & (tmpCy + 4).ToString & ":" & "L" & (tmpCy + 4).ToString
            Me.repCtrl.Cell(tmpStr).Attr.MergeCells = False
            Me.repCtrl.Cell(tmpStr).Attr.MergeCells = True
            Me.repCtrl.Cell(tmpStr).Attr.HorizontalAlignment = CType(21, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell(tmpStr).Attr.FontPoint = 12
            ' The column-label row goes one template row below the heading.
            dtlCnt += 1
            tmpCy = (dtlCnt - 1) * 1


            Me.repCtrl.Cell("**課税", 0, tmpCy).Value = ""
            Me.repCtrl.Cell("**品名１", 0, tmpCy).Value = ""
            Me.repCtrl.Cell("**品名２", 0, tmpCy).Value = "品名"
            Me.repCtrl.Cell("**数量", 0, tmpCy).Value = "数量"
            Me.repCtrl.Cell("**売単価", 0, tmpCy).Value = "売単価"
            Me.repCtrl.Cell("**INDEX", 0, tmpCy).Value = "INDEX №"
            Me.repCtrl.Cell("**発注番号", 0, tmpCy).Value = "発注№"
            Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Value = "INVOICE №"
            Me.repCtrl.Cell("**納品先", 0, tmpCy).Value = "納品先"

            Me.repCtrl.Cell("**入り値", 0, tmpCy).Value = "入り値"
            Me.repCtrl.Cell("**備考", 0, tmpCy).Value = "備考"
            Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Value = "得意先コード"

            Me.repCtrl.Cell("**課税", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**品名１", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**品名２", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**数量", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**売単価", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**INDEX", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**発注番号", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**納品先", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**入り値", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**備考", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)
            Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Attr.HorizontalAlignment = CType(22, AdvanceSoftware.VBReport7.HorizontalAlignment)


            Me.repCtrl.Cell("**課税", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**品名１", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**品名２", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**数量", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**売単価", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**INDEX", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**発注番号", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**納品先", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**入り値", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**備考", 0, tmpCy).Attr.Box()
            Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Attr.Box()

            ' The data row goes directly below the label row.
            dtlCnt += 1
            tmpCy = (dtlCnt - 1) * 1
        End If


        Me.repCtrl.Cell("**課税", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.KazeiKbn + starRule).Value, "").ToString
        Me.repCtrl.Cell("**品名１", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.HinmeiSentoString + starRule).Value, "").ToString
        Me.repCtrl.Cell("**品名２", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.StyleNo + starRule).Value, "").ToString
        ' The quantity is read from Tag, not Value, as carried over by Me_Report_Honsya.
        Me.repCtrl.Cell("**数量", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.Suryo + starRule).Tag, "").ToString
        Me.repCtrl.Cell("**売単価", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.UriTanka + starRule).Value, "").ToString
        Me.repCtrl.Cell("**INDEX", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.IndexNo + starRule).Value, "").ToString
        Me.repCtrl.Cell("**発注番号", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.RefNo + starRule).Value, "").ToString
        Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.InvoiceNo + starRule).Value, "").ToString

        '---------------------------------
        '   納品先
        '---------------------------------
        tmpStr = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.Nohinsaki + starRule).Value, "").ToString
        ' The delivery place and the KiboNoki value are joined by one space, so when both are
        ' empty the cell holds a lone space.
        tmpStr = tmpStr & " " & MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.KiboNoki + starRule).Value, "").ToString   '''  納期

        Me.repCtrl.Cell("**納品先", 0, tmpCy).Value = tmpStr

        Me.repCtrl.Cell("**入り値", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.IriTanka + starRule).Value, "").ToString
        ' The remarks cell is always left blank on data rows.
        Me.repCtrl.Cell("**備考", 0, tmpCy).Value = String.Empty
        Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Value = MyUtility.clsUtil.nz(Me.spdPrint_Sheet1.Cells(iRow, SpdCol.HonsyaTkCode + starRule).Value, "").ToString

        ' Every data cell gets a box border, matching the label row.
        Me.repCtrl.Cell("**課税", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**品名１", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**品名２", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**数量", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**売単価", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**INDEX", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**発注番号", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**INVOICE", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**納品先", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**入り値", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**備考", 0, tmpCy).Attr.Box()
        Me.repCtrl.Cell("**得意先コード", 0, tmpCy).Attr.Box()


    End Sub

#End Region

End Class
