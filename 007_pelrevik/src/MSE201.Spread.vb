' Loads order lines into the spdSheet grid and builds the query that supplies them. It also styles
' grid cells, handles the check and uncheck menu actions, and produces the Xlsx report preview.
' Me_DataSql returns the SELECT text, and SetControlValue expects a DataTable with exactly the
' column names and aliases that query defines. SetControlValue empties the grid through
' FormClearSpread, writes every row, and then styles the cells with Me_SpreadCellType. The methods
' share the grid (spdSheet, shown through spdList), the report object repCtrl and EditMode. Column
' 0 holds the row check value that the four menu handlers set.
Imports MyUtility
Imports MyMessage
Imports CommonControl
Imports CommonForm
Imports FormLauncher
Imports AdvanceSoftware.VBReport7
Imports MyPrintMaster
Imports FarPoint.Win.Spread

Partial Public Class MSE201
    Inherits MasterForm

    '----------------------------------------------------------------
    ' 定数宣言
    '----------------------------------------------------------------

    '----------------------------------------------------------------
    ' 変数宣言
    '----------------------------------------------------------------

    '-----------------------------------------------------------------------
    '-- コントロールデータセット
    '-----------------------------------------------------------------------
    Private Sub SetControlValue(ByVal data As DataTable)

        ' strFilename is rebuilt for every row as the column 7 text, while decK_SURYO1 and
        ' decK_SURYO2 hold the row's 売単価 and 入単価 prices chosen further down.
        Dim strFilename As String = String.Empty
        Dim decK_SURYO1 As Decimal = 0
        Dim decK_SURYO2 As Decimal = 0

        ' Clearing first sets RowCount to zero and scrolls to the top, so old cell values and tags
        ' cannot remain. Resizing to the table's row count then lets the loop write straight by
        ' index. An empty table leaves zero rows, and both loops are skipped.
        Call FormClearSpread()
        spdSheet.RowCount = data.Rows.Count

        '-- スプレッドにデータセット
        Dim row As DataRow
        Dim i As Integer
        ' Grid row i always matches data row i, so the grid keeps the ORDER BY of the query (order
        ' number, then line number).
        For i = 0 To data.Rows.Count - 1
            row = data.Rows(i)

            Dim _until As String = String.Empty

            ' A fixed height of 23 is set on every loaded row.
            spdSheet.Rows(i).Height = 23

            '-- 1列目
            spdSheet.Cells(i, 0).Value = "0"    ' CheckBox

            '-- 2列目
            spdSheet.Cells(i, 1).Tag = CInt(MyUtility.clsUtil.nz(row.Item("発注日"), 0)).ToString()           ' 発注日（データ保持用）
            ' The Tag keeps the raw yyyymmdd number and the Value shows it formatted: 20100119
            ' becomes "2010/01/19". A null 発注日 becomes 0 through nz and shows as "0000/00/00".
            spdSheet.Cells(i, 1).Value = CInt(MyUtility.clsUtil.nz(row.Item("発注日"), 0)).ToString("0000/00/00")

            '-- 3列目
            spdSheet.Cells(i, 2).Tag = CInt(MyUtility.clsUtil.nz(row.Item("明細データ区分"), 0)).ToString()
            ' Only categories 0, 1 and 2 get a label. Any other value leaves the cell without
            ' text, but the number is still kept in the Tag.
            Select Case CInt(MyUtility.clsUtil.nz(row.Item("明細データ区分"), 0))
                Case 0
                    spdSheet.Cells(i, 2).Value = "アソート"
                Case 1
                    spdSheet.Cells(i, 2).Value = "下げ値札"
                Case 2
                    spdSheet.Cells(i, 2).Value = "ｼｰﾙ値札"

            End Select

            '-- 4列目
            spdSheet.Cells(i, 3).Value = MyUtility.clsUtil.nz(row.Item("明細ファイル名"), "").ToString()   ' 明細ファイル名

            '-- 5列目
            spdSheet.Cells(i, 4).Value = MyUtility.clsUtil.nz(row.Item("ＩＮＤＥＸＮｏ"), "").ToString()
            '-- 6列目
            spdSheet.Cells(i, 5).Value = MyUtility.clsUtil.nz(row.Item("ＲｅｆＮｏ"), "").ToString()
            '-- 7列目
            spdSheet.Cells(i, 6).Value = MyUtility.clsUtil.nz(row.Item("ＩＮＶＯＩＣＥＮｏ"), "").ToString()

            '-- 8列目
            strFilename = String.Empty
            ' The same category picks a prefix, and each prefix already ends in a space. For
            ' example, category 1 with 明細主な品番 "AB12" gives "値札 AB12". An unknown category gives
            ' just the item number.
            Select Case CInt(MyUtility.clsUtil.nz(row.Item("明細データ区分"), 0))
                Case 0
                    strFilename = strFilename & "ｱｿｰﾄｼｰﾙ "
                Case 1
                    strFilename = strFilename & "値札 "
                Case 2
                    strFilename = strFilename & "ｼｰﾙ値札 "
            End Select
            strFilename = strFilename & MyUtility.clsUtil.nz(row.Item("明細主な品番"), "").ToString()
            spdSheet.Cells(i, 7).Value = strFilename

            '-- 9列目
            spdSheet.Cells(i, 8).Tag = MyUtility.clsUtil.nz(row.Item("明細納品先コード"), "").ToString()          ' 納入先コード
            ' The Tag keeps the delivery code and the Value shows the name from the M_MEISYO join,
            ' which the query turns into an empty string when there is no match.
            spdSheet.Cells(i, 8).Value = MyUtility.clsUtil.nz(row.Item("納入先名称"), "").ToString()       ' 納入先名称

            '-- 10列目
            _until = MyUtility.clsUtil.nz(row.Item("明細希望納期"), "").ToString
            spdSheet.Cells(i, 9).Tag = _until
            ' IsDate is checked before the fixed-position Substring calls, which assume a
            ' yyyy/MM/dd layout. For example, "2010/01/09" gives month "01" → " 1" and day "09" →
            ' " 9", shown as " 1/ 9". A value that is not a date shows blank but is still kept in
            ' the Tag.
            If IsDate(_until) Then
                spdSheet.Cells(i, 9).Value = CInt(MyUtility.clsUtil.nz(_until.Substring(5, 2), 0)).ToString.PadLeft(2, " "c) & "/" _
                                         & CInt(MyUtility.clsUtil.nz(_until.Substring(8, 2), 0)).ToString.PadLeft(2, " "c)
            Else
                spdSheet.Cells(i, 9).Value = String.Empty
            End If

            '-- 11列目
            spdSheet.Cells(i, 10).Value = MyUtility.clsUtil.nz(row.Item("本社用得意先コード"), "").ToString

            '-- 12列目
            spdSheet.Cells(i, 11).Tag = CDec(MyUtility.clsUtil.nz(row.Item("明細数量"), 0)).ToString("0")
            ' The Tag keeps the plain integer ("0" format) and the Value adds group separators:
            ' 1234 shows as "1,234". The "#,#" format renders 0 as an empty string, so a zero
            ' quantity shows blank.
            spdSheet.Cells(i, 11).Value = CDec(MyUtility.clsUtil.nz(row.Item("明細数量"), 0)).ToString("#,#")

            '-- 13列目
            Dim iTok As Integer = CInt(MyUtility.clsUtil.nz(row.Item("明細納品先コード"), 0))
            Dim strTok As String = iTok.ToString.PadLeft(8, "0"c)
            ' The delivery code range decides the tax label: 10405000–10408999 is 非課税 and
            ' 10400001–10404999 is 課税. A code outside both ranges, such as 10400000, leaves column
            ' 12 blank.
            If iTok >= 10405000 And iTok <= 10408999 Then
                spdSheet.Cells(i, 12).Value = "非課税"
            ElseIf iTok >= 10400001 And iTok <= 10404999 Then
                spdSheet.Cells(i, 12).Value = "課税"
            End If

            ' The prices are reset on every row so that an out-of-range code or an unknown
            ' category shows blank rather than the previous row's prices.
            decK_SURYO1 = 0
            decK_SURYO2 = 0

            ' The same two ranges as column 12 are used here, so the tax label and the chosen
            ' price pair always agree.
            Dim iFlg As Integer = CInt(MyUtility.clsUtil.nz(row.Item("明細納品先コード"), 0))
            If iFlg >= 10405000 And iFlg <= 10408999 Then
                ' --非課税の場合
                Select Case CInt(MyUtility.clsUtil.nz(row.Item("明細データ区分"), 0))   '明細データ区分   0:アソート, 1:下げ値札, 2:ｼｰﾙ値札
                    ' The category picks one 売単価 and one 入単価 column per tax type. The query
                    ' coalesces missing prices to 0, and 0 shows blank further down.
                    Case 0
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価非課税アソート"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価非課税アソート"), 0))
                    Case 1
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価非課税下げ値札"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価非課税下げ値札"), 0))
                    Case 2
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価非課税シール値札"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価非課税シール値札"), 0))
                End Select
            ElseIf iFlg >= 10400001 And iFlg <= 10404999 Then
                ' --課税の場合
                Select Case CInt(MyUtility.clsUtil.nz(row.Item("明細データ区分"), 0))   '明細データ区分   0:アソート, 1:下げ値札, 2:ｼｰﾙ値札
                    Case 0
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価課税アソート"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価課税アソート"), 0))
                    Case 1
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価課税下げ値札"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価課税下げ値札"), 0))
                    Case 2
                        decK_SURYO1 = CDec(MyUtility.clsUtil.nz(row.Item("売単価課税シール値札"), 0))
                        decK_SURYO2 = CDec(MyUtility.clsUtil.nz(row.Item("入単価課税シール値札"), 0))
                End Select
            End If

            '-- 14,15列目
            spdSheet.Cells(i, 14).Value = decK_SURYO2.ToString("0.00")

            ' A zero price shows as an empty cell and sets no Tag. A nonzero price fills both Tag
            ' and Value with two decimals, so 1250 becomes "1250.00".
            If decK_SURYO1 = 0 Then
                '' 2010.01.19 表示データを空に修正
                spdSheet.Cells(i, 13).Value = String.Empty
            Else
                spdSheet.Cells(i, 13).Tag = decK_SURYO1.ToString("0.00")
                spdSheet.Cells(i, 13).Value = decK_SURYO1.ToString("0.00")
            End If

            ' Column 14 follows the same zero-means-blank rule as column 13 and overwrites the
            ' value written just above.
            If decK_SURYO2 = 0 Then
                '' 2010.01.19 表示データを空に修正
                spdSheet.Cells(i, 14).Value = String.Empty
            Else
                spdSheet.Cells(i, 14).Tag = decK_SURYO2.ToString("0.00")
                spdSheet.Cells(i, 14).Value = decK_SURYO2.ToString("0.00")
            End If

            '-- 16列目
            spdSheet.Cells(i, 15).Value = MyUtility.clsUtil.nz(row.Item("発注管理番号"), 0).ToString()
            '-- 17列目
            spdSheet.Cells(i, 16).Value = MyUtility.clsUtil.nz(row.Item("発注行番号"), 0).ToString()
            '-- 18列目
            spdSheet.Cells(i, 17).Value = MyUtility.clsUtil.nz(row.Item("取引区分"), 0).ToString()
            '-- 19列目
            spdSheet.Cells(i, 18).Value = MyUtility.clsUtil.nz(row.Item("本社用品名得意先"), "").ToString
            '-- 20列目
            spdSheet.Cells(i, 19).Value = MyUtility.clsUtil.nz(row.Item("得意先名"), "").ToString

        Next

        ' A second pass locks and styles the cells once all values are in place. Column 0 is not
        ' passed, so the check cell stays editable and keeps its own colour.
        For i = 0 To spdSheet.RowCount - 1

            '-- スプレッド設定
            Call Me_SpreadCellType(i, 1, "Label", "CENTER")
            Call Me_SpreadCellType(i, 2, "Label", "CENTER")
            Call Me_SpreadCellType(i, 3, "Label", "Left")
            Call Me_SpreadCellType(i, 4, "Label", "Left")
            Call Me_SpreadCellType(i, 5, "Label", "Left")
            Call Me_SpreadCellType(i, 6, "Label", "Left")
            Call Me_SpreadCellType(i, 7, "Label", "Left")
            Call Me_SpreadCellType(i, 8, "Label", "Left")
            Call Me_SpreadCellType(i, 9, "Label", "CENTER")
            Call Me_SpreadCellType(i, 10, "Label", "CENTER")
            Call Me_SpreadCellType(i, 11, "Label", "Right")
            Call Me_SpreadCellType(i, 12, "Label", "CENTER")
            Call Me_SpreadCellType(i, 13, "Label", "Right")
            Call Me_SpreadCellType(i, 14, "Label", "Right")
            Call Me_SpreadCellType(i, 15, "Label", "Right")
            Call Me_SpreadCellType(i, 16, "Label", "Right")
            Call Me_SpreadCellType(i, 17, "Label", "CENTER")
            Call Me_SpreadCellType(i, 18, "Label", "Left")
            Call Me_SpreadCellType(i, 19, "Label", "Left")
        Next i

        ' After a load the form is put in NewDataAppend mode.
        EditMode = BaseForm.EditModeType.NewDataAppend

    End Sub

    '-----------------------------------------------------------------------
    '-- キーフィールド初期化処理
    '-----------------------------------------------------------------------
    Private Sub FormClearKey()

    End Sub

    '-----------------------------------------------------------------------
    '-- フィールド初期化処理
    '-----------------------------------------------------------------------
    Private Sub FormClearItem()

        ' Only the form's direct Controls are walked, so controls nested inside containers are not
        ' cleared. ExDate and ExText are left unchanged, ExNumber is always emptied, and ExLabel
        ' is emptied only when its name begins with "DSP" in any case.
        Dim control As Object
        For Each control In Me.Controls
            Dim strType As String = TypeName(control).ToUpper.ToString
            If strType = "EXDATE" Then
            ElseIf strType = "EXTEXT" Then
            ElseIf strType = "EXNUMBER" Then
                CType(control, ExNumber).InValue = String.Empty
            ElseIf strType = "EXLABEL" Then
                If CType(control, ExLabel).Name.Substring(0, 3).ToUpper = "DSP" Then
                    CType(control, ExLabel).InValue = String.Empty
                End If
            End If
        Next

        '-- スプレッドを初期化
        Call FormClearSpread()

    End Sub

    '-----------------------------------------------------------------------
    '-- スプレッドクリア処理
    '-----------------------------------------------------------------------
    Private Sub FormClearSpread()

        '-- 行数削除
        spdSheet.RowCount = 0
        '-- 先頭レコードへスクロール
        spdList.SetViewportTopRow(0, 0)

    End Sub

    '-----------------------------------------------------------------------
    '-- データ取得処理
    '-----------------------------------------------------------------------
    Private Function Me_DataSql() As Text.StringBuilder

        ' The query is built as text with no parameters. The two filter values are fixed in the
        ' code.
        Dim sql As New System.Text.StringBuilder
        '-- SQLを変数宣言
        sql.Length = 0
        sql.Append(" SELECT ")
        sql.Append("     T.削除区分")
        sql.Append("    ,T.更新端末")
        sql.Append("    ,T.更新日時")
        sql.Append("    ,T.発注管理番号")
        sql.Append("    ,T.発注行番号")
        sql.Append("    ,T.発注日")
        sql.Append("    ,T.ＲｅｆＮｏ")
        sql.Append("    ,T.ＩＮＤＥＸＮｏ")
        sql.Append("    ,T.ＩＮＶＯＩＣＥＮｏ")
        sql.Append("    ,T.明細データ区分")
        sql.Append("    ,T.明細ファイル名")
        sql.Append("    ,T.明細主な品番")
        sql.Append("    ,T.明細数量")
        sql.Append("    ,T.明細納品先コード")
        sql.Append("    ,T.明細希望納期")
        sql.Append("    ,T.明細備考")
        sql.Append("    ,T.明細ホルマリン検査区分")
        sql.Append("    ,T.本社用売上日")
        ' COALESCE gives every joined name and price a default ('' or 0), so a header with no
        ' matching master row still yields a complete row for SetControlValue.
        sql.Append("    ,COALESCE(E.区分名称,'')             AS 納入先名称")
        sql.Append("    ,COALESCE(F.本社用得意先コード,'')   AS 本社用得意先コード")
        sql.Append("    ,COALESCE(F.得意先名,'')             AS 得意先名")
        sql.Append("    ,COALESCE(F.本社用品名得意先,'')     AS 本社用品名得意先")
        sql.Append("    ,COALESCE(F.売単価課税アソート,0)      AS 売単価課税アソート")
        sql.Append("    ,COALESCE(F.売単価課税下げ値札,0)      AS 売単価課税下げ値札")
        sql.Append("    ,COALESCE(F.売単価課税シール値札,0)    AS 売単価課税シール値札")
        sql.Append("    ,COALESCE(F.売単価非課税アソート,0)    AS 売単価非課税アソート")
        sql.Append("    ,COALESCE(F.売単価非課税下げ値札,0)    AS 売単価非課税下げ値札")
        sql.Append("    ,COALESCE(F.売単価非課税シール値札,0)  AS 売単価非課税シール値札")
        sql.Append("    ,COALESCE(F.入単価課税アソート,0)      AS 入単価課税アソート")
        sql.Append("    ,COALESCE(F.入単価課税下げ値札,0)      AS 入単価課税下げ値札")
        sql.Append("    ,COALESCE(F.入単価課税シール値札,0)    AS 入単価課税シール値札")
        sql.Append("    ,COALESCE(F.入単価非課税アソート,0)    AS 入単価非課税アソート")
        sql.Append("    ,COALESCE(F.入単価非課税下げ値札,0)    AS 入単価非課税下げ値札")
        sql.Append("    ,COALESCE(F.入単価非課税シール値札,0)  AS 入単価非課税シール値札")
        ' Each correlated subquery takes the largest 得意先コード or 取引区分 from T_TORIHIKI rows with the
        ' same data category and order number. The 削除区分 test in it reads the outer T row, not the
        ' T_TORIHIKI row.
        sql.Append("    ,(SELECT MAX(得意先コード) FROM T_TORIHIKI WHERE COALESCE(T.削除区分, 0) = 0 AND データ区分 = T.明細データ区分 AND 発注管理番号 = T.発注管理番号) AS 得意先コード")
        sql.Append("    ,(SELECT MAX(取引区分)     FROM T_TORIHIKI WHERE COALESCE(T.削除区分, 0) = 0 AND データ区分 = T.明細データ区分 AND 発注管理番号 = T.発注管理番号) AS 取引区分")
        sql.Append("    ,T.相手先会社コード")
        sql.Append("    ,T.相手先担当者コード")
        sql.Append("    ,T.相手先メールアドレス")
        sql.Append("    ,T.自社担当者コード")
        sql.Append("    ,T.印字アソートファイル名")
        sql.Append("    ,T.印字値札ファイル名")
        sql.Append("    ,T.印字アソートサイズ１２ファイル名")
        sql.Append("    ,T.脚注備考１")
        sql.Append("    ,T.脚注備考２")
        sql.Append("    ,T.脚注備考３")
        sql.Append("    ,T.脚注備考４")
        sql.Append("    ,T.脚注備考５")
        sql.Append("    ,T.脚注備考６")
        sql.Append("    ,T.明細最終コメント")
        sql.Append("    ,COALESCE(B.区分名称,'')             AS 相手会社名称")
        sql.Append("    ,COALESCE(C.区分名称,'')             AS 相手担当名称")
        sql.Append("    ,COALESCE(D.社員名称,'')             AS 社員名称")
        sql.Append(" FROM ")
        sql.Append("    T_HACHU T")
        sql.Append("       LEFT JOIN M_MEISYO B ON T.相手先会社コード   = B.区分ＩＤコード")
        sql.Append("       LEFT JOIN M_MEISYO C ON T.相手先担当者コード = C.区分ＩＤコード")
        sql.Append("       LEFT JOIN M_SYAIN  D ON T.自社担当者コード   = D.社員コード")
        sql.Append("       LEFT JOIN M_MEISYO E ON T.明細納品先コード   = E.区分ＩＤコード")
        ' M_TOKUI is joined on the same MAX(得意先コード) subquery, so the F prices and names belong to
        ' the customer reported as 得意先コード. When there is no match, all F columns fall back to
        ' their COALESCE defaults.
        sql.Append("       LEFT JOIN M_TOKUI  F ON (SELECT MAX(得意先コード) FROM T_TORIHIKI WHERE COALESCE(T.削除区分, 0) = 0 AND データ区分 = T.明細データ区分 AND 発注管理番号 = T.発注管理番号) = F.得意先コード ")
        sql.Append(" WHERE 1 = 1 ")
        ' Only rows whose 削除区分 is null or 0 and whose 本社用売上日 is null or 0 are returned. Rows that
        ' already have a head-office sales date drop out of the list.
        sql.Append(" AND   COALESCE(T.削除区分,0) = " + 0.ToString())
        sql.Append(" AND   COALESCE(T.本社用売上日,0) = 0")
        sql.Append(" ORDER BY ")
        sql.Append("     T.発注管理番号")
        sql.Append("    ,T.発注行番号")

        ' The StringBuilder itself is returned, not a string, so the caller must convert it before
        ' running it.
        Return sql

    End Function

    '-----------------------------------------------------------------------
    '-- スプレッドセル設定処理
    '-----------------------------------------------------------------------
    Private Function Me_SpreadCellType(ByVal iRow As Integer _
                                       , ByVal iCol As Integer _
                                       , ByVal CellType As String _
                                       , Optional ByVal HorizontalAlignment As String = "CENTER") As Integer

        Dim daCellType As New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim inCellType As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim Integer1 As String = New String("9"c, 1)
        Dim Integer9 As String = New String("9"c, 9)
        Dim ceCellType As New FarPoint.Win.Spread.CellType.TextCellType

        ' The cell type name is compared without regard to case. "LABEL" locks the cell, removes
        ' it from tab order and paints it gray (224,224,224). "BUTTON" only paints it gray and
        ' removes the tab stop. Any other name changes only the alignment.
        Select Case CellType.ToUpper
            Case "BUTTON"
                spdSheet.Cells(iRow, iCol).TabStop = False
                spdSheet.Cells(iRow, iCol).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
            Case "LABEL"
                spdSheet.Cells(iRow, iCol).Locked = True
                spdSheet.Cells(iRow, iCol).TabStop = False
                spdSheet.Cells(iRow, iCol).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
        End Select
        ' Anything other than LEFT or RIGHT, in any case, including "CENTER", an empty string or
        ' an unknown word, centres the cell. Vertical alignment is always centred.
        Select Case HorizontalAlignment.ToUpper
            Case "LEFT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            Case "RIGHT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Case Else
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        End Select
        spdSheet.Cells(iRow, iCol).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' The result is always 0, and the calls here ignore it.
        Return 0

    End Function

    '-----------------------------------------------------------------------
    '-- 行カラー制御処理
    '-----------------------------------------------------------------------
    Private Sub Me_SpreadColor(ByVal iRow As Integer _
                               , ByVal ColoringColor As System.Drawing.Color)

        Dim wBackColor As System.Drawing.Color
        Dim wBackColor2 As System.Drawing.Color = ColoringColor

        ' When the requested colour is the focus colour, locked cells take the focus colour too,
        ' so the whole row is highlighted. Otherwise locked cells go back to the same gray that
        ' Me_SpreadCellType gives labels.
        If ColoringColor = Launcher.ColorInfo.InputFocusColor Then
            wBackColor = Launcher.ColorInfo.InputFocusColor
        Else
            wBackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
        End If

        Dim i As Integer
        ' Each column is checked in turn, so unlocked cells such as the column 0 check cell take
        ' the passed colour while locked cells take wBackColor.
        For i = 0 To spdSheet.ColumnCount - 1
            If spdSheet.Cells(iRow, i).Locked Then
                spdSheet.Cells(iRow, i).BackColor = wBackColor
            Else
                spdSheet.Cells(iRow, i).BackColor = wBackColor2
            End If
        Next i

    End Sub

    '------------------------------------
    ' 選択中の行を選択
    '------------------------------------
    Private Sub MenuAction1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAction1.Click

        ' データが無い場合
        If spdList.ActiveSheet.ActiveRowIndex < 0 Then Exit Sub
        ' An ActiveRowIndex below zero means the sheet has no rows or no active row. Otherwise the
        ' check value in column 0 of the active row is set to True.
        spdList.ActiveSheet.Cells(spdList.ActiveSheet.ActiveRowIndex, 0).Value = True

    End Sub

    '------------------------------------
    ' 選択中の行を未選択
    '------------------------------------
    Private Sub MenuAction2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAction2.Click

        ' データが無い場合
        If spdList.ActiveSheet.ActiveRowIndex < 0 Then Exit Sub
        ' This mirrors MenuAction1 and clears only the active row's check value.
        spdList.ActiveSheet.Cells(spdList.ActiveSheet.ActiveRowIndex, 0).Value = False

    End Sub

    '------------------------------------
    ' 全件 選択
    '------------------------------------
    Private Sub MenuAction3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAction3.Click

        Dim i As Integer
        ' Layout is suspended during the bulk update, and DoEvents lets the wait cursor appear
        ' before the loop runs over every row's column 0.
        spdList.SuspendLayout()
        With spdList.ActiveSheet
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            For i = 0 To .RowCount - 1
                .Cells(i, 0).Value = True
            Next
            Cursor = Cursors.Default
        End With
        spdList.ResumeLayout()

    End Sub

    '------------------------------------
    ' 全件 未選択
    '------------------------------------
    Private Sub MenuAction4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAction4.Click

        Dim i As Integer
        ' This is the same pattern as MenuAction3, but it sets every check value to False.
        spdList.SuspendLayout()
        With spdList.ActiveSheet
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            For i = 0 To .RowCount - 1
                .Cells(i, 0).Value = False
            Next
            Cursor = Cursors.Default
        End With
        spdList.ResumeLayout()

    End Sub

    '-----------------------------------------------------------------------
    '-- 帳票処理
    '-----------------------------------------------------------------------
    Private Function Me_Report(ByVal printType As BaseForm.PrintType) As Boolean

        ' A new XlsxReport is created on every call, and its template path is the startup folder
        ' joined with _REPORTPATH. Report.Start, File, one page (Page.Start to Page.End) and
        ' Report.End must run in this order before the document can be taken.
        Try
            Dim rtn As Integer = 0

            Me.repCtrl = New Xlsx.XlsxReport

            '-- 帳票ファイル名＆パス指定
            repCtrl.FileName = Application.StartupPath & _REPORTPATH

            repCtrl.Report.Start(_REPORTSHEET)

            '//[グラフのあるシート]----------------------------
            repCtrl.Report.File()
            '//-------------------------------------------------

            '//[グラフのないシート]----------------------------
            repCtrl.Page.Start(_REPORTSHEET, "1")
            ' Me_Report_Honsya fills page "1". Only a result greater than zero leads to the
            ' preview, and any other result shows the error message.
            rtn = Me_Report_Honsya()
            repCtrl.Page.End()
            '//-------------------------------------------------

            repCtrl.Report.End()

            If rtn > 0 Then
                '-- プレビュー画面に帳票を表示する
                Vi.GetDocument(repCtrl.GetDocument(_REPORTSHEET), _REPORTTITLE, 2, True)

                ' The cursor is reset and the form repainted before the modal call, so the form
                ' does not stay under a wait cursor while the preview is open.
                Me.Cursor = Cursors.Default
                Me.Refresh()
                Vi.ShowDialog(Me)
            Else
                MessageManager.ErrorMsg("帳票処理が異常終了しました")
            End If

            ' True is returned even when rtn was not positive. An exception instead shows its
            ' message and ends the function with the Boolean default, False.
            Return True
        Catch ex As Exception
            MessageManager.ErrorMsg(ex.Message)
        Finally
        End Try
    End Function

End Class
