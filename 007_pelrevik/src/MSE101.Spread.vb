' Formats and colours the cells of the form's spread sheet, switches which column group is shown,
' and works out quantities from the cell values. SpdCol gives each column its index: InputCol is
' 0, the AS_ columns run from 1 to 51, and the NF_ columns from 52 to 83. Me_SpreadCellVisible and
' Me_KeisanSuryo use these ranges as plain numbers, and both branch on the same radio buttons:
' rdb0 or rdb2 on one side, everything else on the other. Me_SpreadCellType marks label cells as
' Locked, and Me_SpreadColor later reads that flag to decide which background each cell gets.
Imports MySqlDB
Imports MyUtility
Imports FormLauncher
Imports CommonForm
Imports System.Text

Partial Public Class MSE101
    Inherits CommonForm.MasterForm

#Region "列挙型 SpreadColumn"
    ''' <summary>
    ''' Column indices for spdSheet. Inserting or moving a member shifts every later index, which
    ''' breaks the literal ranges 1 To 51 and 52 To 83 and the cell numbers 48, 51, 70 and 71 used
    ''' below.
    ''' </summary>
    Enum SpdCol As Integer
        InputCol                     '入力

        ''' <summary>
        ''' The explicit 1 only restates the default, since InputCol is already 0, and the members
        ''' that follow keep counting up from here.
        ''' </summary>
        AS_ItemC = 1                   '商品分類
        AS_ItemName                    '商品名
        AS_Price                       '価格
        AS_MakerCD                     'メーカコード
        AS_JANCD                       'JANコード
        AS_CustomerCD                  '得意先コード
        AS_CustomerName                '得意先名

        AS_Size1                       'サイズ1
        AS_Size1A                      'サイズ✕

        AS_Size2                       'サイズ2
        AS_Size2A                      'サイズ✕

        AS_Size3                       'サイズ3
        AS_Size3A                      'サイズ✕

        AS_Size4                       'サイズ4
        AS_Size4A                      'サイズ✕

        AS_Size5                       'サイズ5
        AS_Size5A                      'サイズ✕

        AS_Size6                       'サイズ6
        AS_Size6A                      'サイズ✕

        AS_Color1                      'ｶﾗｰ1
        AS_Color2                      'ｶﾗｰ2
        AS_Color3                      'ｶﾗｰ3
        AS_Color4                      'ｶﾗｰ4

        AS_Value11                     '1.1
        AS_Value12                     '1.2
        AS_Value13                     '1.3
        AS_Value14                     '1.4

        AS_Value21                     '2.1
        AS_Value22                     '2.2
        AS_Value23                     '2.3
        AS_Value24                     '2.4

        AS_Value31                     '3.1
        AS_Value32                     '3.2
        AS_Value33                     '3.3
        AS_Value34                     '3.4

        AS_Value41                     '4.1
        AS_Value42                     '4.2
        AS_Value43                     '4.3
        AS_Value44                     '4.4

        AS_Value51                     '5.1
        AS_Value52                     '5.2
        AS_Value53                     '5.3
        AS_Value54                     '5.4

        AS_Value61                     '6.1
        AS_Value62                     '6.2
        AS_Value63                     '6.3
        AS_Value64                     '6.4

        AS_ValueTotal                  '合計

        ''' <summary>
        ''' AS_ValueTotal above is 48 and AS_Irisu below is 51, the last AS_ column.
        ''' </summary>
        AS_EffectiveDate               '有効期限
        AS_RegisterDay                 '登録日

        AS_Irisu                       '入数

        ''' <summary>
        ''' NF_Hinban is 52, the first column of the second group. NF_KeikakuSuryo is 70,
        ''' NF_TotalSet is 71, and NF_BelronoUpdateYmd is 83.
        ''' </summary>
        NF_Hinban                      '品番
        NF_Hinmei                      '品名
        NF_Size                        'サイズ
        NF_Iro                         '色
        NF_SkuCode                     'SKUｺｰﾄﾞ
        NF_JanCode                     'JANｺｰﾄﾞ
        NF_ButsuryuCode                '物流ｺｰﾄﾞ
        NF_VendorCode                  '仕入れｺｰﾄﾞ
        NF_SubCode1                    'サブｺｰﾄﾞ１
        NF_SubCode2                    'サブｺｰﾄﾞ２
        NF_CaseIrisu                   'カート入数

        NF_Genka                       '原価
        NF_DaltalorBaika                 '売価
        NF_BelronoBaika1          '売価1
        NF_BelronoBaika2          '売価2
        NF_BelronoBaika3          '売価3

        NF_DaltalorSaveYmd               '保存日
        NF_SyokaiNohinYmd              '初回納品日

        NF_KeikakuSuryo                '計画数量
        NF_TotalSet                    '総セット数

        NF_YukoYmd                     '有効期限
        NF_KisetsuKbn                  '季節区分
        NF_SyohinKbn                   '商品区分
        NF_BlandCode                   'ブランドコード
        NF_AsortKbn                    'アソート区分
        NF_AsortKumiMai                'アソート組枚数
        NF_Syomikigen                  '賞味期限
        NF_TaneKbn                     '種区分
        NF_TaneKbnUpdateYmd            '種区分更新日
        NF_HaibanKbn                   '配布区分
        NF_HaibanKbnUpdateYmd          '配布区分更新日
        NF_BelronoUpdateYmd       '更新日

    End Enum
#End Region

#Region "セル設定メソッド"
    ''' <summary>
    ''' スプレッドセルの設定関数
    ''' </summary>
    ''' <param name="iRow">行</param>
    ''' <param name="iCol">列</param>
    ''' <param name="CellType">指定するセル(Label/Text/Number)</param>
    ''' <param name="HorizontalAlignment">セル内の配置:省略可(左詰=Left/中央=Center/右詰=Right)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Me_SpreadCellType(ByVal iRow As Integer _
                                        , ByVal iCol As Integer _
                                        , ByVal CellType As String _
                                        , Optional ByVal HorizontalAlignment As String = "CENTER") As Integer

        '指定セルのタイプ設定
        Select Case CellType.ToUpper
            ' Only "LABEL" changes anything here. Its cell is locked, skipped by Tab and given the
            ' same gray that Me_SpreadColor keeps on locked cells. Any other CellType value leaves
            ' the lock and colour as they are.
            Case "LABEL"
                spdSheet.Cells(iRow, iCol).Locked = True
                spdSheet.Cells(iRow, iCol).TabStop = False
                spdSheet.Cells(iRow, iCol).BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End Select

        ' Matching ignores case. The default "CENTER" and any word other than LEFT or RIGHT all
        ' fall through to centred.
        Select Case HorizontalAlignment.ToUpper
            Case "LEFT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            Case "RIGHT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Case Else
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        End Select
        spdSheet.Cells(iRow, iCol).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' The return value is always 0, whatever the arguments.
        Return 0

    End Function

#End Region

    ''' <summary>
    ''' In rdb0 or rdb2 mode, columns 0 to 51 are shown and 52 to 83 are hidden; otherwise column 0
    ''' and columns 52 to 83 are shown. Result is reset on each pass, so any column past 83 stays
    ''' hidden in both modes.
    ''' </summary>
    Private Function Me_SpreadCellVisible() As Integer
        Dim Result As Boolean = False

        If rdb0.Checked Or rdb2.Checked Then

            For i As Integer = 0 To spdSheet.ColumnCount - 1
                Result = False
                Select Case i
                    '【↓非表示(ヘッダーも)チェック項目ここから】
                    Case 0 '入力
                        Result = True
                    Case 1 To 51 '項目
                        Result = True
                    Case 52 To 83 'サイズ・数量(スプレッド横映り用)
                        Exit Select
                End Select
                spdSheet.Columns(i).Visible = Result
            Next

            ' rdb0 also hides the six size columns marked ✕ (indices 9, 11, 13, 15, 17 and 19),
            ' which stay visible under rdb2.
            If rdb0.Checked = True Then
                spdSheet.Columns(SpdCol.AS_Size1A).Visible = False
                spdSheet.Columns(SpdCol.AS_Size2A).Visible = False
                spdSheet.Columns(SpdCol.AS_Size3A).Visible = False
                spdSheet.Columns(SpdCol.AS_Size4A).Visible = False
                spdSheet.Columns(SpdCol.AS_Size5A).Visible = False
                spdSheet.Columns(SpdCol.AS_Size6A).Visible = False
            End If

        Else

            For i As Integer = 0 To spdSheet.ColumnCount - 1
                Result = False
                Select Case i
                    '【↓非表示(ヘッダーも)チェック項目ここから】
                    Case 0 '入力
                        Result = True
                    Case 1 To 51 '項目
                        Exit Select
                    Case 52 To 83 'サイズ・数量(スプレッド横映り用)
                        Result = True
                End Select
                spdSheet.Columns(i).Visible = Result
            Next

        End If

        Return 0

    End Function

    ''' <summary>
    ''' Unlocked cells always get ColoringColor. Locked cells get that colour only when it equals
    ''' the input focus colour, and otherwise go back to the label gray.
    ''' </summary>
    Private Sub Me_SpreadColor(ByVal iRow As Integer, _
                               ByVal ColoringColor As System.Drawing.Color)

        Dim RGBBuff As System.Drawing.Color
        If ColoringColor = Launcher.ColorInfo.InputFocusColor Then
            RGBBuff = Launcher.ColorInfo.InputFocusColor
        Else
            RGBBuff = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If

        '【イエロー以外は色を付ける】
        For iCol As Integer = 0 To spdSheet.ColumnCount - 1
            If spdSheet.Cells(iRow, iCol).Locked = True Then
                spdSheet.Cells(iRow, iCol).BackColor = RGBBuff
            Else
                spdSheet.Cells(iRow, iCol).BackColor = ColoringColor
            End If
        Next

    End Sub


    ''' <summary>
    ''' 数量の計算
    ''' </summary>
    ''' <param name="i">行数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Me_KeisanSuryo(ByVal i As Integer) As Decimal

        Dim des_irisu As Decimal = Decimal.Zero
        Dim des_caseirisu As Decimal = Decimal.Zero
        Dim des_totalset As Decimal = Decimal.Zero
        Dim ctn_irisu As Decimal = Decimal.Zero
        Dim ctn_suryo As Decimal = Decimal.Zero

        Dim Result As Decimal = 0D

        Dim setHasu As String

        If rdb0.Checked Or rdb2.Checked Then

            ' Columns 48, 51 and 71 are AS_ValueTotal, AS_Irisu and NF_TotalSet in SpdCol, each
            ' read with 0 passed to nz as the fallback.
            des_irisu = MyUtility.clsUtil.nz(spdSheet.Cells(i, 48).Value, 0)
            des_caseirisu = MyUtility.clsUtil.nz(spdSheet.Cells(i, 51).Value, 0)
            des_totalset = MyUtility.clsUtil.nz(spdSheet.Cells(i, 71).Value, 0)

            ' When column 48 is 0, ctn_irisu stays 0. The next check then leaves ctn_suryo at 0
            ' too, so neither division runs with a zero divisor.
            If des_irisu <> 0 Then
                ctn_irisu = des_caseirisu / des_irisu
                ctn_irisu = MyUtility.clsUtil.ToRoundDown(ctn_irisu, 0)
            End If

            ' ctn_suryo is NF_TotalSet divided by the rounded-down ratio of column 51 to column
            ' 48, rounded up.
            If ctn_irisu <> 0 Then
                ctn_suryo = des_totalset / ctn_irisu
                ctn_suryo = MyUtility.clsUtil.ToRoundUp(ctn_suryo, 0)
            End If

            ' The formula adds 60 to the set total and carton count, then rounds up to the next
            ' multiple of 10. For example, with column 48 at 12, column 51 at 50 and column 71 at
            ' 30: 50/12 rounds down to 4, 30/4 = 7.5 rounds up to 8, and (60+30+8)/10 = 9.8 rounds
            ' up to 10, giving 100.
            Result = (60D + des_totalset + ctn_suryo) / 10D
            Result = MyUtility.clsUtil.ToRoundUp(Result, 0)
            Result = Result * 10D

        Else

            ' Column 70 is NF_KeikakuSuryo, multiplied by the rate in num_KeisanRitsu. With 0 as
            ' the nz fallback, an empty rate yields 0.
            Result = MyUtility.clsUtil.nz(spdSheet.Cells(i, 70).Value, 0)
            Result = Result * CDec(MyUtility.clsUtil.nz(num_KeisanRitsu.OutValue, 0))
            setHasu = cbxHasu.OutValue
            ' The cbxHasu value picks the rounding. For example, 123 × 1.05 = 129.15 gives 129
            ' under "0" or "1" and 130 under "2". Any other value returns the product unrounded.
            Select Case setHasu
                Case "0"    '四捨五入
                    Result = MyUtility.clsUtil.ToHalfAdjust(Result, 0)
                Case "1"    '切り捨て
                    Result = MyUtility.clsUtil.ToRoundDown(Result, 0)
                Case "2"    '切り上げ
                    Result = MyUtility.clsUtil.ToRoundUp(Result, 0)
            End Select

        End If

        Return Result

    End Function

    ''' <summary>
    ''' セット数取得
    ''' </summary>
    ''' <param name="MakerCd">メーカーコード</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Me_NefudaSoSet(ByVal MakerCd As String) As Decimal

        ' Returns the largest 総セット数 in T_TORIHIKI for rows whose 取引区分 is 1 and whose trimmed 品番
        ' equals the trimmed MakerCd.
        Dim strSQL As New StringBuilder
        Dim dt As DataTable
        Dim Result As Decimal = 0D

        strSQL.Length = 0
        strSQL.Append(" SELECT ")
        strSQL.Append("     取引区分 ")
        strSQL.Append("    ,品番 ")
        strSQL.Append("    ,MAX(総セット数) AS 総セット数 ")
        strSQL.Append(" FROM ")
        strSQL.Append("    T_TORIHIKI")
        strSQL.Append(" WHERE 1 = 1 ")
        ' COALESCE counts a NULL 取引区分 as 0, so those rows never match 1.
        strSQL.Append(" AND   COALESCE(取引区分,0)   = " + (1).ToString())
        ' Doubling single quotes keeps a quote inside the code from ending the SQL string literal.
        ' Both sides are trimmed, so surrounding spaces do not affect the match.
        strSQL.Append(" AND   LTRIM(RTRIM(品番)) = '" + MakerCd.Trim().Replace("'", "''") + "'")
        strSQL.Append(" GROUP BY ")
        strSQL.Append("     取引区分 ")
        strSQL.Append("    ,品番 ")

        dt = SqlDB.SqlSelect(strSQL.ToString)

        ' Returns 0 when no row matches.
        If dt.Rows.Count = 0 Then Return Decimal.Zero

        ' Grouping is on the untrimmed 品番, so stored values that differ only by spaces come back
        ' as separate rows, and only the first row is read here. A NULL maximum passes 0 to nz as
        ' the fallback.
        Result = MyUtility.clsUtil.nz(dt.Rows(0).Item("総セット数"), 0)

        Return Result

    End Function

End Class
