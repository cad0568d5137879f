' Loads one record into the edit screen. It blanks the header and size controls, clears column 0
' of spdSheet and hides rows by _TorihikiKbn, then runs the query built by Me_DataSql. It writes
' the first result row down column 0, one field per sheet row, and copies values into the header
' controls, their Tags and the size fields. Me_SizeControl runs last, once every size field is
' set. When the query returns no rows, an error message is shown and the controls keep the blanks
' set at the start. Tags hold the raw codes while InValue holds the display text.
Option Explicit On

Imports System.Text
Imports CommonForm.ClsSubForm
Imports CommonForm
Imports CommonControl

Partial Public Class MSE102_EDIT
    Inherits CommonForm.CustomForm

#Region "画面初期ロード"
#Region "display data"
    ''' <summary>
    ''' display data 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Me_Display()

        ' Every header control is blanked first. If the query finds nothing, the screen then shows
        ' empty fields instead of values left from a previously displayed record.
        txt_RefNo.InValue = String.Empty
        txt_IndexNo.InValue = String.Empty
        txt_VendorCode.InValue = String.Empty
        txt_NohinsakiCode.InValue = String.Empty
        txt_TokuisakiCode.InValue = String.Empty
        txt_Datakbn.InValue = String.Empty
        dte_NokiYmd.InValue = String.Empty
        num_KeisanSuryo.InValue = String.Empty
        dsp_TorihikiKbn.InValue = String.Empty
        dsp_KanriNo.InValue = String.Empty
        dsp_EdaNo.InValue = String.Empty
        dsp_VendorName.InValue = String.Empty
        dsp_NohinsakiName.InValue = String.Empty
        dsp_TokuisakiName.InValue = String.Empty
        dsp_FukusyaKbn.InValue = String.Empty
        ' Tag is cleared alongside InValue for the controls whose Tag later receives the raw
        ' numeric code behind the displayed label.
        dsp_HachusyoKanriNo.Tag = String.Empty
        dsp_HachusyoKanriNo.InValue = String.Empty
        dsp_TorihikiKbn.Tag = String.Empty

        ' Size text boxes are filled again only in the found-row branch, so on no data they stay
        ' empty after this.
        txt_Size1.InValue = String.Empty
        txt_Size2.InValue = String.Empty
        txt_Size3.InValue = String.Empty
        txt_Size4.InValue = String.Empty
        txt_Size5.InValue = String.Empty
        txt_Size6.InValue = String.Empty
        txt_Size1A.InValue = String.Empty
        txt_Size2A.InValue = String.Empty
        txt_Size3A.InValue = String.Empty
        txt_Size4A.InValue = String.Empty
        txt_Size5A.InValue = String.Empty
        txt_Size6A.InValue = String.Empty
        txt_Size1Name.InValue = String.Empty
        txt_Size2Name.InValue = String.Empty
        txt_Size3Name.InValue = String.Empty
        txt_Size4Name.InValue = String.Empty
        txt_Size5Name.InValue = String.Empty
        txt_Size6Name.InValue = String.Empty

        ' _Idx stays 0 throughout, so only column 0 of the sheet is written. The record is laid
        ' out vertically, with each field on its own sheet row.
        Dim _dt As DataTable
        Dim _Idx As Integer
        Dim _sql As StringBuilder
        Dim _filler As String
        Dim _RowIdx As Integer
        Dim _row As DataRow

        ' Column 0 of every row is cleared, then rows are hidden by the _TorihikiKbn field. For 0
        ' or 2, rows 57 and later are hidden. For any other value, rows 0 to 56 are hidden. For
        ' example, _TorihikiKbn = 1 hides rows 0–56 and leaves 57 onward untouched. Rows are only
        ' ever set hidden here, never shown. This reads the _TorihikiKbn field, not the trade type
        ' loaded later into dsp_TorihikiKbn.Tag, so the field must be set before this method runs.
        For _RowIdx = 0 To spdSheet.RowCount - 1
            spdSheet.Cells(_RowIdx, 0).Value = String.Empty     '件数をゼロに
            '取引区分によって非表示とする品番に表示
            If _TorihikiKbn = 0 Or _TorihikiKbn = 2 Then
                If _RowIdx > 56 Then
                    spdSheet.Rows(_RowIdx).Visible = False
                End If
            Else
                If _RowIdx < 57 Then
                    spdSheet.Rows(_RowIdx).Visible = False
                End If
            End If
        Next

        _Idx = 0
        _filler = String.Empty
        ' The new StringBuilder is replaced at once by the object returned from Me_DataSql, which
        ' supplies the SQL text.
        _sql = New StringBuilder

        _sql = Me.Me_DataSql

        ' The result is used directly through .Rows, so the select call must return a DataTable
        ' object even when nothing matches.
        _dt = MySqlDB.SqlDB.SqlSelect(_sql.ToString)

        If _dt.Rows.Count > 0 Then

            ' Only the first returned row is displayed. Any further rows are ignored.
            _row = _dt.Rows(0)

            With spdSheet
                ' Rows 0–6 hold the item fields. Each value goes through ToString, so the sheet
                ' cells hold text whatever the column type is.
                .Cells(0, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＩｔｅｍＣ"), "").ToString
                .Cells(1, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＩｔｅｍＮａｍｅ"), "").ToString
                .Cells(2, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｐｒｉｃｅ"), "").ToString
                .Cells(3, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＭａｋｅｒＣＤ"), "").ToString
                .Cells(4, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＪＡＮＣＤ"), "").ToString
                .Cells(5, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＣｕｓｔｏｍｅｒＣＤ"), "").ToString
                .Cells(6, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＣｕｓｔｏｍｅｒＮａｍｅ"), "").ToString

                ' Each of the six sizes takes three consecutive rows: the size at 7+3(n-1), its
                ' name at 8+3(n-1) and its A value at 9+3(n-1). For size 2 that gives rows 10, 11
                ' and 12. The three blocks below fill those rows out of order.
                .Cells(7, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１"), "").ToString
                .Cells(10, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２"), "").ToString
                .Cells(13, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３"), "").ToString
                .Cells(16, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４"), "").ToString
                .Cells(19, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５"), "").ToString
                .Cells(22, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６"), "").ToString

                .Cells(9, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１Ａ"), "").ToString
                .Cells(12, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２Ａ"), "").ToString
                .Cells(15, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３Ａ"), "").ToString
                .Cells(18, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４Ａ"), "").ToString
                .Cells(21, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５Ａ"), "").ToString
                .Cells(24, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６Ａ"), "").ToString

                .Cells(8, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１名"), "").ToString
                .Cells(11, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２名"), "").ToString
                .Cells(14, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３名"), "").ToString
                .Cells(17, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４名"), "").ToString
                .Cells(20, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５名"), "").ToString
                ' The sixth size name would fall on row 23 by the pattern, but it is addressed
                ' through _SheetHeight. The visibility toggle below also uses _SheetHeight, so the
                ' two must stay the same index.
                .Cells(_SheetHeight, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６名"), "").ToString

                ' The assortment size flag decides whether the name and A rows of all six size
                ' groups show. 0 hides all twelve, leaving only the base size rows 7, 10, 13, 16,
                ' 19 and 22. Any other value shows them. Unlike the loop above, this sets Visible
                ' both ways. When _TorihikiKbn is neither 0 nor 2, the loop hides rows below 57,
                ' but a nonzero flag makes these twelve visible again.
                If CType(MyUtility.clsUtil.nz(_row.Item("アソートサイズ１２区分"), 0), Integer) = 0 Then
                    spdSheet.Rows(9).Visible = False
                    spdSheet.Rows(12).Visible = False
                    spdSheet.Rows(15).Visible = False
                    spdSheet.Rows(18).Visible = False
                    spdSheet.Rows(21).Visible = False
                    spdSheet.Rows(24).Visible = False
                    spdSheet.Rows(8).Visible = False
                    spdSheet.Rows(11).Visible = False
                    spdSheet.Rows(14).Visible = False
                    spdSheet.Rows(17).Visible = False
                    spdSheet.Rows(20).Visible = False
                    spdSheet.Rows(Me._SheetHeight).Visible = False

                Else
                    spdSheet.Rows(9).Visible = True
                    spdSheet.Rows(12).Visible = True
                    spdSheet.Rows(15).Visible = True
                    spdSheet.Rows(18).Visible = True
                    spdSheet.Rows(21).Visible = True
                    spdSheet.Rows(24).Visible = True
                    spdSheet.Rows(8).Visible = True
                    spdSheet.Rows(11).Visible = True
                    spdSheet.Rows(14).Visible = True
                    spdSheet.Rows(17).Visible = True
                    spdSheet.Rows(20).Visible = True
                    spdSheet.Rows(Me._SheetHeight).Visible = True
                End If

                ' Colors fill rows 25–28. The value grid follows in six groups of four: value ij
                ' goes to row 29 + 4(i-1) + (j-1). For example, 値３２ lands on 29 + 8 + 1 = 38.
                .Cells(25, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｃｏｌｏｒ１"), "").ToString
                .Cells(26, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｃｏｌｏｒ２"), "").ToString
                .Cells(27, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｃｏｌｏｒ３"), "").ToString
                .Cells(28, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("Ｃｏｌｏｒ４"), "").ToString

                .Cells(29, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値１１"), "").ToString
                .Cells(30, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値１２"), "").ToString
                .Cells(31, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値１３"), "").ToString
                .Cells(32, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値１４"), "").ToString

                .Cells(33, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値２１"), "").ToString
                .Cells(34, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値２２"), "").ToString
                .Cells(35, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値２３"), "").ToString
                .Cells(36, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値２４"), "").ToString

                .Cells(37, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値３１"), "").ToString
                .Cells(38, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値３２"), "").ToString
                .Cells(39, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値３３"), "").ToString
                .Cells(40, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値３４"), "").ToString

                .Cells(41, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値４１"), "").ToString
                .Cells(42, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値４２"), "").ToString
                .Cells(43, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値４３"), "").ToString
                .Cells(44, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値４４"), "").ToString

                .Cells(45, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値５１"), "").ToString
                .Cells(46, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値５２"), "").ToString
                .Cells(47, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値５３"), "").ToString
                .Cells(48, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値５４"), "").ToString

                .Cells(49, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値６１"), "").ToString
                .Cells(50, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値６２"), "").ToString
                .Cells(51, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値６３"), "").ToString
                .Cells(52, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値６４"), "").ToString

                ' Rows 53–56 close the block that stays visible when _TorihikiKbn is 0 or 2.
                .Cells(53, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("合計"), "").ToString
                .Cells(54, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＥｆｆｅｃｔｉｖｅＤａｔｅ"), "").ToString

                .Cells(55, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＲｅｇｉｓｔｅｒＤａｙ"), "").ToString
                .Cells(56, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("入り数"), "").ToString
                ' Rows 57 to 88 are the block that stays visible when _TorihikiKbn is anything
                ' other than 0 or 2. A new field must go into the range matching the trade type
                ' that should show it.
                .Cells(57, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("品番"), "").ToString
                .Cells(58, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("品名"), "").ToString
                .Cells(59, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("サイズ"), "").ToString
                .Cells(60, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("色"), "").ToString
                .Cells(61, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＳＫＵコード"), "").ToString

                .Cells(62, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ＪＡＮコード"), "").ToString

                .Cells(63, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("物流コード"), "").ToString
                .Cells(64, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ベンダーコード"), "").ToString
                .Cells(65, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("サブコード１"), "").ToString
                .Cells(66, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("サブコード２"), "").ToString
                .Cells(67, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ケース入数"), "").ToString
                .Cells(68, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("原価"), "").ToString
                .Cells(69, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ハリマ売価"), "").ToString
                .Cells(70, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("西松屋売価１"), "").ToString
                .Cells(71, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("西松屋売価２"), "").ToString
                .Cells(72, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("西松屋売価３"), "").ToString
                .Cells(73, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ハリマ登録日"), "").ToString
                .Cells(74, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("初回納品日"), "").ToString
                .Cells(75, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("計画数量"), "").ToString
                .Cells(76, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("総セット数"), "").ToString
                .Cells(77, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("有効年月日"), "").ToString
                .Cells(78, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("季節区分"), "").ToString
                .Cells(79, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("商品区分"), "").ToString
                .Cells(80, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("ブランドコード"), "").ToString
                .Cells(81, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("アソート区分"), "").ToString
                .Cells(82, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("アソート組枚数"), "").ToString
                .Cells(83, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("賞味期限区分"), "").ToString
                .Cells(84, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値付区分"), "").ToString
                .Cells(85, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("値付区分更新日"), "").ToString
                .Cells(86, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("廃番区分"), "").ToString
                .Cells(87, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("廃番区分更新日"), "").ToString
                .Cells(88, _Idx).Value = MyUtility.clsUtil.nz(_row.Item("西松屋修正日"), "").ToString

            End With
            '========= 画面設定 =========================================================================
            dsp_TorihikiKbn.Tag = CType(MyUtility.clsUtil.nz(_row.Item("取引区分"), 0), Integer) '
            Select Case CType(MyUtility.clsUtil.nz(dsp_TorihikiKbn.Tag, 0), Integer)
                Case 0
                    dsp_TorihikiKbn.InValue = "アソート"
                Case 1
                    dsp_TorihikiKbn.InValue = "値札"
                Case 2
                    dsp_TorihikiKbn.InValue = "アソート（サイズ１２）"

            End Select

            dsp_KanriNo.InValue = MyUtility.clsUtil.nz(_row.Item("管理番号"), "").ToString
            dsp_EdaNo.InValue = MyUtility.clsUtil.nz(_row.Item("枝番"), "").ToString
            '【得意先メニュー１枚目】
            ''ＲｅｆＮｏ
            txt_RefNo.InValue = MyUtility.clsUtil.nz(_row.Item("ＲｅｆＮｏ"), "").ToString      '参照番号
            txt_IndexNo.InValue = MyUtility.clsUtil.nz(_row.Item("ＩＮＤＥＸＮｏ"), "").ToString
            ' The vendor code is padded to eight digits, and characters 3–7 are taken, parsed and
            ' formatted with "#". For example, 1234 becomes "00001234", then "01234", then 1234,
            ' then "1234". Zero becomes "00000", then 0, and "#" formats zero as an empty string.
            ' Longer numbers keep only those middle digits: 123456789 gives "45678".
            _filler = CType(MyUtility.clsUtil.nz(_row.Item("自社ベンダーコード"), 0), Integer).ToString("00000000")
            txt_VendorCode.InValue = CType(MyUtility.clsUtil.nz(_filler.Substring(3, 5), 0), Integer).ToString("#")
            dsp_VendorName.InValue = MyUtility.clsUtil.nz(_row.Item("自社ベンダー名"), "").ToString
            ' The delivery destination code goes through the same eight-digit padding and
            ' five-digit extraction as the vendor code above.
            _filler = CType(MyUtility.clsUtil.nz(_row.Item("納品先コード"), 0), Integer).ToString("00000000")
            txt_NohinsakiCode.InValue = CType(MyUtility.clsUtil.nz(_filler.Substring(3, 5), 0), Integer).ToString("#")
            dsp_NohinsakiName.InValue = MyUtility.clsUtil.nz(_row.Item("納品先名"), "").ToString
            ' The customer code is shown as stored, without the padding and trimming applied to
            ' the two codes above.
            txt_TokuisakiCode.InValue = MyUtility.clsUtil.nz(_row.Item("得意先コード"), "").ToString
            dsp_TokuisakiName.InValue = MyUtility.clsUtil.nz(_row.Item("得意先名"), "").ToString
            txt_Datakbn.InValue = MyUtility.clsUtil.nz(_row.Item("データ区分"), 0).ToString

            ' IsDate is checked before CType, so an empty or unparsable due date leaves the field
            ' blank instead of throwing. A valid date is shown as yyyyMMdd digits.
            _filler = MyUtility.clsUtil.nz(_row.Item("納期"), "").ToString

            If IsDate(_filler) = True Then
                dte_NokiYmd.InValue = CType(_filler, Date).ToString("yyyyMMdd")
            Else
                dte_NokiYmd.InValue = String.Empty
            End If

            ' This is the only header field given a Decimal rather than a string.
            num_KeisanSuryo.InValue = CType(MyUtility.clsUtil.nz(_row.Item("計算数量"), 0), Decimal)

            ' The copy type follows the same Tag-plus-label pattern as the trade type. Values
            ' other than 0 or 1 leave the label empty.
            dsp_FukusyaKbn.Tag = CType(MyUtility.clsUtil.nz(_row.Item("複写区分"), 0), Integer)
            Select Case CType(MyUtility.clsUtil.nz(_row.Item("複写区分"), 0), Integer)
                Case 0
                    dsp_FukusyaKbn.InValue = "通常"
                Case 1
                    dsp_FukusyaKbn.InValue = "複写"

            End Select

            '発注書区分===========================================================
            dsp_HachusyoKanriNo.Tag = CType(MyUtility.clsUtil.nz(_row.Item("発注管理番号"), 0), Long)
            '================================================================

            Dim lng_hchusyokn As Long
            lng_hchusyokn = CType(MyUtility.clsUtil.nz(_row.Item("発注管理番号"), 0), Long)
            If lng_hchusyokn = 0 Then
                dsp_HachusyoKanriNo.InValue = "未発行"
            Else
                dsp_HachusyoKanriNo.InValue = CType(MyUtility.clsUtil.nz(_row.Item("発注管理番号"), 0), Long).ToString
            End If
            '================================================================================
            pnl_AsortKbn.InValue = CType(MyUtility.clsUtil.nz(_row.Item("アソートサイズ１２区分"), 0), Integer).ToString
            '=================================================================================
            txt_Size1.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１"), "").ToString
            txt_Size2.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２"), "").ToString
            txt_Size3.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３"), "").ToString
            txt_Size4.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４"), "").ToString
            txt_Size5.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５"), "").ToString
            txt_Size6.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６"), "").ToString

            ' Tag keeps a separate copy of each loaded size value, apart from InValue.
            txt_Size1.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１"), "").ToString
            txt_Size2.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２"), "").ToString
            txt_Size3.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３"), "").ToString
            txt_Size4.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４"), "").ToString
            txt_Size5.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５"), "").ToString
            txt_Size6.Tag = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６"), "").ToString

            txt_Size1A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１Ａ"), "").ToString
            txt_Size2A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２Ａ"), "").ToString
            txt_Size3A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３Ａ"), "").ToString
            txt_Size4A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４Ａ"), "").ToString
            txt_Size5A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５Ａ"), "").ToString
            txt_Size6A.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６Ａ"), "").ToString

            ' A size name that is empty or only whitespace is replaced by the matching assortment
            ' size name column. For example, " " trims to length 0 and takes the fallback. The
            ' sheet name rows were filled from Ｓｉｚｅ名 without this fallback, so the sheet and the
            ' text box can differ.
            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１名"), "").ToString.Trim.Length = 0 Then
                txt_Size1Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称１"), "").ToString
            Else
                txt_Size1Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ１名"), "").ToString

            End If

            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２名"), "").ToString.Trim.Length = 0 Then
                txt_Size2Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称２"), "").ToString
            Else
                txt_Size2Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ２名"), "").ToString

            End If

            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３名"), "").ToString.Trim.Length = 0 Then
                txt_Size3Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称３"), "").ToString
            Else
                txt_Size3Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ３名"), "").ToString

            End If

            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４名"), "").ToString.Trim.Length = 0 Then
                txt_Size4Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称４"), "").ToString
            Else
                txt_Size4Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ４名"), "").ToString

            End If

            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５名"), "").ToString.Trim.Length = 0 Then
                txt_Size5Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称５"), "").ToString
            Else
                txt_Size5Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ５名"), "").ToString

            End If

            If MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６名"), "").ToString.Trim.Length = 0 Then
                txt_Size6Name.InValue = MyUtility.clsUtil.nz(_row.Item("アソート用サイズ名称６"), "").ToString
            Else
                txt_Size6Name.InValue = MyUtility.clsUtil.nz(_row.Item("Ｓｉｚｅ６名"), "").ToString

            End If
            ' Me_SizeControl runs only after every size field has been set, and only when a row
            ' was found.
            Me_SizeControl()
        Else
            ' When nothing matches, the header controls stay blank and column 0 of the sheet stays
            ' cleared. Row visibility is still as the initial loop left it.
            MyMessage.MessageManager.ErrorMsg("指定条件ではデータが存在しません")
        End If
    End Sub
#End Region

#End Region
End Class
