' Builds the grid side of the MSE102 form: an enum fixes the column index of every spreadsheet
' column, clear routines reset input controls and the sheet, and a query builder produces the
' SELECT over T_TORIHIKI filtered by the form's radio buttons and inputs. Cell-type and
' column-visibility helpers configure single cells and decide which column groups show, depending
' on which transaction-kind radio button is checked, and a coloring helper repaints a row
' according to each cell's lock state. Context-menu handlers set or clear the selection flag in
' column 0 for the active row or for every row. Every helper indexes cells through SpdCol, so the
' enum values must match the sheet's physical column order.
Imports Microsoft.Office.Interop
Imports FarPoint.Win
Imports MyUtility.clsUtil

Partial Public Class MSE102
    Inherits CommonForm.MasterForm

#Region "列挙型定義"
    '                      ┌INPUTコントロール定義
    Enum SpdCol As Integer
        ''' <summary>
        ''' Column 0 holds the row selection flag; the menu handlers below write True or False into
        ''' column 0 by number rather than through this name, so this value must stay 0.
        ''' </summary>
        InputCol = 0

        ''' <summary>
        ''' Values run from 0 to 118 without gaps, and Me_SpreadCellVisible selects columns with
        ''' Case X To Y ranges over each prefix group (AS_, NF_, ED_, EX_), so a column inserted
        ''' inside a group's numeric range is shown or hidden with that group.
        ''' </summary>
        KanriNo = 1
        EdaNo = 2
        EditBtn = 3
        AS_ItemC = 4
        AS_ItemName = 5
        AS_Price = 6
        AS_MakerCD = 7
        AS_JANCD = 8
        AS_CustomerCD = 9
        AS_CustomerName = 10
        AS_Size1 = 11
        AS_Size1Name = 12
        AS_Size1A = 13
        AS_Size2 = 14
        AS_Size2Name = 15
        AS_Size2A = 16
        AS_Size3 = 17
        AS_Size3Name = 18
        AS_Size3A = 19
        AS_Size4 = 20
        AS_Size4Name = 21
        AS_Size4A = 22
        AS_Size5 = 23
        AS_Size5Name = 24
        AS_Size5A = 25
        AS_Size6 = 26
        AS_Size6Name = 27
        AS_Size6A = 28
        AS_Color1 = 29
        AS_Color2 = 30
        AS_Color3 = 31
        AS_Color4 = 32
        AS_Value11 = 33
        AS_Value12 = 34
        AS_Value13 = 35
        AS_Value14 = 36
        AS_Value21 = 37
        AS_Value22 = 38
        AS_Value23 = 39
        AS_Value24 = 40
        AS_Value31 = 41
        AS_Value32 = 42
        AS_Value33 = 43
        AS_Value34 = 44
        AS_Value41 = 45
        AS_Value42 = 46
        AS_Value43 = 47
        AS_Value44 = 48
        AS_Value51 = 49
        AS_Value52 = 50
        AS_Value53 = 51
        AS_Value54 = 52
        AS_Value61 = 53
        AS_Value62 = 54
        AS_Value63 = 55
        AS_Value64 = 56
        AS_ValueTotal = 57
        AS_EffectiveDate = 58
        AS_RegisterDay = 59
        AS_Irisu = 60

        ''' <summary>
        ''' The NF_ group (61 to 92) is shown only when neither rdb0 nor rdb2 is checked; the AS_
        ''' group above is shown only in the opposite case.
        ''' </summary>
        NF_Hinban = 61
        NF_Hinmei = 62
        NF_Size = 63
        NF_Iro = 64
        NF_SkuCode = 65
        NF_JanCode = 66
        NF_ButsuryuCode = 67
        NF_VendorCode = 68
        NF_SubCode1 = 69
        NF_SubCode2 = 70
        NF_CaseIrisu = 71
        NF_Genka = 72
        NF_DaltalorBaika = 73
        NF_BelronoBaika1 = 74
        NF_BelronoBaika2 = 75
        NF_BelronoBaika3 = 76
        NF_DaltalorSaveYmd = 77
        NF_SyokaiNohinYmd = 78
        NF_KeikakuSuryo = 79
        NF_TotalSet = 80
        NF_YukoYmd = 81
        NF_KisetsuKbn = 82
        NF_SyohinKbn = 83
        NF_BlandCode = 84
        NF_AsortKbn = 85
        NF_AsortKumiMai = 86
        NF_Syomikigen = 87
        NF_TaneKbn = 88
        NF_TaneKbnUpdateYmd = 89
        NF_HaibanKbn = 90
        NF_HaibanKbnUpdateYmd = 91
        NF_BelronoUpdateYmd = 92

        ''' <summary>
        ''' The HC_ columns (93 to 98) fall into no range in Me_SpreadCellVisible, so they reach
        ''' Case Else and stay hidden in both modes.
        ''' </summary>
        HC_OrderNo = 93
        HC_Hinban = 94
        HC_FileName = 95
        HC_SyukkaKiboYmd = 96
        HC_Horumarin = 97
        HC_Biko = 98

        ED_RefNo = 99
        ED_IndexNo = 100
        ED_JisyaVendorCode = 101
        ED_JisyaVendorBtn = 102
        ED_JisyaVendorName = 103
        ED_NohinsakiCode = 104
        ED_NohinsakiBtn = 105
        ED_NohinsakiName = 106
        ED_TokuisakiCode = 107
        ED_TokuisakiBtn = 108
        ED_TokuisakiName = 109
        ED_Datakbn = 110

        ''' <summary>
        ''' The MR_ columns (111 to 114) also reach Case Else and are hidden, except MR_NokiYmd,
        ''' which Me_SpreadCellVisible forces visible after its loops.
        ''' </summary>
        MR_Omosa = 111
        MR_Kosu = 112
        MR_NokiYmd = 113
        MR_Nohinsu = 114

        EX_KeisanSuryo = 115
        EX_FukusyaKbn = 116
        EX_HacchuKanriNo = 117

        ''' <summary>
        ''' This column lies outside the AS_ItemC To AS_Irisu range and is hidden explicitly after
        ''' both visibility loops, so it never shows in either mode.
        ''' </summary>
        AS_SAIKEISAN_NEFUDA_SOSET = 118

    End Enum

#End Region

#Region "FORM CLEAR"
    ''' <summary>
    ''' 項目クリア処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormClearKey()
    End Sub

    ''' <summary>
    ''' 項目クリア処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormClearItem()
        ' Only the form's direct Controls collection is walked, so controls placed inside panels
        ' or group boxes are not visited; each control is dispatched on its upper-cased runtime
        ' type name.
        For Each obj As Object In Me.Controls

            Dim s As String = TypeName(obj).ToUpper()

            If s = "EXDATE" Then

            ElseIf s = "EXTEXT" Then

            ElseIf s = "EXNUMBER" Then
                ' A numeric input is cleared by assigning an empty string to InValue.
                DirectCast(obj, CommonControl.ExNumber).InValue = String.Empty
            ElseIf s = "EXLABEL" Then
                ' Only labels whose Name begins with "DSP" in any letter case are cleared;
                ' Substring(0, 3) is taken before the comparison, so every ExLabel on the form
                ' needs a name of at least three characters.
                If DirectCast(obj, CommonControl.ExLabel).Name.Substring(0, 3).ToUpper = "DSP" Then
                    DirectCast(obj, CommonControl.ExLabel).InValue = String.Empty
                End If
            End If
        Next

        'スプレッドの初期化
        FormClearSpread()
    End Sub

    ''' <summary>
    ''' スプレッドの初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormClearSpread()

        'スプレッドの初期化
        spdSheet.RowCount = 0

        'スクロールバーを先頭に
        spdList.SetViewportTopRow(0, 0)

    End Sub

#End Region

    ''' <summary>
    ''' Produces the complete SELECT statement, not only a condition, reading rdb0, rdb2, rdbWhere0,
    ''' the two date controls and txt_Hinban at call time, so it must run after the user has set the
    ''' search conditions.
    ''' </summary>
    Private Function Me_DataSql() As System.Text.StringBuilder

        '条件の作成（ストアドプロシージャ）
        Dim sWhere As New System.Text.StringBuilder
        sWhere.Length = 0


        '取引テーブル関係
        sWhere.Append(" SELECT ")
        ' Every transaction column is selected by name; the three name columns and the set-count
        ' subquery follow 発注管理番号 at the end of the list.
        sWhere.Append("     T.削除区分 ")
        sWhere.Append("    ,T.更新端末 ")
        sWhere.Append("    ,T.更新日時 ")
        sWhere.Append("    ,T.取込日 ")
        sWhere.Append("    ,T.取込時間 ")
        sWhere.Append("    ,T.取引区分 ")
        sWhere.Append("    ,T.管理番号 ")
        sWhere.Append("    ,T.枝番 ")
        sWhere.Append("    ,T.ＩｔｅｍＣ ")
        sWhere.Append("    ,T.ＩｔｅｍＮａｍｅ ")
        sWhere.Append("    ,T.Ｐｒｉｃｅ ")
        sWhere.Append("    ,T.ＭａｋｅｒＣＤ ")
        sWhere.Append("    ,T.ＪＡＮＣＤ ")
        sWhere.Append("    ,T.ＣｕｓｔｏｍｅｒＣＤ ")
        sWhere.Append("    ,T.ＣｕｓｔｏｍｅｒＮａｍｅ ")
        sWhere.Append("    ,T.Ｓｉｚｅ１ ")
        sWhere.Append("    ,T.Ｓｉｚｅ２ ")
        sWhere.Append("    ,T.Ｓｉｚｅ３ ")
        sWhere.Append("    ,T.Ｓｉｚｅ４ ")
        sWhere.Append("    ,T.Ｓｉｚｅ５ ")
        sWhere.Append("    ,T.Ｓｉｚｅ６ ")
        sWhere.Append("    ,T.Ｓｉｚｅ１名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ２名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ３名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ４名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ５名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ６名 ")
        sWhere.Append("    ,T.Ｓｉｚｅ１Ａ ")
        sWhere.Append("    ,T.Ｓｉｚｅ２Ａ ")
        sWhere.Append("    ,T.Ｓｉｚｅ３Ａ ")
        sWhere.Append("    ,T.Ｓｉｚｅ４Ａ ")
        sWhere.Append("    ,T.Ｓｉｚｅ５Ａ ")
        sWhere.Append("    ,T.Ｓｉｚｅ６Ａ ")
        sWhere.Append("    ,T.Ｃｏｌｏｒ１ ")
        sWhere.Append("    ,T.Ｃｏｌｏｒ２ ")
        sWhere.Append("    ,T.Ｃｏｌｏｒ３ ")
        sWhere.Append("    ,T.Ｃｏｌｏｒ４ ")
        sWhere.Append("    ,T.値１１ ")
        sWhere.Append("    ,T.値１２ ")
        sWhere.Append("    ,T.値１３ ")
        sWhere.Append("    ,T.値１４ ")
        sWhere.Append("    ,T.値２１ ")
        sWhere.Append("    ,T.値２２ ")
        sWhere.Append("    ,T.値２３ ")
        sWhere.Append("    ,T.値２４ ")
        sWhere.Append("    ,T.値３１ ")
        sWhere.Append("    ,T.値３２ ")
        sWhere.Append("    ,T.値３３ ")
        sWhere.Append("    ,T.値３４ ")
        sWhere.Append("    ,T.値４１ ")
        sWhere.Append("    ,T.値４２ ")
        sWhere.Append("    ,T.値４３ ")
        sWhere.Append("    ,T.値４４ ")
        sWhere.Append("    ,T.値５１ ")
        sWhere.Append("    ,T.値５２ ")
        sWhere.Append("    ,T.値５３ ")
        sWhere.Append("    ,T.値５４ ")
        sWhere.Append("    ,T.値６１ ")
        sWhere.Append("    ,T.値６２ ")
        sWhere.Append("    ,T.値６３ ")
        sWhere.Append("    ,T.値６４ ")
        sWhere.Append("    ,T.合計 ")
        sWhere.Append("    ,T.ＥｆｆｅｃｔｉｖｅＤａｔｅ ")
        sWhere.Append("    ,T.ＲｅｇｉｓｔｅｒＤａｙ ")
        sWhere.Append("    ,T.入り数 ")
        sWhere.Append("    ,T.品番 ")
        sWhere.Append("    ,T.品名 ")
        sWhere.Append("    ,T.サイズ ")
        sWhere.Append("    ,T.色 ")
        sWhere.Append("    ,T.ＳＫＵコード ")
        sWhere.Append("    ,T.ＪＡＮコード ")
        sWhere.Append("    ,T.物流コード ")
        sWhere.Append("    ,T.ベンダーコード ")
        sWhere.Append("    ,T.サブコード１ ")
        sWhere.Append("    ,T.サブコード２ ")
        sWhere.Append("    ,T.ケース入数 ")
        sWhere.Append("    ,T.原価 ")
        sWhere.Append("    ,T.ハリマ売価 ")
        sWhere.Append("    ,T.西松屋売価１ ")
        sWhere.Append("    ,T.西松屋売価２ ")
        sWhere.Append("    ,T.西松屋売価３ ")
        sWhere.Append("    ,T.ハリマ登録日 ")
        sWhere.Append("    ,T.初回納品日 ")
        sWhere.Append("    ,T.計画数量 ")
        sWhere.Append("    ,T.総セット数 ")
        sWhere.Append("    ,T.有効年月日 ")
        sWhere.Append("    ,T.季節区分 ")
        sWhere.Append("    ,T.商品区分 ")
        sWhere.Append("    ,T.ブランドコード ")
        sWhere.Append("    ,T.アソート区分 ")
        sWhere.Append("    ,T.アソート組枚数 ")
        sWhere.Append("    ,T.賞味期限区分 ")
        sWhere.Append("    ,T.値付区分 ")
        sWhere.Append("    ,T.値付区分更新日 ")
        sWhere.Append("    ,T.廃番区分 ")
        sWhere.Append("    ,T.廃番区分更新日 ")
        sWhere.Append("    ,T.西松屋修正日 ")
        sWhere.Append("    ,T.ＯｒｄｅｒＮｏ ")
        sWhere.Append("    ,T.主品番 ")
        sWhere.Append("    ,T.ファイル名 ")
        sWhere.Append("    ,T.出荷希望日 ")
        sWhere.Append("    ,T.ホルマリン検査区分 ")
        sWhere.Append("    ,T.備考 ")
        sWhere.Append("    ,T.ＲｅｆＮｏ ")
        sWhere.Append("    ,T.ＩＮＤＥＸＮｏ ")
        sWhere.Append("    ,T.自社ベンダーコード ")
        sWhere.Append("    ,T.納品先コード ")
        sWhere.Append("    ,T.得意先コード ")
        sWhere.Append("    ,T.データ区分 ")
        sWhere.Append("    ,T.重さ ")
        sWhere.Append("    ,T.個数 ")
        sWhere.Append("    ,T.納期 ")
        sWhere.Append("    ,T.納品数 ")
        sWhere.Append("    ,T.計算数量 ")
        sWhere.Append("    ,T.複写区分 ")
        sWhere.Append("    ,T.発注管理番号 ")
        'ADD START 2014/02/09 得意先名称・自社ベンダー名称・納品先名称取得
        sWhere.Append("    ,COALESCE(TK.得意先名,'')   AS 得意先名")
        ' The vendor and delivery-destination names both come from M_MEISYO, joined twice under
        ' different aliases on 区分ＩＤコード; COALESCE turns a missing match into an empty string, so
        ' these three name columns are never NULL.
        sWhere.Append("    ,COALESCE(VN.区分名称,'')   AS 自社ベンダー名")
        sWhere.Append("    ,COALESCE(NH.区分名称,'')   AS 納品先名")
        'ADD END 2014/02/09 得意先名称・自社ベンダー名称・納品先名称取得
        'ADD START 2015/04/07 春物・新商品・値札総セット数取得
        sWhere.Append("    ,(SELECT MAX(総セット数) FROM T_TORIHIKI WHERE COALESCE(取引区分,0) = " & 1.ToString & " AND LTRIM(RTRIM(品番)) = LTRIM(RTRIM(T.ＭａｋｅｒＣＤ))) AS 値札総セット数")
        'ADD END 2015/04/07 春物・新商品・値札総セット数取得
        sWhere.Append(" FROM ")
        ' The alias T is what the joins, the conditions and the correlated subquery for 値札総セット数
        ' refer to; that subquery takes the largest 総セット数 among kind-1 rows whose trimmed 品番
        ' equals this row's trimmed ＭａｋｅｒＣＤ.
        sWhere.Append("    T_TORIHIKI T")
        'ADD START 2014/02/09 得意先名称・自社ベンダー名称・納品先名称取得
        sWhere.Append("       LEFT JOIN M_TOKUI  TK ON T.得意先コード        = TK.得意先コード")
        ' LEFT JOIN keeps transactions that have no matching master row; for those rows the
        ' COALESCE above yields an empty name.
        sWhere.Append("       LEFT JOIN M_MEISYO VN ON T.自社ベンダーコード  = VN.区分ＩＤコード")
        sWhere.Append("       LEFT JOIN M_MEISYO NH ON T.納品先コード        = NH.区分ＩＤコード")
        'ADD END 2014/02/09 得意先名称・自社ベンダー名称・納品先名称取得
        sWhere.Append(" WHERE 1 = 1 ")
        ' WHERE 1 = 1 lets every later condition start with AND; a NULL delete flag is treated as
        ' 0, so rows with no flag set are included.
        sWhere.Append(" AND   COALESCE(T.削除区分,0)   = " & 0.ToString)
        '取引区分
        'MOD START 2014/03/13 検索項目修正
        If rdb0.Checked = True Then
            ' The transaction kind comes from the radio buttons: rdb0 gives 0, rdb2 gives 2, and
            ' any other state, including neither being checked, gives 1.
            sWhere.Append(" AND   T.取引区分 = " & 0)
        ElseIf rdb2.Checked = True Then
            sWhere.Append(" AND   T.取引区分 = " & 2)
        Else
            sWhere.Append(" AND   T.取引区分 = " & 1)
        End If
        'MOD E N D 2014/03/13 検索項目修正

        '取込日(○)／品番(●)検索
        If rdbWhere0.Checked = True Then
            '取込日
            sWhere.Append(" AND   T.取込日 >= " & CInt(nz(dte_SyoriYmdStart.YMDValue, 0)).ToString)
            ' Both date bounds are inclusive; nz maps a missing YMDValue to 0, so an empty end
            ' date produces "<= 0" and an empty start date produces ">= 0".
            sWhere.Append(" AND   T.取込日 <= " & CInt(nz(dte_SyoriYmdEnd.YMDValue, 0)).ToString)
        Else

            ' In item-number mode, kinds 0 and 2 compare ＩｔｅｍＣ while kind 1 compares 品番, both by
            ' exact equality; single quotes are doubled, so an input of O'B is written as 'O''B'.
            If rdb0.Checked = True Or rdb2.Checked = True Then
                sWhere.Append(" AND   T.ＩｔｅｍＣ = '" & nz(txt_Hinban.OutValue, "").ToString.Replace("'", "''") & "'")
            Else
                sWhere.Append(" AND   T.品番 = '" & nz(txt_Hinban.OutValue, "").ToString.Replace("'", "''") & "'")
            End If
        End If

        ' Rows come back grouped by kind, then by management number, with branch numbers in
        ' sequence inside each number.
        sWhere.Append(" ORDER BY ")
        sWhere.Append("     T.取引区分 ")
        sWhere.Append("    ,T.管理番号 ")
        sWhere.Append("    ,T.枝番 ")

        ' The builder itself is returned, and the caller turns it into text.
        Return sWhere

    End Function

    ''' <summary>
    ''' Styles one cell by a case-insensitive type keyword and then sets its alignment; an unknown
    ''' keyword changes nothing but the alignment, and the function always returns 0.
    ''' </summary>
    Private Function Me_SpreadCellType(ByVal iRow As Integer, ByVal iCol As Integer, ByVal CellType As String, Optional ByVal HorizontalAlignment As String = "CENTER") As Integer

        Dim cell_num As FarPoint.Win.Spread.CellType.NumberCellType
        Dim cell_str As FarPoint.Win.Spread.CellType.TextCellType
        Dim cell_date As FarPoint.Win.Spread.CellType.DateTimeCellType

        ' The digit limits for the three code columns come from the class's code-length fields;
        ' each is raised to 1 when zero, so the runs of nines built below are never empty.
        Dim i_SizeNameLen As Integer = _CodeLenVendor
        Dim i_ChildSizeNameLen As Integer = _CodeLenNohinsaki
        Dim i_ColorNameLen As Integer = _CodeLenTokui

        Dim str_size As String
        Dim str_ChildSize As String
        Dim str_color As String
        Dim str_color_ As String
        Dim str_num_max As String

        If i_SizeNameLen = 0 Then
            i_SizeNameLen = 1
        End If

        If i_ChildSizeNameLen = 0 Then
            i_ChildSizeNameLen = 1
        End If

        If i_ColorNameLen = 0 Then
            i_ColorNameLen = 1
        End If

        ' Each maximum is a run of nines: a length of 4 gives "9999" and MaximumValue 9999;
        ' lengths must stay at 9 or below for CInt to hold the result within Integer range.
        str_size = New String("9"c, i_SizeNameLen)
        str_ChildSize = New String("9"c, i_ChildSizeNameLen)
        str_color_ = New String("9"c, i_ColorNameLen)
        str_color = New String("9"c, 1)
        str_num_max = New String("9"c, 9)

        '初期設定
        cell_num = New FarPoint.Win.Spread.CellType.NumberCellType
        ' Fresh cell-type objects are made on every call, so each configured cell gets its own
        ' instance and changing one cell's limits does not affect another.
        cell_str = New FarPoint.Win.Spread.CellType.TextCellType
        cell_date = New FarPoint.Win.Spread.CellType.DateTimeCellType

        ' CHECK and BUTTON set only tab stop and color, leaving whatever CellType the cell already
        ' has.
        Select Case CellType.ToUpper
            Case "CHECK"
                spdSheet.Cells(iRow, iCol).TabStop = True
                spdSheet.Cells(iRow, iCol).BackColor = Color.White

            Case "BUTTON"
                spdSheet.Cells(iRow, iCol).TabStop = False
                ' Gray 224,224,224 marks non-editable cells; Me_SpreadColor uses the same gray for
                ' locked cells.
                spdSheet.Cells(iRow, iCol).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))

            Case "LABEL"
                ' LABEL locks the cell, and that lock state is what Me_SpreadColor reads later to
                ' choose the background.
                spdSheet.Cells(iRow, iCol).Locked = True
                spdSheet.Cells(iRow, iCol).TabStop = False
                spdSheet.Cells(iRow, iCol).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))

            Case "DATE"
                spdSheet.Cells(iRow, iCol).BackColor = Color.White

                Select Case iCol
                    ' Only MR_NokiYmd receives a date cell type with the yyyy/MM/dd format; other
                    ' columns passed as DATE get only a white background.
                    Case SpdCol.MR_NokiYmd

                        cell_date.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
                        cell_date.UserDefinedFormat = "yyyy/MM/dd"
                        spdSheet.Cells(iRow, iCol).CellType = cell_date
                End Select

            Case "TEXT"
                spdSheet.Cells(iRow, iCol).BackColor = Color.White

                'ADD START 2014/06/12 条件追加
                Select Case iCol
                    ' Text limits are 1 character for the selection column, 10 for RefNo and 15
                    ' for IndexNo; any other TEXT column keeps its existing cell type.
                    Case SpdCol.InputCol
                        '取引区分は1桁固定
                        cell_str.MaxLength = 1
                        spdSheet.Cells(iRow, iCol).CellType = cell_str
                    Case SpdCol.ED_RefNo
                        cell_str.MaxLength = 10
                        spdSheet.Cells(iRow, iCol).CellType = cell_str

                    Case SpdCol.ED_IndexNo
                        cell_str.MaxLength = 15
                        spdSheet.Cells(iRow, iCol).CellType = cell_str
                End Select
                'ADD E N D 2014/06/12 条件追加

            Case "NUMBER"
                spdSheet.Cells(iRow, iCol).BackColor = Color.White
                'ADD START 2014/04/09 入力有効桁数設定
                Select Case iCol
                    ' Code columns accept whole numbers from 0 up to the nines bound built from
                    ' their code length.
                    Case SpdCol.ED_JisyaVendorCode

                        cell_num.DecimalPlaces = 0
                        cell_num.MinimumValue = 0
                        cell_num.MaximumValue = CInt(nz(str_size, 0))
                        spdSheet.Cells(iRow, iCol).CellType = cell_num

                    Case SpdCol.ED_NohinsakiCode

                        cell_num.DecimalPlaces = 0
                        cell_num.MinimumValue = 0
                        cell_num.MaximumValue = CInt(nz(str_ChildSize, 0))
                        spdSheet.Cells(iRow, iCol).CellType = cell_num

                    Case SpdCol.ED_TokuisakiCode

                        cell_num.DecimalPlaces = 0
                        cell_num.MinimumValue = 0
                        cell_num.MaximumValue = CInt(nz(str_color_, 0))
                        spdSheet.Cells(iRow, iCol).CellType = cell_num

                    ' The data kind is limited to a single digit, 0 through 9.
                    Case SpdCol.ED_Datakbn
                        cell_num.DecimalPlaces = 0
                        cell_num.MinimumValue = 0
                        cell_num.MaximumValue = CInt(nz(str_color, 0))
                        spdSheet.Cells(iRow, iCol).CellType = cell_num

                        'ADD START 2015/03/26 三桁増やす
                    Case SpdCol.EX_KeisanSuryo
                        ' The calculated quantity accepts whole numbers from -999,999,999 to
                        ' 999,999,999 shown with thousands separators; CDec is used for the bound.
                        cell_num.DecimalPlaces = 0

                        cell_num.Separator = ","
                        cell_num.ShowSeparator = True
                        cell_num.MinimumValue = CDec(nz(str_num_max, 0)) * -1
                        cell_num.MaximumValue = CDec(nz(str_num_max, 0))
                        spdSheet.Cells(iRow, iCol).CellType = cell_num
                        'ADD END 2015/03/26 三桁増やす
                End Select
                'ADD E N D 2014/04/09 入力有効桁数設定

        End Select


        '文字の配置を指定します（ＨＯＲＩＺＯＮＴＡＬ）
        '   Left    :左寄せ
        '   Right   :右寄せ
        '   上記以外  :中央寄せ
        Select Case HorizontalAlignment.ToUpper
            ' Any value other than LEFT or RIGHT, including the default, centers the text.
            Case "LEFT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = Spread.CellHorizontalAlignment.Left
            Case "RIGHT"
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = Spread.CellHorizontalAlignment.Right
            Case Else
                spdSheet.Cells(iRow, iCol).HorizontalAlignment = Spread.CellHorizontalAlignment.Center
        End Select

        '文字の配置を指定します（ＶＥＲＴＩＣＡＬ）
        spdSheet.Cells(iRow, iCol).VerticalAlignment = Spread.CellVerticalAlignment.Center

        ' No path returns a value other than 0.
        Return 0
    End Function

    '-------------------------------------------------------------------------------
    ' スプレッドの表示列の設定を行う
    '-------------------------------------------------------------------------------
    Private Function Me_SpreadCellVisible() As Integer

        ' The two loops differ only in the AS_ and NF_ groups: kinds 0 and 2 show the AS_ group,
        ' kind 1 shows the NF_ group; EdaNo, HC_ and MR_ columns reach Case Else and stay hidden
        ' in both.
        Dim bl_Display As Boolean = False

        If rdb0.Checked = True Or rdb2.Checked = True Then

            '非表示にする項目を設定する（主に品番・品名・納期日イメージ以外）
            For i As Integer = 0 To spdSheet.ColumnCount - 1

                ' Reset on each column so that any column not matched below ends up hidden.
                bl_Display = False

                Select Case i
                    '選択
                    Case SpdCol.InputCol
                        bl_Display = True

                        '管理番号
                    Case SpdCol.KanriNo
                        bl_Display = True

                        '編集
                    Case SpdCol.EditBtn
                        bl_Display = True

                    Case SpdCol.AS_ItemC To SpdCol.AS_Irisu
                        bl_Display = True

                    ' Matching the NF_ range with an empty body leaves those columns hidden in
                    ' this mode.
                    Case SpdCol.NF_Hinban To SpdCol.NF_BelronoUpdateYmd

                    Case SpdCol.ED_RefNo To SpdCol.ED_Datakbn
                        bl_Display = True

                        '計算数量
                    Case SpdCol.EX_KeisanSuryo To SpdCol.EX_HacchuKanriNo
                        bl_Display = True

                    Case Else


                End Select

                ' The loop runs to ColumnCount, so any column beyond 118 is also hidden.
                spdSheet.Columns(i).Visible = bl_Display
            Next

        Else

            'ADD START 2014/06/14 表示列制御
            For i As Integer = 0 To spdSheet.ColumnCount - 1

                bl_Display = False

                Select Case i
                    '選択
                    Case SpdCol.InputCol
                        bl_Display = True

                        '管理番号
                    Case SpdCol.KanriNo
                        bl_Display = True

                        '編集
                    Case SpdCol.EditBtn
                        bl_Display = True

                    ' The AS_ range is matched with an empty body, so in this mode those columns
                    ' stay hidden.
                    Case SpdCol.AS_ItemC To SpdCol.AS_Irisu

                    Case SpdCol.NF_Hinban To SpdCol.NF_BelronoUpdateYmd
                        bl_Display = True

                    Case SpdCol.ED_RefNo To SpdCol.ED_Datakbn
                        bl_Display = True

                        '計算数量
                    Case SpdCol.EX_KeisanSuryo To SpdCol.EX_HacchuKanriNo
                        bl_Display = True


                    Case Else
                End Select

                spdSheet.Columns(i).Visible = bl_Display
            Next

        End If

        ' These two settings run after either loop and override it, so the recalculated set-count
        ' column is always hidden and the delivery-date column is always shown.
        spdSheet.Columns(SpdCol.AS_SAIKEISAN_NEFUDA_SOSET).Visible = False

        'デフォルト表示列
        spdSheet.Columns(SpdCol.MR_NokiYmd).Visible = True
        'ADD E N D 2014/06/14 表示列制御

        Return 0

    End Function

    ''' <summary>
    ''' Repaints every cell of one row: unlocked cells take the given color, and locked cells take
    ''' the focus color only when that is the color passed, otherwise gray; for example, passing
    ''' White gives white editable cells and gray locked ones.
    ''' </summary>
    Private Sub Me_SpreadColor(ByVal iRow As Integer, ByVal ColoringColor As System.Drawing.Color)

        Dim Buff_FC As System.Drawing.Color = ColoringColor

        Dim Buff_BC As System.Drawing.Color

        ' Comparing against the launcher's focus color lets a focused row paint its locked cells
        ' with the same highlight.
        If ColoringColor = FormLauncher.Launcher.ColorInfo.InputFocusColor Then
            Buff_BC = FormLauncher.Launcher.ColorInfo.InputFocusColor
        Else
            Buff_BC = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
        End If

        ' Lock state is read per cell, so locks set by Me_SpreadCellType with LABEL decide which
        ' cells turn gray.
        For i As Integer = 0 To spdSheet.ColumnCount - 1

            If spdSheet.Cells(iRow, i).Locked = True Then
                spdSheet.Cells(iRow, i).BackColor = Buff_BC
            Else
                spdSheet.Cells(iRow, i).BackColor = Buff_FC
            End If
        Next

    End Sub

    ''' <summary>
    ''' 一覧選択(○を付ける）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuAction1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAction1.Click

        ' ActiveRowIndex is negative when no row is active, and then nothing is changed.
        If spdList.ActiveSheet.ActiveRowIndex < 0 Then Exit Sub

        ' Column 0 is the selection column, SpdCol.InputCol; this acts on spdList.ActiveSheet
        ' rather than on spdSheet.
        spdList.ActiveSheet.Cells(spdList.ActiveSheet.ActiveRowIndex, 0).Value = True

    End Sub

    ''' <summary>
    ''' 一覧選択(○を外す）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuAction2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAction2.Click

        ' Same guard as the mark handler: nothing happens without an active row.
        If spdList.ActiveSheet.ActiveRowIndex < 0 Then Exit Sub

        spdList.ActiveSheet.Cells(spdList.ActiveSheet.ActiveRowIndex, 0).Value = False

    End Sub

    ''' <summary>
    ''' 一覧選択(一覧全て○を付ける）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuAction3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAction3.Click

        ' Marks every row of the active sheet as selected.
        Dim iCnt As Integer

        ' Layout is suspended around the bulk update so the grid does not relayout after each cell
        ' write.
        spdList.SuspendLayout()

        With spdList.ActiveSheet

            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor appear before the loop starts.
            Application.DoEvents()

            For iCnt = 0 To .RowCount - 1
                ' Each row from 0 to RowCount - 1 is set to True; on an empty sheet the loop does
                ' not run.
                .Cells(iCnt, 0).Value = True
            Next

            ' The cursor is restored before leaving the With block.
            Me.Cursor = Cursors.Default

        End With

        ' Layout resumes only after every row has been written.
        spdList.ResumeLayout()

    End Sub

    ''' <summary>
    ''' 一覧選択(一覧全て○を外す)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuAction4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAction4.Click

        ' Clears the selection flag on every row, mirroring the mark-all handler.
        Dim iCnt As Integer

        spdList.SuspendLayout()

        With spdList.ActiveSheet

            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            For iCnt = 0 To .RowCount - 1
                ' Each row's column 0 is set to False whatever its current value.
                .Cells(iCnt, 0).Value = False
            Next

            Me.Cursor = Cursors.Default

        End With

        ' Paired with the SuspendLayout above.
        spdList.ResumeLayout()

    End Sub

End Class
