' Copies one transaction detail row in T_TORIHIKI and then overwrites selected columns of the copy
' with values from the edit form. The form's transaction kind, management number and branch number
' pick the source row, and a management number fetched for the kind becomes the copy's key with
' branch number 0. The INSERT and the UPDATE are queued on one command and run together by a
' single Execute. The form closes with an OK result only after that call succeeds without a lock
' status.
Imports System.Text
Imports CommonForm

Partial Public Class MSE102_EDIT : Inherits CommonForm.CustomForm
    '取引区分
    '戻値

    '==================================================
    '複写ボタン押下時
    '==================================================
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' Both statements are added to this command and are sent only when Execute is called near
        ' the end.
        Dim cmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()
        Dim sb As New StringBuilder
        Dim txBaseKanri As Integer
        Dim txTorihikiKbn As Integer
        Dim txJigCode As Integer
        Dim txNohisakiCode As Integer
        Dim txNokiYear As Integer
        Dim txTorihikiKanri As Long
        Dim txBaseTorihikiKanri As Long
        Dim txNohin As String

        ' Holds whether the user answered Yes to the confirmation below.
        Dim Filebool As Boolean

        Try

            'コントロールの妥当性確認
            If Me_Check() Then

                '確認メッセージ表示
                Filebool = MyMessage.MessageManager.CustomMsg("複写した後、画面を閉じます。" _
                                                       & System.Environment.NewLine _
                                                       & "処理を続けて、よろしいでしょうか？", "確認", _
                                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                                       MessageBoxDefaultButton.Button2) = DialogResult.Yes
                ' Button2 (No) is the default, so pressing Enter cancels; focus then returns to
                ' the RefNo field and the form stays open.
                If Filebool = False Then
                    txt_RefNo.Focus()
                    Exit Sub
                End If

            Else
                Exit Sub
            End If

            txTorihikiKbn = _TorihikiKbn
            ' This number becomes the 管理番号 of the inserted copy, and the UPDATE later finds the
            ' copy by it.
            txTorihikiKanri = MySqlDB.SqlGet.取引明細管理番号取得(txTorihikiKbn)
            ' Management and branch number of the row shown on the form identify the source row;
            ' an empty value falls back to 0.
            txBaseTorihikiKanri = CLng(MyUtility.clsUtil.nz(dsp_KanriNo.OutValue, 0))
            txBaseKanri = CInt(MyUtility.clsUtil.nz(dsp_EdaNo.OutValue, 0))
            ' The vendor code gets a fixed offset added, e.g. an entry of 25 gives 10300025; the
            ' delivery code below is treated the same way with its own offset.
            txJigCode = 10300000 + CInt(MyUtility.clsUtil.nz(txt_VendorCode.OutValue, 0))
            txNohisakiCode = 10400000 + CInt(MyUtility.clsUtil.nz(txt_NohinsakiCode.OutValue, 0))
            txNokiYear = CInt(MyUtility.clsUtil.nz(dte_NokiYmd.YMDValue, 0))
            ' The yyyyMMdd integer is split by the custom format, e.g. 12345678 becomes
            ' "1234/56/78", and an empty field gives "0000/00/00"; both fail the IsDate test
            ' further down.
            txNohin = ((txNokiYear).ToString("0000/00/00"))

            '明細複写
            sb.Length = 0
            ' The INSERT names no target columns, so the SELECT list must match the table's column
            ' order exactly, one entry per column.
            sb.Append(" INSERT INTO   ")
            sb.Append("     T_TORIHIKI ")
            sb.Append(" SELECT   ")
            sb.Append("     削除区分 ")
            sb.Append("   , 更新端末 ")
            sb.Append("   , 更新日時 ")
            sb.Append("   , 取込日 ")
            sb.Append("   , 取込時間 ")
            sb.Append("   , 取引区分 ")
            ' The fetched management number replaces the source's 管理番号, and the literal 0 that
            ' follows becomes the copy's branch number.
            sb.Append("   ,  " & txTorihikiKanri.ToString)
            sb.Append("   , 0 ")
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
            sb.Append(" FROM ")
            sb.Append("     T_TORIHIKI ")
            ' 1 = 1 lets every real condition start with AND.
            sb.Append(" WHERE 1 = 1 ")
            sb.Append(" AND   取引区分 = " & txTorihikiKbn.ToString)
            sb.Append(" AND   管理番号 = " & txBaseTorihikiKanri.ToString)
            sb.Append(" AND   枝番  = " & txBaseKanri.ToString)
            ' The copy is queued before the UPDATE because the UPDATE can only match rows that
            ' this INSERT creates.
            cmd.AddQuery(sb.ToString)


            '更新
            sb.Length = 0
            sb.Append(" UPDATE T_TORIHIKI")
            sb.Append(" SET")
            ' The copy is marked active whatever the source row's 削除区分 was.
            sb.Append("     削除区分 = " & CInt(削除区分.有効).ToString)
            sb.Append("    ,更新端末 = '" & UserInfo.SvMyName & "'")
            sb.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
            ' Single quotes are doubled so text typed into RefNo or IndexNo cannot end the SQL
            ' string literal early.
            sb.Append("    ,ＲｅｆＮｏ = '" & MyUtility.clsUtil.nz(txt_RefNo.OutValue, "").ToString.Replace("'", "''") & "'")
            sb.Append("    ,ＩＮＤＥＸＮｏ = '" & MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString.Replace("'", "''") & "'")
            sb.Append("    ,自社ベンダーコード = " & txJigCode.ToString)
            sb.Append("    ,納品先コード = " & txNohisakiCode.ToString)
            sb.Append("    ,得意先コード = " & CInt(MyUtility.clsUtil.nz(txt_TokuisakiCode.OutValue, 0)).ToString)
            sb.Append("    ,データ区分 = " & CInt(MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)).ToString)
            ' The copy starts with a computed quantity of 0, is flagged as a copy by 複写区分 = 1, and
            ' has its order management number reset to 0.
            sb.Append("    ,計算数量 = 0")
            ' Only a string that parses as a date is written as the delivery date; otherwise the
            ' column gets an empty string.
            If IsDate(txNohin) = True Then
                sb.Append("    ,納期 = '" & txNohin & "'")
            Else
                sb.Append("    ,納期 = ''")
            End If

            sb.Append("    ,複写区分 = 1")
            sb.Append("    ,発注管理番号 = 0")

            sb.Append(" WHERE 1 = 1 ")
            sb.Append(" AND   取引区分 = " & txTorihikiKbn.ToString)
            ' Branch number 0 together with the fetched management number matches the row inserted
            ' above.
            sb.Append(" AND   管理番号 = " & txTorihikiKanri.ToString)
            sb.Append(" AND   枝番  = 0")
            cmd.AddQuery(sb.ToString)

            ' On a lock status only the lock message is shown and the form stays open; other
            ' return values are treated as success.
            If cmd.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
                MyMessage.MessageManager.LockMsg()
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception is reported by its message and the form stays open, so the user can
            ' try again.
            MyMessage.MessageManager.ErrorMsg(ex.Message)
            Exit Sub
        End Try

        '処理を抜ける
        _CloseValue = 2
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


End Class
