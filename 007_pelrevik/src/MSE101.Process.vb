' Turns every row of the grid spdSheet into one new row of T_TORIHIKI, with the transaction type
' set by whichever of the radio buttons rdb0, rdb1 and rdb2 is checked. ProcessSave builds one
' INSERT statement per row in a shared StringBuilder and queues each on a single command. It runs
' them together only after the whole grid has been read. A lock status, or any exception, shows a
' message and returns False. ProcessCancel empties the grid and puts focus back on the checked
' radio button, and ProcessClose brings the main menu forward; the other overrides return True
' without doing anything.
Partial Public Class MSE101
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' Besides naming the sheet height, the value 23 is passed as a column index in ProcessSave for
    ''' the fourth Ｃｏｌｏｒ value, so changing this constant also changes which grid column that field
    ''' reads.
    ''' </summary>
    Private Const _SheetHeight As Integer = 23                  ' 1ｼｰﾄの行数

    ''' <summary>
    ''' Returns True without doing anything, so page moves requested through the base form always go
    ''' ahead.
    ''' </summary>
    Protected Overrides Function ProcessMovePage(ByVal move As CommonForm.BaseForm.PageMoveType) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns True when every queued INSERT has been handed to Execute and the status is anything
    ''' other than SqlLock. It returns False after a lock (with the lock message) or after any
    ''' exception (with the exception text). When an exception is thrown while rows are still being
    ''' built, Execute is never reached, so no statement from this call runs.
    ''' </summary>
    Protected Overrides Function ProcessSave() As Boolean

#Region "ローカル変数"

        ' One command gathers the statements for all rows through AddQuery, and it is executed
        ' only once, after the loop.
        Dim cmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()

        ' The builder is reused for every row; it is emptied at the top of each pass before the
        ' next statement is built.
        Dim sb As New System.Text.StringBuilder

        ' Its starting value is never read; inside the loop it is overwritten with the current
        ' time plus seven days before it is used.
        Dim NowTime As Date = Now
        ' Holds the result of Me_KeisanSuryo for the current row; it is written into the statement
        ' as a bare number, not a quoted string.
        Dim SummaryKensu As Decimal = 0

#End Region

        Try

            ' The checked radio button picks the value: rdb0 gives 0, rdb1 gives 1, and when
            ' neither is checked it is 2, so rdb2 does not have to be checked for 2 to be chosen.
            Dim Torihiki As Integer = 0

            If rdb0.Checked Then
                Torihiki = 0
            ElseIf rdb1.Checked Then
                Torihiki = 1
            Else
                Torihiki = 2
            End If

            ' One INSERT is built per grid row, for j from 0 to RowCount − 1; with zero rows no
            ' statement is queued before Execute is called.
            For j As Integer = 0 To spdSheet.RowCount - 1

#Region "取引テーブルINSERT"

                ' Setting Length to 0 clears the previous row's text, so each statement added to
                ' cmd holds exactly one INSERT.
                sb.Length = 0
                ' The VALUES list below fills the column list purely by position, so adding,
                ' removing or reordering a column name here requires the matching change at the
                ' same position in VALUES.
                sb.Append(" INSERT INTO T_TORIHIKI ")
                sb.Append("     ( ")
                sb.Append("     削除区分 ")                                                             'データキー
                sb.Append("   , 更新端末 ")                                                             'データキー
                sb.Append("   , 更新日時 ")                                                             'データキー
                sb.Append("   , 取込日 ")                                                               'データキー
                sb.Append("   , 取込時間 ")                                                             'データキー
                sb.Append("   , 取引区分 ")                                                             'データキー
                sb.Append("   , 管理番号 ")
                sb.Append("   , 枝番 ")
                sb.Append("   , ＩｔｅｍＣ ")
                sb.Append("   , ＩｔｅｍＮａｍｅ ")
                sb.Append("   , Ｐｒｉｃｅ ")
                sb.Append("   , ＭａｋｅｒＣＤ ")
                sb.Append("   , ＪＡＮＣＤ ")
                sb.Append("   , ＣｕｓｔｏｍｅｒＣＤ ")
                sb.Append("   , ＣｕｓｔｏｍｅｒＮａｍｅ ")
                sb.Append("   , Ｓｉｚｅ１ ")
                sb.Append("   , Ｓｉｚｅ２ ")
                sb.Append("   , Ｓｉｚｅ３ ")
                sb.Append("   , Ｓｉｚｅ４ ")
                sb.Append("   , Ｓｉｚｅ５ ")
                sb.Append("   , Ｓｉｚｅ６ ")
                sb.Append("   , Ｓｉｚｅ１名 ")
                sb.Append("   , Ｓｉｚｅ２名 ")
                sb.Append("   , Ｓｉｚｅ３名 ")
                sb.Append("   , Ｓｉｚｅ４名 ")
                sb.Append("   , Ｓｉｚｅ５名 ")
                sb.Append("   , Ｓｉｚｅ６名 ")
                sb.Append("   , Ｓｉｚｅ１Ａ ")
                sb.Append("   , Ｓｉｚｅ２Ａ ")
                sb.Append("   , Ｓｉｚｅ３Ａ ")
                sb.Append("   , Ｓｉｚｅ４Ａ ")
                sb.Append("   , Ｓｉｚｅ５Ａ ")
                sb.Append("   , Ｓｉｚｅ６Ａ ")
                sb.Append("   , Ｃｏｌｏｒ１ ")
                sb.Append("   , Ｃｏｌｏｒ２ ")
                sb.Append("   , Ｃｏｌｏｒ３ ")
                sb.Append("   , Ｃｏｌｏｒ４ ")
                sb.Append("   , 値１１ ")
                sb.Append("   , 値１２ ")
                sb.Append("   , 値１３ ")
                sb.Append("   , 値１４ ")
                sb.Append("   , 値２１ ")
                sb.Append("   , 値２２ ")
                sb.Append("   , 値２３ ")
                sb.Append("   , 値２４ ")
                sb.Append("   , 値３１ ")
                sb.Append("   , 値３２ ")
                sb.Append("   , 値３３ ")
                sb.Append("   , 値３４ ")
                sb.Append("   , 値４１ ")
                sb.Append("   , 値４２ ")
                sb.Append("   , 値４３ ")
                sb.Append("   , 値４４ ")
                sb.Append("   , 値５１ ")
                sb.Append("   , 値５２ ")
                sb.Append("   , 値５３ ")
                sb.Append("   , 値５４ ")
                sb.Append("   , 値６１ ")
                sb.Append("   , 値６２ ")
                sb.Append("   , 値６３ ")
                sb.Append("   , 値６４ ")
                sb.Append("   , 合計 ")
                sb.Append("   , ＥｆｆｅｃｔｉｖｅＤａｔｅ ")
                sb.Append("   , ＲｅｇｉｓｔｅｒＤａｙ ")
                sb.Append("   , 入り数 ")
                sb.Append("   , 品番 ")
                sb.Append("   , 品名 ")
                sb.Append("   , サイズ ")
                sb.Append("   , 色 ")
                sb.Append("   , ＳＫＵコード ")
                sb.Append("   , ＪＡＮコード ")
                sb.Append("   , 物流コード ")
                sb.Append("   , ベンダーコード ")
                sb.Append("   , サブコード１ ")
                sb.Append("   , サブコード２ ")
                sb.Append("   , ケース入数 ")
                sb.Append("   , 原価 ")
                sb.Append("   , ハリマ売価 ")
                sb.Append("   , 西松屋売価１ ")
                sb.Append("   , 西松屋売価２ ")
                sb.Append("   , 西松屋売価３ ")
                sb.Append("   , ハリマ登録日 ")
                sb.Append("   , 初回納品日 ")
                sb.Append("   , 計画数量 ")
                sb.Append("   , 総セット数 ")
                sb.Append("   , 有効年月日 ")
                sb.Append("   , 季節区分 ")
                sb.Append("   , 商品区分 ")
                sb.Append("   , ブランドコード ")
                sb.Append("   , アソート区分 ")
                sb.Append("   , アソート組枚数 ")
                sb.Append("   , 賞味期限区分 ")
                sb.Append("   , 値付区分 ")
                sb.Append("   , 値付区分更新日 ")
                sb.Append("   , 廃番区分 ")
                sb.Append("   , 廃番区分更新日 ")
                sb.Append("   , 西松屋修正日 ")
                sb.Append("   , ＯｒｄｅｒＮｏ ")
                sb.Append("   , 主品番 ")
                sb.Append("   , ファイル名 ")
                sb.Append("   , 出荷希望日 ")
                sb.Append("   , ホルマリン検査区分 ")
                sb.Append("   , 備考 ")
                sb.Append("   , ＲｅｆＮｏ ")
                sb.Append("   , ＩＮＤＥＸＮｏ ")
                sb.Append("   , 自社ベンダーコード ")
                sb.Append("   , 納品先コード ")
                sb.Append("   , 得意先コード ")
                sb.Append("   , データ区分 ")
                sb.Append("   , 重さ ")
                sb.Append("   , 個数 ")
                sb.Append("   , 納期 ")
                sb.Append("   , 納品数 ")
                sb.Append("   , 計算数量 ")
                sb.Append("   , 複写区分 ")
                sb.Append("   , 発注管理番号 ")
                sb.Append("   , アソートサイズ１２区分 ")
                sb.Append("     ) VALUES ( ")
                ' The first eight values are key fields set by the program, not read from the
                ' grid; the grid cells start with ＩｔｅｍＣ.
                sb.Append("     " & 0.ToString())                                                         '削除区分(0:有効,2:削除)
                ' UserInfo.SvMyName is placed between quotes without doubling any quote it
                ' contains, unlike the grid cells below.
                sb.Append("    , '" & UserInfo.SvMyName & "'")                                            '更新端末
                ' Now is read again for each of these three values, so when a save crosses a
                ' second boundary, 更新日時, 取込日 and 取込時間 can disagree with each other and between
                ' rows.
                sb.Append("    , '" & Now.ToString("yyyyMMddHHmmss") & "'")                               '更新日時
                ' 取込日 and 取込時間 are appended without quotes, as eight-digit and six-digit numbers;
                ' a time such as 09:05:07 is written as 090507.
                sb.Append("    , " & Now.ToString("yyyyMMdd").ToString())                                 '取込日
                sb.Append("    , " & Now.ToString("HHmmss").ToString())                                   '取込時間
                sb.Append("    , " & Torihiki.ToString().ToString())                                      '取引区分
                ' The database computes 管理番号 as one more than the highest number among rows with
                ' the same 取引区分 whose 削除区分 is 0 or null. For example, if the highest is 41 the new
                ' row gets 42, and with no such rows COALESCE turns the missing maximum into 0,
                ' giving 1.
                sb.Append("    , (SELECT COALESCE(MAX(管理番号),0) + 1 FROM T_TORIHIKI WHERE COALESCE(削除区分,0) = " & 0.ToString & " AND 取引区分 = " & Torihiki.ToString & " ) ")    '管理番号
                ' 枝番 is always 0 for rows added here.
                sb.Append("    , 0")                                                                     '枝番
                ' Each grid cell goes through nz with an empty-string default and then ToString,
                ' and every single quote is doubled so the text stays one SQL string literal; a
                ' cell holding O'Neil is written as 'O''Neil'.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 1).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 2).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 3).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 4).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 5).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 6).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 7).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 8).Value, "").ToString.Replace("'", "''") & "'")
                ' From here the grid's even columns 8 to 18 fill Ｓｉｚｅ２ to Ｓｉｚｅ６, with cell 8 on
                ' the line above going to Ｓｉｚｅ１; the odd columns between them are read further
                ' down.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 10).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 12).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 14).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 16).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 18).Value, "").ToString.Replace("'", "''") & "'")
                ' The six Ｓｉｚｅ名 columns are always saved empty; no grid cell feeds them.
                sb.Append("    , ''")                                                ' 9:Size1 
                sb.Append("    , ''")                                               '11:Size2 
                sb.Append("    , ''")                                               '13:Size3 
                sb.Append("    , ''")                                               '15:Size4 
                sb.Append("    , ''")                                               '17:Size5 
                sb.Append("    , ''")                                               '19:Size6 
                ' The odd grid columns 9 to 19, skipped above, fill Ｓｉｚｅ１Ａ to Ｓｉｚｅ６Ａ in order.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 9).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 11).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 13).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 15).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 17).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 19).Value, "").ToString.Replace("'", "''") & "'")
                ' Cells 20 to 22, together with the cell at column _SheetHeight (23) two lines
                ' down, fill Ｃｏｌｏｒ１ to Ｃｏｌｏｒ４.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 20).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 21).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 22).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, _SheetHeight).Value, "").ToString.Replace("'", "''") & "'")
                ' Cells 24 to 47 fill the twenty-four 値 columns in row-major order: 24 to 27 go to
                ' 値１１ to 値１４, 28 to 31 to 値２１ to 値２４, and so on up to 値６４.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 24).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 25).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 26).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 27).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 28).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 29).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 30).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 31).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 32).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 33).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 34).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 35).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 36).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 37).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 38).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 39).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 40).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 41).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 42).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 43).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 44).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 45).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 46).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 47).Value, "").ToString.Replace("'", "''") & "'")
                ' Cell 48 fills 合計. Its value is copied as text from the grid, not summed from the
                ' 値 cells here.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 48).Value, "").ToString.Replace("'", "''") & "'")
                ' From cell 49 onward, each grid column maps to the next name in the column list,
                ' ending with cell 83 in 西松屋修正日. For example, cell 52 goes to 品番 and cell 63 to
                ' 原価.
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 49).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 50).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 51).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 52).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 53).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 54).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 55).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 56).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 57).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 58).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 59).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 60).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 61).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 62).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 63).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 64).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 65).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 66).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 67).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 68).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 69).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 70).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 71).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 72).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 73).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 74).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 75).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 76).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 77).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 78).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 79).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 80).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 81).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 82).Value, "").ToString.Replace("'", "''") & "'")
                sb.Append("    , '" & MyUtility.clsUtil.nz(spdSheet.Cells(j, 83).Value, "").ToString.Replace("'", "''") & "'")
                ' The eight empty strings go, in order, to ＯｒｄｅｒＮｏ, 主品番, ファイル名, 出荷希望日, ホルマリン検査区分,
                ' 備考, ＲｅｆＮｏ and ＩＮＤＥＸＮｏ.
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                sb.Append("    , ''")
                ' Counting positions from here: these three zeros go to 自社ベンダーコード, 納品先コード and
                ' 得意先コード, and the radio-dependent value below takes the データ区分 position. Then come
                ' 重さ, 個数, the date for 納期, 納品数, 計算数量, and finally zeros for 複写区分, 発注管理番号 and
                ' アソートサイズ１２区分.
                sb.Append("    , 0")
                sb.Append("    , 0")
                sb.Append("    , 0")
                ' The value is 1 only when rdb1 is checked. When rdb0 or rdb2 is checked, or when
                ' no button is checked, it is 0.
                If rdb0.Checked Or rdb2.Checked Then
                    sb.Append("    , 0")       ' アソートサイズ１２区分
                Else
                    sb.Append("    , 1")       ' アソートサイズ１２区分
                End If
                sb.Append("    , 0")
                sb.Append("    , 0")
                ' DateAdd moves across month and year ends. A save on the 28th of a 30-day month
                ' gives the 5th of the next month.
                NowTime = DateAdd(DateInterval.Day, 7, Now)
                ' The date is written as a quoted yyyy/MM/dd string, a different format from the
                ' unquoted yyyyMMdd number used for 取込日.
                sb.Append("   , '" & NowTime.ToString("yyyy/MM/dd") & "'")
                sb.Append("    , 0")
                ' The quantity comes from Me_KeisanSuryo for the same row index j used to read the
                ' cells above.
                SummaryKensu = Me_KeisanSuryo(j)
                sb.Append("   , " & SummaryKensu.ToString())
                sb.Append("   , 0")
                sb.Append("   , 0 ")
                sb.Append("   , 0 ")
                sb.Append(" ) ")
                ' The finished statement is only queued here. Nothing reaches the database until
                ' Execute runs after the loop.
                cmd.AddQuery(sb.ToString())

#End Region

            Next

            ' Only the SqlLock status is handled specially. Every other status returned by Execute
            ' reaches Return True.
            If cmd.Execute() = MySqlDB.SqlDB.SqlStatus.SqlLock Then
                MyMessage.MessageManager.LockMsg()
                Return False
            End If

        Catch ex As Exception
            ' Any exception, whether thrown while reading cells, while building the statements or
            ' during Execute, is shown by its message and turned into a False result.
            MyMessage.MessageManager.ErrorMsg(ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True without removing anything, so a delete request succeeds with no effect.
    ''' </summary>
    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Delegates the display to CallDisplay and reports success whatever that call does, unless it
    ''' throws.
    ''' </summary>
    Protected Overrides Function ProcessView() As Boolean
        CallDisplay()
        Return True
    End Function

    ''' <summary>
    ''' Returns True without printing anything.
    ''' </summary>
    Protected Overrides Function ProcessPrint() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Removes every grid row and returns focus to the checked radio button, using the same
    ''' three-way choice as ProcessSave: rdb0, then rdb1, and otherwise rdb2.
    ''' </summary>
    Protected Overrides Function ProcessCancel() As Boolean
        ' The flag is True only while the row count is reset, and it is set back to False right
        ' after.
        _Initializing = True
        spdSheet.RowCount = 0
        _Initializing = False
        ' When neither rdb0 nor rdb1 is checked, focus goes to rdb2 even if rdb2 itself is not
        ' checked.
        If rdb0.Checked Then
            SetFocus(rdb0)
        ElseIf rdb1.Checked Then
            SetFocus(rdb1)
        Else
            SetFocus(rdb2)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Brings the main menu form forward through its My.Forms default instance and reports success.
    ''' </summary>
    Protected Overrides Function ProcessClose() As Boolean
        My.Forms.frmMainMenu.Activate()
        Return True
    End Function

    ''' <summary>
    ''' The data table passed in is never read. The only effect is switching the form's edit mode to
    ''' DataEdit.
    ''' </summary>
    Private Sub SetControlValue(ByVal data As DataTable)
        EditMode = CommonForm.BaseForm.EditModeType.DataEdit
    End Sub

End Class
