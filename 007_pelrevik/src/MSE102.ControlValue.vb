' Fills the item grid spdSheet of the MSE102 form from a DataTable, one grid row for each data
' row. SetControlValue first clears the sheet and sizes it to the row count. It then makes two
' passes: the first writes each field into a fixed column index, and the second sets each cell's
' type and alignment through Me_SpreadCellType. Column positions are hard-coded in both passes, so
' a column that is added or moved must be changed in both loops together. After binding, three
' helper columns are hidden, the cursor moves to the top-left cell and the form's edit mode is
' switched.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports CommonForm
Imports MyUtility
Imports MySqlDB
Imports GrapeCity.Win.Editors
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports FarPoint.Win
Imports Microsoft.Office.Interop.Excel
Imports MyMessage
Imports MySearch
Imports FormLauncher

Partial Public Class MSE102
    Inherits CommonForm.MasterForm

#Region "Function"


    ''' <summary>
    ''' Grid資料綁定畫面
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Private Sub SetControlValue(ByVal data As System.Data.DataTable)
        ' Scratch string reused for both the own-vendor code and the delivery-destination code. It
        ' holds the eight-digit padded form of each code before five characters are cut out of it.
        Dim sVendorCode_JAN As String = String.Empty
        ' The sheet is cleared before RowCount is set, so it is resized from a cleared state. With
        ' an empty table RowCount becomes 0, both loops below do nothing, and only the column
        ' hiding and the steps after it run.
        Me.FormClearSpread()
        ' Grid row i is always filled from data row i, so the grid stays index-aligned with the
        ' DataTable it was bound from.
        Me.spdSheet.RowCount = data.Rows.Count

        With Me.spdSheet
            ' First pass, values only. Every field is read by its column name, so a DataTable
            ' without any one of these names throws here. Each value goes through clsUtil.nz with
            ' a second argument of 0 for the two key numbers and an empty string for the rest, and
            ' is stored as a string.
            For intNRec As Integer = 0 To data.Rows.Count - 1
                Dim row = data.Rows(intNRec)
                .Rows(intNRec).Height = 23
                ' Column 0 holds the row checkbox that is typed in the second pass, and it starts
                ' as an empty string on every load.
                .Cells(intNRec, 0).Value = ""
                ' Management number and branch number use the SpdCol enum for their columns, while
                ' the other fields use literal indexes. The second pass types columns 1 and 2 for
                ' these fields, so the enum values must stay at those positions.
                .Cells(intNRec, SpdCol.KanriNo).Value = MyUtility.clsUtil.nz(row("管理番号"), 0).ToString  '管理番号
                .Cells(intNRec, SpdCol.EdaNo).Value = MyUtility.clsUtil.nz(row("枝番"), 0).ToString  '枝番
                ' Column 3 is skipped here because the second pass makes it a button cell, so it
                ' carries no data value.
                .Cells(intNRec, 4).Value = MyUtility.clsUtil.nz(row("ＩｔｅｍＣ"), "").ToString  'ＩｔｅｍＣ
                .Cells(intNRec, 5).Value = MyUtility.clsUtil.nz(row("ＩｔｅｍＮａｍｅ"), "").ToString  'ＩｔｅｍＮａｍｅ
                .Cells(intNRec, 6).Value = MyUtility.clsUtil.nz(row("Ｐｒｉｃｅ"), "").ToString  'Ｐｒｉｃｅ
                .Cells(intNRec, 7).Value = MyUtility.clsUtil.nz(row("ＭａｋｅｒＣＤ"), "").ToString  'ＭａｋｅｒＣＤ
                .Cells(intNRec, 8).Value = MyUtility.clsUtil.nz(row("ＪＡＮＣＤ"), "").ToString  'ＪＡＮＣＤ
                .Cells(intNRec, 9).Value = MyUtility.clsUtil.nz(row("ＣｕｓｔｏｍｅｒＣＤ"), "").ToString  'ＣｕｓｔｏｍｅｒＣＤ
                .Cells(intNRec, 10).Value = MyUtility.clsUtil.nz(row("ＣｕｓｔｏｍｅｒＮａｍｅ"), "").ToString  'ＣｕｓｔｏｍｅｒＮ
                ' The size fields come in groups of three per size: value, name, then the A field.
                ' Size 1 spans columns 11-13 and size 2 spans 14-16, up to size 6 at 26-28. The
                ' assignments below are grouped by kind of field, not by column order.
                .Cells(intNRec, 11).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ１"), "").ToString  'Ｓｉｚｅ１
                .Cells(intNRec, 14).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ２"), "").ToString  'Ｓｉｚｅ２
                .Cells(intNRec, 17).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ３"), "").ToString  'Ｓｉｚｅ３
                .Cells(intNRec, 20).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ４"), "").ToString  'Ｓｉｚｅ４
                ' The size-5 value column is taken from Me._SheetHeight instead of a literal. The
                ' second pass uses the same field to type this cell, so both passes follow
                ' whatever value that field holds.
                .Cells(intNRec, Me._SheetHeight).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ５"), "").ToString  'Ｓｉｚｅ５
                .Cells(intNRec, 26).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ６"), "").ToString  'Ｓｉｚｅ６
                .Cells(intNRec, 12).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ１名"), "").ToString  'Ｓｉｚｅ１名
                .Cells(intNRec, 15).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ２名"), "").ToString  'Ｓｉｚｅ２名
                .Cells(intNRec, 18).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ３名"), "").ToString  'Ｓｉｚｅ３名
                .Cells(intNRec, 21).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ４名"), "").ToString  'Ｓｉｚｅ４名
                .Cells(intNRec, 24).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ５名"), "").ToString  'Ｓｉｚｅ５名
                .Cells(intNRec, 27).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ６名"), "").ToString  'Ｓｉｚｅ６名
                .Cells(intNRec, 13).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ１Ａ"), "").ToString  'Ｓｉｚｅ１Ａ
                .Cells(intNRec, 16).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ２Ａ"), "").ToString  'Ｓｉｚｅ２Ａ
                .Cells(intNRec, 19).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ３Ａ"), "").ToString  'Ｓｉｚｅ３Ａ
                .Cells(intNRec, 22).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ４Ａ"), "").ToString  'Ｓｉｚｅ４Ａ
                .Cells(intNRec, 25).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ５Ａ"), "").ToString  'Ｓｉｚｅ５Ａ
                .Cells(intNRec, 28).Value = MyUtility.clsUtil.nz(row("Ｓｉｚｅ６Ａ"), "").ToString  'Ｓｉｚｅ６Ａ
                .Cells(intNRec, 29).Value = MyUtility.clsUtil.nz(row("Ｃｏｌｏｒ１"), "").ToString  'Ｃｏｌｏｒ１
                .Cells(intNRec, 30).Value = MyUtility.clsUtil.nz(row("Ｃｏｌｏｒ２"), "").ToString  'Ｃｏｌｏｒ２
                .Cells(intNRec, 31).Value = MyUtility.clsUtil.nz(row("Ｃｏｌｏｒ３"), "").ToString  'Ｃｏｌｏｒ３
                .Cells(intNRec, 32).Value = MyUtility.clsUtil.nz(row("Ｃｏｌｏｒ４"), "").ToString  'Ｃｏｌｏｒ４
                ' The 値 columns 33-56 run in blocks of four: 値11-値14 at 33-36 and 値21-値24 at
                ' 37-40, through 値61-値64 at 53-56. So 値ij sits at 33 + 4*(i-1) + (j-1). For
                ' example, 値32 lands at 33 + 8 + 1 = 42.
                .Cells(intNRec, 33).Value = MyUtility.clsUtil.nz(row("値１１"), "").ToString  '値１１
                .Cells(intNRec, 34).Value = MyUtility.clsUtil.nz(row("値１２"), "").ToString  '値１２
                .Cells(intNRec, 35).Value = MyUtility.clsUtil.nz(row("値１３"), "").ToString  '値１３
                .Cells(intNRec, 36).Value = MyUtility.clsUtil.nz(row("値１４"), "").ToString  '値１４
                .Cells(intNRec, 37).Value = MyUtility.clsUtil.nz(row("値２１"), "").ToString  '値２１
                .Cells(intNRec, 38).Value = MyUtility.clsUtil.nz(row("値２２"), "").ToString  '値２２
                .Cells(intNRec, 39).Value = MyUtility.clsUtil.nz(row("値２３"), "").ToString  '値２３
                .Cells(intNRec, 40).Value = MyUtility.clsUtil.nz(row("値２４"), "").ToString  '値２４
                .Cells(intNRec, 41).Value = MyUtility.clsUtil.nz(row("値３１"), "").ToString  '値３１
                .Cells(intNRec, 42).Value = MyUtility.clsUtil.nz(row("値３２"), "").ToString  '値３２
                .Cells(intNRec, 43).Value = MyUtility.clsUtil.nz(row("値３３"), "").ToString  '値３３
                .Cells(intNRec, 44).Value = MyUtility.clsUtil.nz(row("値３４"), "").ToString  '値３４
                .Cells(intNRec, 45).Value = MyUtility.clsUtil.nz(row("値４１"), "").ToString  '値４１
                .Cells(intNRec, 46).Value = MyUtility.clsUtil.nz(row("値４２"), "").ToString  '値４２
                .Cells(intNRec, 47).Value = MyUtility.clsUtil.nz(row("値４３"), "").ToString  '値４３
                .Cells(intNRec, 48).Value = MyUtility.clsUtil.nz(row("値４４"), "").ToString  '値４４
                .Cells(intNRec, 49).Value = MyUtility.clsUtil.nz(row("値５１"), "").ToString  '値５１
                .Cells(intNRec, 50).Value = MyUtility.clsUtil.nz(row("値５２"), "").ToString  '値５２
                .Cells(intNRec, 51).Value = MyUtility.clsUtil.nz(row("値５３"), "").ToString  '値５３
                .Cells(intNRec, 52).Value = MyUtility.clsUtil.nz(row("値５４"), "").ToString  '値５４
                .Cells(intNRec, 53).Value = MyUtility.clsUtil.nz(row("値６１"), "").ToString  '値６１
                .Cells(intNRec, 54).Value = MyUtility.clsUtil.nz(row("値６２"), "").ToString  '値６２
                .Cells(intNRec, 55).Value = MyUtility.clsUtil.nz(row("値６３"), "").ToString  '値６３
                .Cells(intNRec, 56).Value = MyUtility.clsUtil.nz(row("値６４"), "").ToString  '値６４
                .Cells(intNRec, 57).Value = MyUtility.clsUtil.nz(row("合計"), "").ToString  '合計
                .Cells(intNRec, 58).Value = MyUtility.clsUtil.nz(row("ＥｆｆｅｃｔｉｖｅＤａｔｅ"), "").ToString  'ＥｆｆｅｃｔｉｖｅＤ
                .Cells(intNRec, 59).Value = MyUtility.clsUtil.nz(row("ＲｅｇｉｓｔｅｒＤａｙ"), "").ToString  'ＲｅｇｉｓｔｅｒＤａ
                .Cells(intNRec, 60).Value = MyUtility.clsUtil.nz(row("入り数"), "").ToString  '入り数
                ' Column 118 is filled out of column order, between 入り数 and 品番. It gets its cell
                ' type only in the final group of the second pass.
                .Cells(intNRec, 118).Value = MyUtility.clsUtil.nz(row("値札総セット数"), "").ToString  '値札総セット数
                .Cells(intNRec, 61).Value = MyUtility.clsUtil.nz(row("品番"), "").ToString  '品番
                .Cells(intNRec, 62).Value = MyUtility.clsUtil.nz(row("品名"), "").ToString  '品名
                .Cells(intNRec, 63).Value = MyUtility.clsUtil.nz(row("サイズ"), "").ToString  'サイズ
                .Cells(intNRec, 64).Value = MyUtility.clsUtil.nz(row("色"), "").ToString  '色
                .Cells(intNRec, 65).Value = MyUtility.clsUtil.nz(row("ＳＫＵコード"), "").ToString  'ＳＫＵコード
                .Cells(intNRec, 66).Value = MyUtility.clsUtil.nz(row("ＪＡＮコード"), "").ToString  'ＪＡＮコード
                .Cells(intNRec, 67).Value = MyUtility.clsUtil.nz(row("物流コード"), "").ToString  '物流コード
                .Cells(intNRec, 68).Value = MyUtility.clsUtil.nz(row("ベンダーコード"), "").ToString  'ベンダーコード
                .Cells(intNRec, 69).Value = MyUtility.clsUtil.nz(row("サブコード１"), "").ToString  'サブコード１
                .Cells(intNRec, 70).Value = MyUtility.clsUtil.nz(row("サブコード２"), "").ToString  'サブコード２
                .Cells(intNRec, 71).Value = MyUtility.clsUtil.nz(row("ケース入数"), "").ToString  'ケース入数
                .Cells(intNRec, 72).Value = MyUtility.clsUtil.nz(row("原価"), "").ToString  '原価
                .Cells(intNRec, 73).Value = MyUtility.clsUtil.nz(row("ハリマ売価"), "").ToString  'ハリマ売価
                .Cells(intNRec, 74).Value = MyUtility.clsUtil.nz(row("西松屋売価１"), "").ToString  '西松屋売価１
                .Cells(intNRec, 75).Value = MyUtility.clsUtil.nz(row("西松屋売価２"), "").ToString  '西松屋売価２
                .Cells(intNRec, 76).Value = MyUtility.clsUtil.nz(row("西松屋売価３"), "").ToString  '西松屋売価３
                .Cells(intNRec, 77).Value = MyUtility.clsUtil.nz(row("ハリマ登録日"), "").ToString  'ハリマ登録日
                .Cells(intNRec, 78).Value = MyUtility.clsUtil.nz(row("初回納品日"), "").ToString  '初回納品日
                .Cells(intNRec, 79).Value = MyUtility.clsUtil.nz(row("計画数量"), "").ToString  '計画数量
                .Cells(intNRec, 80).Value = MyUtility.clsUtil.nz(row("総セット数"), "").ToString  '総セット数
                .Cells(intNRec, 81).Value = MyUtility.clsUtil.nz(row("有効年月日"), "").ToString  '有効年月日
                .Cells(intNRec, 82).Value = MyUtility.clsUtil.nz(row("季節区分"), "").ToString  '季節区分
                .Cells(intNRec, 83).Value = MyUtility.clsUtil.nz(row("商品区分"), "").ToString  '商品区分
                .Cells(intNRec, 84).Value = MyUtility.clsUtil.nz(row("ブランドコード"), "").ToString  'ブランドコード
                .Cells(intNRec, 85).Value = MyUtility.clsUtil.nz(row("アソート区分"), "").ToString  'アソート区分
                .Cells(intNRec, 86).Value = MyUtility.clsUtil.nz(row("アソート組枚数"), "").ToString  'アソート組枚数
                .Cells(intNRec, 87).Value = MyUtility.clsUtil.nz(row("賞味期限区分"), "").ToString  '賞味期限区分
                .Cells(intNRec, 88).Value = MyUtility.clsUtil.nz(row("値付区分"), "").ToString  '値付区分
                .Cells(intNRec, 89).Value = MyUtility.clsUtil.nz(row("値付区分更新日"), "").ToString  '値付区分更新日
                .Cells(intNRec, 90).Value = MyUtility.clsUtil.nz(row("廃番区分"), "").ToString  '廃番区分
                .Cells(intNRec, 91).Value = MyUtility.clsUtil.nz(row("廃番区分更新日"), "").ToString  '廃番区分更新日
                .Cells(intNRec, 92).Value = MyUtility.clsUtil.nz(row("西松屋修正日"), "").ToString  '西松屋修正日
                .Cells(intNRec, 93).Value = MyUtility.clsUtil.nz(row("ＯｒｄｅｒＮｏ"), "").ToString  'ＯｒｄｅｒＮｏ
                .Cells(intNRec, 94).Value = MyUtility.clsUtil.nz(row("主品番"), "").ToString  '主品番
                .Cells(intNRec, 95).Value = MyUtility.clsUtil.nz(row("ファイル名"), "").ToString  'ファイル名
                .Cells(intNRec, 96).Value = MyUtility.clsUtil.nz(row("出荷希望日"), "").ToString  '出荷希望日
                .Cells(intNRec, 97).Value = MyUtility.clsUtil.nz(row("ホルマリン検査区分"), "").ToString  'ホルマリン検査区分
                .Cells(intNRec, 98).Value = MyUtility.clsUtil.nz(row("備考"), "").ToString  '備考
                .Cells(intNRec, 99).Value = MyUtility.clsUtil.nz(row("ＲｅｆＮｏ"), "").ToString  'ＲｅｆＮｏ
                .Cells(intNRec, 100).Value = MyUtility.clsUtil.nz(row("ＩＮＤＥＸＮｏ"), "").ToString  'ＩＮＤＥＸＮｏ
                ' The own-vendor code is converted with CInt, padded to eight digits, and then cut
                ' to characters 4 through 8. Example: 1234567 becomes "01234567", the cut gives
                ' "34567", and the cell shows 34567. Likewise 42 becomes "00000042", then "00042",
                ' then 42. A value longer than eight digits is not padded, so the cut takes its
                ' 4th to 8th digits rather than its last five.
                sVendorCode_JAN = CInt(MyUtility.clsUtil.nz(row("自社ベンダーコード"), 0)).ToString("00000000")
                ' Format "#" prints nothing for zero. So a code of 0, or one whose cut digits are
                ' all zero such as 100000 ("00100000" cut to "00000"), shows as an empty cell
                ' rather than 0.
                .Cells(intNRec, 101).Value = CInt(MyUtility.clsUtil.nz(sVendorCode_JAN.Substring(3, 5), 0)).ToString("#")
                .Cells(intNRec, 103).Value = MyUtility.clsUtil.nz(row("自社ベンダー名"), "").ToString  '自社ベンダー名
                ' The delivery-destination code goes through the same pad-and-cut steps in the
                ' reused scratch string. Column 102, between the two codes, and column 105, after
                ' this one, are never written and are hidden at the end.
                sVendorCode_JAN = CInt(MyUtility.clsUtil.nz(row("納品先コード"), 0)).ToString("00000000")
                .Cells(intNRec, 104).Value = CInt(MyUtility.clsUtil.nz(sVendorCode_JAN.Substring(3, 5), 0)).ToString("#")
                .Cells(intNRec, 106).Value = MyUtility.clsUtil.nz(row("納品先名"), "").ToString  '納品先名
                ' The customer code, unlike the two codes above, is copied as plain text without
                ' the five-digit cut.
                .Cells(intNRec, 107).Value = MyUtility.clsUtil.nz(row("得意先コード"), "").ToString  '得意先コード
                .Cells(intNRec, 109).Value = MyUtility.clsUtil.nz(row("得意先名"), "").ToString  '得意先名
                .Cells(intNRec, 110).Value = MyUtility.clsUtil.nz(row("データ区分"), "").ToString  'データ区分
                .Cells(intNRec, 111).Value = MyUtility.clsUtil.nz(row("重さ"), "").ToString  '重さ
                .Cells(intNRec, 112).Value = MyUtility.clsUtil.nz(row("個数"), "").ToString  '個数
                .Cells(intNRec, 114).Value = MyUtility.clsUtil.nz(row("納品数"), "").ToString  '納品数
                .Cells(intNRec, 113).Value = MyUtility.clsUtil.nz(row("納期"), "").ToString  '納期
                ' Unlike its neighbours, 計算数量 is converted to Decimal before being turned into
                ' text. A value that CDec cannot convert throws here instead of being shown as
                ' written.
                .Cells(intNRec, 115).Value = CDec(MyUtility.clsUtil.nz(row("計算数量"), 0)).ToString()  '計算数量
                ' The raw copy flag is kept in the cell's Tag, while Value gets a display label
                ' below. Read Tag, not Value, to get the flag back.
                .Cells(intNRec, 116).Tag = MyUtility.clsUtil.nz(row("複写区分"), "").ToString()  '複写区分
                ' Only 0 shows 通常, and any other integer, such as 1 or 2, shows 複写. When the
                ' default of 0 passed to nz is what comes back, the row shows 通常.
                If CInt(MyUtility.clsUtil.nz(row("複写区分"), 0)) = 0 Then '0通常1複写
                    .Cells(intNRec, 116).Value = "通常"
                Else
                    .Cells(intNRec, 116).Value = "複写"
                End If
                ' The order-management number is stored in Tag in the same way. The test below
                ' uses CLng rather than CInt, so numbers beyond the Int32 range compare without an
                ' overflow.
                .Cells(intNRec, 117).Tag = MyUtility.clsUtil.nz(row("発注管理番号"), "").ToString()  '発注管理番号
                ' Only a zero number gets visible text. For a nonzero number this loop writes no
                ' Value, so the cell keeps whatever it held after the clearing step, and the
                ' number itself lives only in Tag.
                If CLng(MyUtility.clsUtil.nz(row("発注管理番号"), 0)) = 0 Then  '未発行(発注連携時に発行)
                    .Cells(intNRec, 117).Value = "未発行"
                End If
            Next

            ' Second pass, run after every value is in place. For every sheet row it calls
            ' Me_SpreadCellType with the row, the column, a type name (Check, Label, Button, Text,
            ' Number or Date) and an alignment name.
            For intNRec As Integer = 0 To .RowCount - 1
                Me.Me_SpreadCellType(intNRec, 0, "Check", "CENTER") 'チェックボックス
                Me.Me_SpreadCellType(intNRec, 1, "Label", "Right") '管理番号
                Me.Me_SpreadCellType(intNRec, 2, "Label", "Right")  '枝番
                ' Column 3 becomes a button in each row, which is why the first pass gives it no
                ' value.
                Me.Me_SpreadCellType(intNRec, 3, "Button", "CENTER")  '苺アイコン
                Me.Me_SpreadCellType(intNRec, 4, "Label", "Right")  'ＩｔｅｍＣｏｄｅ
                Me.Me_SpreadCellType(intNRec, 5, "Label", "Left")  'ＩｔｅｍＮａｍｅ
                Me.Me_SpreadCellType(intNRec, 6, "Label", "Right")  'Ｐｒｉｃｅ
                Me.Me_SpreadCellType(intNRec, 7, "Label", "Right")  'ＭａｋｅｒＣＤ
                Me.Me_SpreadCellType(intNRec, 8, "Label", "Right")  'ＪＡＮＣＤ
                Me.Me_SpreadCellType(intNRec, 9, "Label", "Right")  'ＣｕｓｔｏｍｅｒＣＤ
                Me.Me_SpreadCellType(intNRec, 10, "Label", "Left")  'ＣｕｓｔｏｍｅｒＮａｍｅ
                Me.Me_SpreadCellType(intNRec, 11, "Label", "CENTER")  'Ｓｉｚｅ１
                Me.Me_SpreadCellType(intNRec, 14, "Label", "CENTER")  'Ｓｉｚｅ２
                Me.Me_SpreadCellType(intNRec, 17, "Label", "CENTER")  'Ｓｉｚｅ３
                Me.Me_SpreadCellType(intNRec, 20, "Label", "CENTER")  'Ｓｉｚｅ４
                ' Uses Me._SheetHeight again, so the size-5 cell typed here is the same cell that
                ' was filled in the first pass.
                Me.Me_SpreadCellType(intNRec, Me._SheetHeight, "Label", "CENTER")  'Ｓｉｚｅ５
                Me.Me_SpreadCellType(intNRec, 26, "Label", "CENTER")  'Ｓｉｚｅ６
                Me.Me_SpreadCellType(intNRec, 12, "Label", "CENTER")  'Ｓｉｚｅ１名
                Me.Me_SpreadCellType(intNRec, 15, "Label", "CENTER")  'Ｓｉｚｅ２名
                Me.Me_SpreadCellType(intNRec, 18, "Label", "CENTER")  'Ｓｉｚｅ３名
                Me.Me_SpreadCellType(intNRec, 21, "Label", "CENTER")  'Ｓｉｚｅ４名
                Me.Me_SpreadCellType(intNRec, 24, "Label", "CENTER")  'Ｓｉｚｅ５名
                Me.Me_SpreadCellType(intNRec, 27, "Label", "CENTER")  'Ｓｉｚｅ６名
                Me.Me_SpreadCellType(intNRec, 13, "Label", "CENTER")  'Ｓｉｚｅ１Ａ
                Me.Me_SpreadCellType(intNRec, 16, "Label", "CENTER")  'Ｓｉｚｅ２Ａ
                Me.Me_SpreadCellType(intNRec, 19, "Label", "CENTER")  'Ｓｉｚｅ３Ａ
                Me.Me_SpreadCellType(intNRec, 22, "Label", "CENTER")  'Ｓｉｚｅ４Ａ
                Me.Me_SpreadCellType(intNRec, 25, "Label", "CENTER")  'Ｓｉｚｅ５Ａ
                Me.Me_SpreadCellType(intNRec, 28, "Label", "CENTER")  'Ｓｉｚｅ６Ａ
                Me.Me_SpreadCellType(intNRec, 29, "Label", "CENTER")  'Ｃｏｌｏｒ１
                Me.Me_SpreadCellType(intNRec, 30, "Label", "CENTER")  'Ｃｏｌｏｒ２
                Me.Me_SpreadCellType(intNRec, 31, "Label", "CENTER")  'Ｃｏｌｏｒ３
                Me.Me_SpreadCellType(intNRec, 32, "Label", "CENTER")  'Ｃｏｌｏｒ４
                Me.Me_SpreadCellType(intNRec, 33, "Label", "Right")  '値１１
                Me.Me_SpreadCellType(intNRec, 34, "Label", "Right")  '値１２
                Me.Me_SpreadCellType(intNRec, 35, "Label", "Right")  '値１３
                Me.Me_SpreadCellType(intNRec, 36, "Label", "Right")  '値１４
                Me.Me_SpreadCellType(intNRec, 37, "Label", "Right")  '値２１
                Me.Me_SpreadCellType(intNRec, 38, "Label", "Right")  '値２２
                Me.Me_SpreadCellType(intNRec, 39, "Label", "Right")  '値２３
                Me.Me_SpreadCellType(intNRec, 40, "Label", "Right")  '値２４
                Me.Me_SpreadCellType(intNRec, 41, "Label", "Right")  '値３１
                Me.Me_SpreadCellType(intNRec, 42, "Label", "Right")  '値３２
                Me.Me_SpreadCellType(intNRec, 43, "Label", "Right")  '値３３
                Me.Me_SpreadCellType(intNRec, 44, "Label", "Right")  '値３４
                Me.Me_SpreadCellType(intNRec, 45, "Label", "Right")  '値４１
                Me.Me_SpreadCellType(intNRec, 46, "Label", "Right")  '値４２
                Me.Me_SpreadCellType(intNRec, 47, "Label", "Right")  '値４３
                Me.Me_SpreadCellType(intNRec, 48, "Label", "Right")  '値４４
                Me.Me_SpreadCellType(intNRec, 49, "Label", "Right")  '値５１
                Me.Me_SpreadCellType(intNRec, 50, "Label", "Right")  '値５２
                Me.Me_SpreadCellType(intNRec, 51, "Label", "Right")  '値５３
                Me.Me_SpreadCellType(intNRec, 52, "Label", "Right")  '値５４
                Me.Me_SpreadCellType(intNRec, 53, "Label", "Right")  '値６１
                Me.Me_SpreadCellType(intNRec, 54, "Label", "Right")  '値６２
                Me.Me_SpreadCellType(intNRec, 55, "Label", "Right")  '値６３
                Me.Me_SpreadCellType(intNRec, 56, "Label", "Right")  '値６４
                Me.Me_SpreadCellType(intNRec, 57, "Label", "Right")  '合計
                Me.Me_SpreadCellType(intNRec, 58, "Label", "CENTER")  'ＥｆｆｅｃｔｉｖｅＤ
                Me.Me_SpreadCellType(intNRec, 59, "Label", "CENTER")  'ＲｅｇｉｓｔｅｒＤａ
                Me.Me_SpreadCellType(intNRec, 60, "Label", "Right")  '入り数
                Me.Me_SpreadCellType(intNRec, 61, "Label", "CENTER")  '品番
                Me.Me_SpreadCellType(intNRec, 62, "Label", "Left")  '品名
                Me.Me_SpreadCellType(intNRec, 63, "Label", "CENTER")  'サイズ
                Me.Me_SpreadCellType(intNRec, 64, "Label", "CENTER")  '色
                Me.Me_SpreadCellType(intNRec, 65, "Label", "CENTER")  'ＳＫＵコード
                Me.Me_SpreadCellType(intNRec, 66, "Label", "CENTER")  'ＪＡＮコード
                Me.Me_SpreadCellType(intNRec, 67, "Label", "CENTER")  '物流コード
                Me.Me_SpreadCellType(intNRec, 68, "Label", "CENTER")  'ベンダーコード
                Me.Me_SpreadCellType(intNRec, 69, "Label", "CENTER")  'サブコード１
                Me.Me_SpreadCellType(intNRec, 70, "Label", "CENTER")  'サブコード２
                Me.Me_SpreadCellType(intNRec, 71, "Label", "Right")  'ケース入数
                Me.Me_SpreadCellType(intNRec, 72, "Label", "Right")  '原価
                Me.Me_SpreadCellType(intNRec, 73, "Label", "Right")  'ハリマ売価
                Me.Me_SpreadCellType(intNRec, 74, "Label", "Right")  '西松屋売価１
                Me.Me_SpreadCellType(intNRec, 75, "Label", "Right")  '西松屋売価２
                Me.Me_SpreadCellType(intNRec, 76, "Label", "Right")  '西松屋売価３
                Me.Me_SpreadCellType(intNRec, 77, "Label", "CENTER")  'ハリマ登録日
                Me.Me_SpreadCellType(intNRec, 78, "Label", "CENTER")  '初回納品日
                Me.Me_SpreadCellType(intNRec, 79, "Label", "Right")  '計画数量
                Me.Me_SpreadCellType(intNRec, 80, "Label", "Right")  '総セット数
                Me.Me_SpreadCellType(intNRec, 81, "Label", "CENTER")  '有効年月日
                Me.Me_SpreadCellType(intNRec, 82, "Label", "CENTER")  '季節区分
                Me.Me_SpreadCellType(intNRec, 83, "Label", "CENTER")  '商品区分
                Me.Me_SpreadCellType(intNRec, 84, "Label", "CENTER")  'ブランドコード
                Me.Me_SpreadCellType(intNRec, 85, "Label", "CENTER")  'アソート区分
                Me.Me_SpreadCellType(intNRec, 86, "Label", "CENTER")  'アソート組枚数
                Me.Me_SpreadCellType(intNRec, 87, "Label", "CENTER")  '賞味期限区分
                Me.Me_SpreadCellType(intNRec, 88, "Label", "CENTER")  '値付区分
                Me.Me_SpreadCellType(intNRec, 89, "Label", "CENTER")  '値付区分更新日
                Me.Me_SpreadCellType(intNRec, 90, "Label", "CENTER")  '廃番区分
                Me.Me_SpreadCellType(intNRec, 91, "Label", "CENTER")  '廃番区分更新日
                Me.Me_SpreadCellType(intNRec, 92, "Label", "CENTER")  '西松屋修正日
                Me.Me_SpreadCellType(intNRec, 93, "Label", "CENTER")  'ＯｒｄｅｒＮｏ
                Me.Me_SpreadCellType(intNRec, 94, "Label", "CENTER")  '主品番
                Me.Me_SpreadCellType(intNRec, 95, "Label", "CENTER")  'ファイル名
                Me.Me_SpreadCellType(intNRec, 96, "Label", "CENTER")  '出荷希望日
                Me.Me_SpreadCellType(intNRec, 97, "Label", "CENTER")  'ホルマリン検査区分
                Me.Me_SpreadCellType(intNRec, 98, "Label", "CENTER")  '備考
                ' In this group, columns 99, 100, 101, 104, 107, 110, 113 and 115 get Text, Number
                ' or Date types. The same cells are typed again as Label in the final group below.
                Me.Me_SpreadCellType(intNRec, 99, "Text", "Left")  'ＲｅｆＮｏ
                Me.Me_SpreadCellType(intNRec, 100, "Text", "Left")  'ＩＮＤＥＸＮｏ
                Me.Me_SpreadCellType(intNRec, 101, "Number", "Right")  '自社ベンダーコード
                Me.Me_SpreadCellType(intNRec, 103, "Label", "Left")  '自社ベンダー名
                Me.Me_SpreadCellType(intNRec, 104, "Number", "Right")  '納品先コード
                Me.Me_SpreadCellType(intNRec, 106, "Label", "Left")  '納品先名
                Me.Me_SpreadCellType(intNRec, 107, "Number", "Right")  '得意先コード
                Me.Me_SpreadCellType(intNRec, 109, "Label", "Left")  '得意先名
                Me.Me_SpreadCellType(intNRec, 110, "Number", "Right")  'データ区分
                Me.Me_SpreadCellType(intNRec, 111, "Label", "CENTER")  '重さ
                Me.Me_SpreadCellType(intNRec, 112, "Label", "CENTER")  '個数
                Me.Me_SpreadCellType(intNRec, 114, "Label", "CENTER")  '納品数
                Me.Me_SpreadCellType(intNRec, 113, "Date", "CENTER")  '納期
                Me.Me_SpreadCellType(intNRec, 115, "Number", "Right")  '計算数量
                Me.Me_SpreadCellType(intNRec, 116, "Label", "CENTER")  '複写区分
                Me.Me_SpreadCellType(intNRec, 117, "Label", "CENTER")  '発注管理番号

                ' These calls run after the earlier ones for the same cells, so the Label type and
                ' alignment given here are the last ones applied. Column 118 is typed only here.
                Me.Me_SpreadCellType(intNRec, 99, "Label", "Left")  'ＲｅｆＮｏ
                Me.Me_SpreadCellType(intNRec, 100, "Label", "Left")  'ＩＮＤＥＸＮｏ
                Me.Me_SpreadCellType(intNRec, 101, "Label", "Right")  '自社ベンダーコード
                Me.Me_SpreadCellType(intNRec, 104, "Label", "Right")  '納品先コード
                Me.Me_SpreadCellType(intNRec, 107, "Label", "Right")  '得意先コード
                Me.Me_SpreadCellType(intNRec, 110, "Label", "Right")  'データ区分
                Me.Me_SpreadCellType(intNRec, 113, "Label", "CENTER")  '納期
                Me.Me_SpreadCellType(intNRec, 115, "Label", "Right")  '計算数量
                Me.Me_SpreadCellType(intNRec, 118, "Label", "Right")  '値札総セット数
            Next

            ' Columns 102, 105 and 108 sit right after the own-vendor, delivery-destination and
            ' customer code columns. This method never fills them, and it hides them on every
            ' call.
            .Columns(102).Visible = False
            .Columns(105).Visible = False
            .Columns(108).Visible = False
            ' The active cell is placed at the top-left on every call, including when the table
            ' had no rows and the sheet is empty.
            .SetActiveCell(0, 0)
        End With

        ' Edit mode changes only after binding has finished. An exception in either loop, such as
        ' a missing column name or a failed conversion, leaves the form in its previous mode.
        Me.EditMode = CommonForm.BaseForm.EditModeType.DataEdit 'ラジオボタンのロック
    End Sub

#End Region
End Class
