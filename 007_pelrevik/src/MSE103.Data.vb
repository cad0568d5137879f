' Clears and fills an order-entry form with an eight-row detail grid, and builds the SQL that
' loads orders. FormClearItem resets the top-level input controls but keeps the partner, staff,
' date and folder fields, then calls FormClearSpread to rebuild the grid. SetControlValue takes a
' result table from the Me_DataSql query. It writes the header fields from its first row and one
' grid row per data row, then calls SetTotal. GetDataPageMove builds an inner query that picks a
' neighbouring order number and passes it to Me_DataSql as a subquery. Me_DataSqlForPacking builds
' a separate grouped query that sums quantities per item.
Imports CommonForm
Imports CommonForm.clsEnum
Imports MyUtility.clsUtil
Imports MySqlDB
Imports CommonControl
Imports FarPoint.Win.Spread.CellType

Partial Public Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' Only the form's direct child controls are visited, so controls inside containers are not
    ''' reset here. Empty Case branches are the fields deliberately kept across records.
    ''' </summary>
    Private Sub FormClearItem()
        Dim vc As Control
        Dim ctlkind As String
        Dim ctlname As String
        Dim exdte As ExDate
        Dim extxt As ExText
        Dim exlbl As ExLabel
        For Each vc In Me.Controls
            ' The type name is upper-cased so it matches the upper-case Case labels whatever its
            ' original casing.
            ctlkind = TypeName(vc).ToUpper.ToString
            Select Case ctlkind
                '入力コントロール
                Case "EXDATE"
                    exdte = vc
                    ctlname = exdte.Name
                    Select Case ctlname
                        ' The order date keeps its value so consecutive entries reuse it.
                        Case "dte_HacchuYmd"
                        Case Else
                            exdte.InValue = String.Empty
                    End Select
                Case "EXTEXT"
                    extxt = vc
                    ctlname = extxt.Name
                    Select Case ctlname
                        '枠外処理
                        Case "txt_AiteKaisya", "txt_AiteTanto"
                        Case "txt_TantoCode"
                        Case "txt_CsvDir"
                        Case Else
                            extxt.InValue() = String.Empty
                    End Select
                Case "EXNUMBER"
                    Dim exnum As ExNumber
                    exnum = vc
                    exnum.InValue = String.Empty
                    '名称、表示コントロール
                Case "EXLABEL"
                    exlbl = vc
                    ctlname = exlbl.Name
                    Select Case ctlname
                        '枠外処理
                        Case "dsp_AiteKaisya", "dsp_AiteTanto"
                        Case "dsp_TantoName"
                        Case Else
                            ' Only labels whose names start with DSP or HID are cleared;
                            ' Substring(0, 3) needs names of at least three characters.
                            If exlbl.Name.Substring(0, 3).ToUpper = "DSP" Then
                                exlbl.InValue = String.Empty
                            End If
                            If exlbl.Name.Substring(0, 3).ToUpper = "HID" Then
                                exlbl.InValue = String.Empty
                            End If

                    End Select
            End Select
        Next
        ' The size-12 notice starts hidden; SetControlValue shows it again when a loaded
        ' assortment row carries flag 1.
        Me.lblSize12.Visible = False
        '新規の場合

        If Me.EditMode = BaseForm.EditModeType.NewDataAppend Then
            Me.dsp_AsotoFileInfo.InValue = "発注管理番号＋_asoto.txt"
            Me.dsp_AsotoSize12FileInfo.InValue = "発注管理番号＋_nefuda.txt"
            Me.dsp_NefudaFileInfo.InValue = "発注管理番号＋_asotosize12.txt"
            Me.dsp_AsotoFileInfo.InValue = String.Empty
            Me.dsp_NefudaFileInfo.InValue = String.Empty
            Me.dsp_AsotoSize12FileInfo.InValue = String.Empty
            ' Only in new-append mode does the planned-number label get the value returned by
            ' SqlGet; the three file-info labels end this block empty.
            Me.dspYoteiKanriNo.InValue = SqlGet.発注書管理番号取得()
        End If
        FormClearSpread()

        ' The cached order data is dropped so later code sees no loaded order.
        Me._HacchuData = Nothing

    End Sub
    ''' <summary>
    ''' Setting RowCount to 0 and then to 8 discards every old value and style, leaving exactly
    ''' eight blank rows to restyle.
    ''' </summary>
    Private Sub FormClearSpread()

        '明細クリア
        spdSheet.RowCount = 0
        spdSheet.RowCount = 8
        Dim ctldte As New FarPoint.Win.Spread.CellType.DateTimeCellType
        ctldte.CalendarShowSurroundingDays = False
        CType(ctldte, EditBaseCellType).AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ctldte.EditorValue = FarPoint.Win.Spread.CellType.DateTimeEditorValue.DateTime
        ctldte.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        ctldte.UserDefinedFormat = "yyyy/MM/dd"
        ctldte.DropDownButton = False

        ' Each row gets height 22 and a 1-based header, so row index 0 shows "1".
        For intR As Integer = 0 To spdSheet.RowCount - 1
            '行の高さ
            spdSheet.Rows(intR).Height = 22
            spdSheet.RowHeader.Cells(intR, 0).Text = (intR + 1).ToString
            spdSheet.Cells(intR, 0).Value = String.Empty '明細データ区分
            spdSheet.Cells(intR, 1).Value = String.Empty '明細データ区分名
            spdSheet.Cells(intR, 2).Value = String.Empty '明細ファイル名
            spdSheet.Cells(intR, 3).Value = String.Empty '明細主な品番
            spdSheet.Cells(intR, 4).Value = String.Empty '明細数量
            spdSheet.Cells(intR, 5).Value = String.Empty '納入先名称
            spdSheet.Cells(intR, 6).Value = String.Empty '明細希望納期
            spdSheet.Cells(intR, 7).Value = String.Empty '明細ホルマリン検査区分
            spdSheet.Cells(intR, 8).Value = String.Empty 'ホルマリン検査有無
            spdSheet.Cells(intR, 9).Value = String.Empty '明細備考

            ' Columns 0, 2, 3, 7 and 9 (kind code, file name, main item number, formalin code,
            ' remarks) are editable and reachable by Tab.
            spdSheet.Cells(intR, 0).BackColor = Me.ColorInfo.InputDefaultColor
            spdSheet.Cells(intR, 2).BackColor = Me.ColorInfo.InputDefaultColor
            spdSheet.Cells(intR, 3).BackColor = Me.ColorInfo.InputDefaultColor
            spdSheet.Cells(intR, 7).BackColor = Me.ColorInfo.InputDefaultColor
            spdSheet.Cells(intR, 9).BackColor = Me.ColorInfo.InputDefaultColor
            '入力制御
            spdSheet.Cells(intR, 0).Locked = False
            spdSheet.Cells(intR, 2).Locked = False
            spdSheet.Cells(intR, 3).Locked = False
            spdSheet.Cells(intR, 7).Locked = False
            spdSheet.Cells(intR, 9).Locked = False
            '入力制御
            spdSheet.Cells(intR, 0).TabStop = True
            spdSheet.Cells(intR, 2).TabStop = True
            spdSheet.Cells(intR, 3).TabStop = True
            spdSheet.Cells(intR, 7).TabStop = True
            spdSheet.Cells(intR, 9).TabStop = True


            ' Columns 1, 4, 5, 6 and 8 are grey, locked and skipped by Tab because SetControlValue
            ' fills them from codes or from the database.
            spdSheet.Cells(intR, 1).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            spdSheet.Cells(intR, 4).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            spdSheet.Cells(intR, 5).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            spdSheet.Cells(intR, 6).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            spdSheet.Cells(intR, 8).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            '入力制御
            spdSheet.Cells(intR, 1).Locked = True
            spdSheet.Cells(intR, 4).Locked = True
            spdSheet.Cells(intR, 5).Locked = True
            spdSheet.Cells(intR, 6).Locked = True
            spdSheet.Cells(intR, 8).Locked = True
            '入力制御
            spdSheet.Cells(intR, 1).TabStop = False
            spdSheet.Cells(intR, 4).TabStop = False
            spdSheet.Cells(intR, 5).TabStop = False
            spdSheet.Cells(intR, 6).TabStop = False
            spdSheet.Cells(intR, 8).TabStop = False
        Next
        ' The total is cleared along with the grid because SetTotal is not called here.
        dsp_Total.InValue = String.Empty

        ' The cursor returns to the first cell so input starts at the top after a reset.
        spdSheet.SetActiveCell(0, 0)
        Me.spdList.SetViewportTopRow(0, 0)

    End Sub
    ''' <summary>
    ''' In new-append mode the order number field is emptied and disabled. In every other mode it is
    ''' emptied and enabled so a number can be typed to look up an order.
    ''' </summary>
    Private Sub ChangeIsKeyEnabled(ByVal editMode As BaseForm.EditModeType)
        If editMode = BaseForm.EditModeType.NewDataAppend Then
            With txt_KanriNo
                .InValue = String.Empty
                .IsKeyEnabled = False
                .Enabled = False
            End With
        Else
            With txt_KanriNo
                .InValue = String.Empty
                .IsKeyEnabled = True
                .Enabled = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Requires at least one row, because all header fields are read from Rows(0) and every order
    ''' line is expected to carry the same header values.
    ''' </summary>
    Private Sub SetControlValue(ByVal data As DataTable, Optional ByVal IsSetKey As Boolean = True)
        Dim strtmp As String = String.Empty
        Dim drw As DataRow
        Dim intI As Integer
        Dim strHinku As String
        Dim intno, intRowSu As Integer
        '発注
        If IsSetKey Then
            ' IsSetKey False fills everything except the order number field, leaving its current
            ' value.
            txt_KanriNo.InValue = data.Rows(0).Item("発注管理番号")
        End If

        intno = nz(data.Rows(0).Item("相手先会社コード"), 0)
        ' The code is zero-padded to eight digits and its last five are kept, then CInt drops
        ' leading zeros; 12300045 becomes "12300045", then "00045", then "45".
        strtmp = intno.ToString("00000000").Substring(3, 5)
        txt_AiteKaisya.InValue = CInt(strtmp).ToString()
        dsp_AiteKaisya.InValue = nz(data.Rows(0).Item("相手会社名称"), "").ToString()
        intno = nz(data.Rows(0).Item("相手先担当者コード"), 0)
        strtmp = intno.ToString("00000000").Substring(3, 5)
        txt_AiteTanto.InValue = CInt(strtmp).ToString()
        dsp_AiteTanto.InValue = nz(data.Rows(0).Item("相手担当名称"), "").ToString()

        txt_TantoCode.InValue = CInt(nz(data.Rows(0).Item("自社担当者コード"), 0)).ToString()
        dsp_TantoName.InValue = nz(data.Rows(0).Item("社員名称"), "").ToString()
        ' The order date comes from the database as an integer and is handed to the date control
        ' as such.
        dte_HacchuYmd.InValue = CInt(nz(data.Rows(0).Item("発注日"), 0))
        strtmp = nz(data.Rows(0).Item("印字アソートファイル名"), "").ToString()
        ' Only the folder part of the stored assortment file path is shown as the CSV directory.
        strtmp = MyUtility.Folder.GetDirName(strtmp)
        txt_CsvDir.InValue = strtmp
        txt_Biko1.InValue = nz(data.Rows(0).Item("脚注備考１"), "").ToString()
        txt_Biko2.InValue = nz(data.Rows(0).Item("脚注備考２"), "").ToString()
        txt_Biko3.InValue = nz(data.Rows(0).Item("脚注備考３"), "").ToString()
        txt_Biko4.InValue = nz(data.Rows(0).Item("脚注備考４"), "").ToString()
        txt_Biko5.InValue = nz(data.Rows(0).Item("脚注備考５"), "").ToString()
        txt_Biko6.InValue = nz(data.Rows(0).Item("脚注備考６"), "").ToString()
        txt_Comment.InValue = nz(data.Rows(0).Item("明細最終コメント"), "").ToString()
        txt_IndexNo.InValue = nz(data.Rows(0).Item("ＩＮＤＥＸＮｏ"), "").ToString()
        txt_RefNo.InValue = nz(data.Rows(0).Item("ＲｅｆＮｏ"), "").ToString()
        txt_Invoice.InValue = nz(data.Rows(0).Item("ＩＮＶＯＩＣＥＮｏ"), "").ToString()

        ' The grid is rebuilt before filling so rows from a previously shown order do not remain.
        FormClearSpread()

        For intI = 0 To data.Rows.Count - 1
            drw = data.Rows(intI)
            strHinku = String.Empty
            '１行目
            spdSheet.Cells(intI, 0).Value = CInt(nz(drw.Item("明細データ区分"), 0)).ToString()
            ' Kind 0 is shown as assortment, 1 as hanging tag and 2 as sticker tag; any other
            ' value leaves the name cell blank.
            Select Case CInt(nz(drw.Item("明細データ区分"), 0))
                Case 0
                    spdSheet.Cells(intI, 1).Value = "アソート"
                Case 1
                    spdSheet.Cells(intI, 1).Value = "下げ値札"
                Case 2
                    spdSheet.Cells(intI, 1).Value = "シール値札"
            End Select

            spdSheet.Cells(intI, 2).Value = nz(drw.Item("明細ファイル名"), "").ToString()
            spdSheet.Cells(intI, 3).Value = nz(drw.Item("明細主な品番"), "").ToString()
            ' The Tag keeps the raw quantity while the Value is formatted with group separators;
            ' 1234 gives Tag "1234" and Value "1,234", and 0 gives an empty Value under "#,#".
            spdSheet.Cells(intI, 4).Tag = CDec(nz(drw.Item("明細数量"), 0)).ToString()
            spdSheet.Cells(intI, 4).Value = CDec(nz(drw.Item("明細数量"), 0)).ToString("#,#")

            ' The delivery code is kept in the Tag and its master name is shown as the Value.
            spdSheet.Cells(intI, 5).Tag = nz(drw.Item("明細納品先コード"), "").ToString()
            spdSheet.Cells(intI, 5).Value = nz(drw.Item("納入先名称"), "").ToString()
            spdSheet.Cells(intI, 6).Value = nz(drw.Item("明細希望納期"), "").ToString()
            spdSheet.Cells(intI, 7).Value = CInt(nz(drw.Item("明細ホルマリン検査区分"), 0)).ToString()
            ' A formalin code of 0 shows "無"; any other value shows "有".
            intRowSu = nz(drw.Item("明細ホルマリン検査区分"), 0)
            If intRowSu = 0 Then
                spdSheet.Cells(intI, 8).Value = "無"
            Else
                spdSheet.Cells(intI, 8).Value = "有"
            End If
            spdSheet.Cells(intI, 9).Value = nz(drw.Item("明細備考"), "").ToString()
            spdSheet.Cells(intI, 10).Value = nz(drw.Item("本社用売上日"), 0).ToString()
            spdSheet.Cells(intI, 11).Value = nz(drw.Item("発注管理番号"), 0).ToString()
            spdSheet.Cells(intI, 12).Value = nz(drw.Item("最小管理番号"), 0).ToString()
            ' The size-12 flag is stored only for assortment rows. Each assortment row sets the
            ' label's visibility in turn, so the last one in the table decides.
            If CInt(nz(drw.Item("明細データ区分"), 0)) = 0 Then
                spdSheet.Cells(intI, 13).Value = nz(drw.Item("アソートサイズ１２区分"), 0).ToString()

                If CInt(nz(drw.Item("アソートサイズ１２区分"), 0)) = 1 Then
                    lblSize12.Visible = True
                Else
                    lblSize12.Visible = False
                End If
            Else
                spdSheet.Cells(intI, 13).Value = String.Empty
            End If
        Next

        ' The total is recomputed after all rows are filled.
        SetTotal()

    End Sub

    ''' <summary>
    ''' Empty order number: the lowest non-deleted number is loaded. NextPage picks the highest
    ''' number below the current one; BackPage picks the lowest number above it. With 100, 103 and
    ''' 108 and current 105, NextPage gives 103 and BackPage 108. With no match the subquery is NULL
    ''' and the result is empty.
    ''' </summary>
    Private Function GetDataPageMove(ByVal move As CommonForm.BaseForm.PageMoveType) As DataTable

        Dim strInfoSql As New System.Text.StringBuilder
        Dim data As DataTable
        Dim sqlCmd As System.Text.StringBuilder

        If Me.txt_KanriNo.IsZeroEmpty Then
            strInfoSql.Append(" SELECT")
            strInfoSql.Append("   MIN(発注管理番号)")
            strInfoSql.Append(" FROM")
            strInfoSql.Append("   T_HACHU")
            strInfoSql.Append(" WHERE")
            strInfoSql.Append("   COALESCE(削除区分,0) = " & 0.ToString)
        Else
            strInfoSql.Append(" SELECT")
            If move = CommonForm.BaseForm.PageMoveType.NextPage Then
                strInfoSql.Append("  MAX(発注管理番号)")
            ElseIf move = CommonForm.BaseForm.PageMoveType.BackPage Then
                strInfoSql.Append("  MIN(発注管理番号)")
            End If
            strInfoSql.Append(" FROM")
            strInfoSql.Append("   T_HACHU")
            strInfoSql.Append(" WHERE")
            strInfoSql.Append("   COALESCE(削除区分,0) = " & 0.ToString)
            If move = CommonForm.BaseForm.PageMoveType.NextPage Then
                ' A missing current number is treated as 0 through nz before it is embedded in the
                ' SQL.
                strInfoSql.Append(" AND 発注管理番号 < " & CLng(nz(Me.txt_KanriNo.OutValue, 0)).ToString)
            ElseIf move = CommonForm.BaseForm.PageMoveType.BackPage Then
                strInfoSql.Append(" AND 発注管理番号 > " & CLng(nz(Me.txt_KanriNo.OutValue, 0)).ToString)
            End If
        End If

        sqlCmd = New System.Text.StringBuilder()
        ' The inner query is passed as movepage, so Me_DataSql compares against it and ignores the
        ' 0 target number.
        sqlCmd = Me_DataSql(0, strInfoSql.ToString)
        data = MySqlDB.SqlDB.SqlSelect(sqlCmd.ToString)

        Return data

    End Function
    '合計数量を計算
    Private Sub SetTotal()

        '合計数量を計算
        Dim totalsurytu As Decimal = 0
        ' Sums the quantity column's displayed text over every grid row, blank rows included.
        For II As Integer = 0 To spdSheet.RowCount - 1
            totalsurytu = totalsurytu + CDec(nz(spdSheet.Cells(II, 4).Value, 0))
        Next
        ' "#,#" shows a zero total as an empty string.
        Me.dsp_Total.InValue = totalsurytu.ToString("#,#")

    End Sub

    ''' <summary>
    ''' Returns one row per order line from T_HACHU. LEFT JOINs with COALESCE turn missing master
    ''' entries into empty names instead of dropping the line.
    ''' </summary>
    Private Function Me_DataSql(ByVal targetTehaiNo As Long, Optional ByVal movepage As String = "") As System.Text.StringBuilder


        Dim _Sql As New System.Text.StringBuilder()
        _Sql.Length = 0
        _Sql.Append(" SELECT ")
        _Sql.Append("     T.削除区分")
        _Sql.Append("    ,T.更新端末")
        _Sql.Append("    ,T.更新日時")
        _Sql.Append("    ,T.発注管理番号")
        _Sql.Append("    ,T.発注行番号")
        _Sql.Append("    ,T.相手先会社コード")
        _Sql.Append("    ,T.相手先担当者コード")
        _Sql.Append("    ,T.相手先メールアドレス")
        _Sql.Append("    ,T.自社担当者コード")
        _Sql.Append("    ,T.発注日")
        _Sql.Append("    ,T.印字アソートファイル名")
        _Sql.Append("    ,T.印字値札ファイル名")
        _Sql.Append("    ,T.印字アソートサイズ１２ファイル名")
        _Sql.Append("    ,T.ＲｅｆＮｏ")
        _Sql.Append("    ,T.ＩＮＤＥＸＮｏ")
        _Sql.Append("    ,T.ＩＮＶＯＩＣＥＮｏ")
        _Sql.Append("    ,T.本社用売上日")
        _Sql.Append("    ,T.脚注備考１")
        _Sql.Append("    ,T.脚注備考２")
        _Sql.Append("    ,T.脚注備考３")
        _Sql.Append("    ,T.脚注備考４")
        _Sql.Append("    ,T.脚注備考５")
        _Sql.Append("    ,T.脚注備考６")
        _Sql.Append("    ,T.明細最終コメント")
        _Sql.Append("    ,T.明細データ区分")
        _Sql.Append("    ,T.明細ファイル名")
        _Sql.Append("    ,T.明細主な品番")
        _Sql.Append("    ,T.明細数量")
        _Sql.Append("    ,T.明細納品先コード")
        _Sql.Append("    ,T.明細希望納期")
        _Sql.Append("    ,T.明細備考")
        _Sql.Append("    ,T.明細ホルマリン検査区分")

        _Sql.Append("    ,COALESCE(B.区分名称,'')             AS 相手会社名称")
        _Sql.Append("    ,COALESCE(C.区分名称,'')             AS 相手担当名称")
        _Sql.Append("    ,COALESCE(D.社員名称,'')             AS 社員名称")
        _Sql.Append("    ,COALESCE(E.区分名称,'')             AS 納入先名称")
        ' For each line, the matching T_TORIHIKI rows (same order number and kind, not deleted)
        ' supply the smallest transaction number and the largest size-12 flag.
        _Sql.Append("    ,(SELECT MIN(管理番号) FROM T_TORIHIKI WHERE COALESCE(削除区分,0) = " & 0.ToString & " AND 発注管理番号 = T.発注管理番号 AND データ区分 = T.明細データ区分) AS 最小管理番号 ")
        _Sql.Append("    ,(SELECT MAX(アソートサイズ１２区分) FROM T_TORIHIKI WHERE COALESCE(削除区分,0) = " & 0.ToString & " AND 発注管理番号 = T.発注管理番号 AND データ区分 = T.明細データ区分) AS アソートサイズ１２区分 ")
        _Sql.Append(" FROM ")
        _Sql.Append("    T_HACHU T")
        _Sql.Append("       LEFT JOIN M_MEISYO B ON T.相手先会社コード   = B.区分ＩＤコード")
        _Sql.Append("       LEFT JOIN M_MEISYO C ON T.相手先担当者コード = C.区分ＩＤコード")
        _Sql.Append("       LEFT JOIN M_SYAIN  D ON T.自社担当者コード   = D.社員コード")
        _Sql.Append("       LEFT JOIN M_MEISYO E ON T.明細納品先コード   = E.区分ＩＤコード")


        _Sql.Append(" WHERE 1 = 1 ")
        ' A NULL deletion flag counts as 0, so such rows are treated as not deleted.
        _Sql.Append(" AND   COALESCE(T.削除区分,0) = " & 0.ToString)
        ' An empty movepage selects by the literal number; otherwise the order number must equal
        ' the result of the given subquery.
        If movepage.Length = 0 Then
            _Sql.Append(" AND   T.発注管理番号 = " & targetTehaiNo.ToString)
        Else
            _Sql.Append(" AND   T.発注管理番号 = (" & movepage & ")")
        End If
        ' Sorting by order then line number makes Rows(0) the first line, which SetControlValue
        ' reads the header from.
        _Sql.Append(" ORDER BY ")
        _Sql.Append("     T.発注管理番号")
        _Sql.Append("    ,T.発注行番号")

        Return _Sql

    End Function

    ''' <summary>
    ''' Groups non-deleted T_TORIHIKI rows of one order by kind, index, maker and item and sums
    ''' their computed quantity.
    ''' </summary>
    Private Function Me_DataSqlForPacking(ByVal targetTehaiNo As Long) As System.Text.StringBuilder

        Dim _Sql As New System.Text.StringBuilder()
        _Sql.Length = 0
        _Sql.Append(" SELECT ")
        _Sql.Append("      T.発注管理番号 ")
        _Sql.Append("     ,T.ＩＮＤＥＸＮｏ ")
        _Sql.Append("     ,T.データ区分 ")
        _Sql.Append("     ,COALESCE(T.ＭａｋｅｒＣＤ,'')  AS ＭａｋｅｒＣＤ")
        _Sql.Append("     ,COALESCE(T.品番,'')            AS 品番")
        ' Takes the file name from the T_HACHU line of the same order and kind, relying on one
        ' order line per kind.
        _Sql.Append("     ,(SELECT 明細ファイル名 FROM T_HACHU WHERE 1 = 1 AND 発注管理番号 = T.発注管理番号 AND 明細データ区分 = T.データ区分) AS 明細ファイル名 ")

        _Sql.Append("     ,SUM(計算数量) AS 計算数量 ")
        _Sql.Append(" FROM  ")
        _Sql.Append("    T_TORIHIKI T ")

        _Sql.Append(" WHERE 1 = 1 ")
        _Sql.Append(" AND   COALESCE(T.削除区分,0) = " & 0.ToString)
        _Sql.Append(" AND   T.発注管理番号 = " & targetTehaiNo.ToString)
        _Sql.Append(" GROUP BY  ")
        _Sql.Append("      T.発注管理番号 ")
        _Sql.Append("     ,T.データ区分 ")
        _Sql.Append("     ,T.ＩＮＤＥＸＮｏ ")
        _Sql.Append("     ,T.ＭａｋｅｒＣＤ ")
        _Sql.Append("     ,T.品番 ")

        _Sql.Append(" ORDER BY  ")
        _Sql.Append("      T.発注管理番号 ")
        _Sql.Append("     ,T.ＩＮＤＥＸＮｏ ")
        _Sql.Append("     ,T.データ区分 ")
        ' COALESCE in the ordering sorts NULL maker and item codes as empty strings, matching the
        ' values selected above.
        _Sql.Append("     ,COALESCE(T.ＭａｋｅｒＣＤ,'') ")
        _Sql.Append("     ,COALESCE(T.品番,'') ")


        Return _Sql

    End Function

End Class
