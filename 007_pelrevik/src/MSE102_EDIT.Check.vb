' Builds the query that loads one T_TORIHIKI record for editing, validates the edit form before it
' is saved, and handles the search buttons and the events that refresh the size controls.
' Me_DataSql reads the record identified by _TorihikiKbn, _KanriNo and _EdaNo, adding customer,
' vendor and delivery-destination names from master tables. Me_Check first rejects missing
' required values and invalid data-kind combinations. It then compares the form against other
' undeleted records with the same Index-No and data kind, and asks the user to confirm when they
' differ. The search handlers open a SearchManager dialog and write the chosen code back into the
' form.
Imports System.Text
Imports MyUtility
Imports MyUtility.clsUtil
Imports MyMessage
Imports MySearch
Imports MySqlDB
Imports CommonForm
Imports CommonControl

Partial Public Class MSE102_EDIT
    Inherits CommonForm.CustomForm

#Region " 変数定義 "
    '詳細表示機
#End Region

#Region " Sql文の生成 "

    ''' <summary>
    ''' Returns the SELECT for the single record being edited, as a StringBuilder. The three key
    ''' fields are concatenated without quotes, so they must hold numeric values before this is
    ''' called. The joins are LEFT JOINs, so a record with no matching customer or name-master row
    ''' is still returned, and COALESCE turns the missing names into empty strings.
    ''' </summary>
    Private Function Me_DataSql() As StringBuilder

        Dim sql As New StringBuilder
        With sql
            .Length = 0
            .Append(" SELECT ")
            .Append("     T.削除区分 ")
            .Append("    ,T.更新端末 ")
            .Append("    ,T.更新日時 ")
            .Append("    ,T.取込日 ")
            .Append("    ,T.取込時間 ")
            .Append("    ,T.取引区分 ")
            .Append("    ,T.管理番号 ")
            .Append("    ,T.枝番 ")
            .Append("    ,T.ＩｔｅｍＣ ")
            .Append("    ,T.ＩｔｅｍＮａｍｅ ")
            .Append("    ,T.Ｐｒｉｃｅ ")
            .Append("    ,T.ＭａｋｅｒＣＤ ")
            .Append("    ,T.ＪＡＮＣＤ ")
            .Append("    ,T.ＣｕｓｔｏｍｅｒＣＤ ")
            .Append("    ,T.ＣｕｓｔｏｍｅｒＮａｍｅ ")
            .Append("    ,T.Ｓｉｚｅ１ ")
            .Append("    ,T.Ｓｉｚｅ２ ")
            .Append("    ,T.Ｓｉｚｅ３ ")
            .Append("    ,T.Ｓｉｚｅ４ ")
            .Append("    ,T.Ｓｉｚｅ５ ")
            .Append("    ,T.Ｓｉｚｅ６ ")
            .Append("    ,T.Ｓｉｚｅ１名 ")
            .Append("    ,T.Ｓｉｚｅ２名 ")
            .Append("    ,T.Ｓｉｚｅ３名 ")
            .Append("    ,T.Ｓｉｚｅ４名 ")
            .Append("    ,T.Ｓｉｚｅ５名 ")
            .Append("    ,T.Ｓｉｚｅ６名 ")
            .Append("    ,T.Ｓｉｚｅ１Ａ ")
            .Append("    ,T.Ｓｉｚｅ２Ａ ")
            .Append("    ,T.Ｓｉｚｅ３Ａ ")
            .Append("    ,T.Ｓｉｚｅ４Ａ ")
            .Append("    ,T.Ｓｉｚｅ５Ａ ")
            .Append("    ,T.Ｓｉｚｅ６Ａ ")
            .Append("    ,T.Ｃｏｌｏｒ１ ")
            .Append("    ,T.Ｃｏｌｏｒ２ ")
            .Append("    ,T.Ｃｏｌｏｒ３ ")
            .Append("    ,T.Ｃｏｌｏｒ４ ")
            .Append("    ,T.値１１ ")
            .Append("    ,T.値１２ ")
            .Append("    ,T.値１３ ")
            .Append("    ,T.値１４ ")
            .Append("    ,T.値２１ ")
            .Append("    ,T.値２２ ")
            .Append("    ,T.値２３ ")
            .Append("    ,T.値２４ ")
            .Append("    ,T.値３１ ")
            .Append("    ,T.値３２ ")
            .Append("    ,T.値３３ ")
            .Append("    ,T.値３４ ")
            .Append("    ,T.値４１ ")
            .Append("    ,T.値４２ ")
            .Append("    ,T.値４３ ")
            .Append("    ,T.値４４ ")
            .Append("    ,T.値５１ ")
            .Append("    ,T.値５２ ")
            .Append("    ,T.値５３ ")
            .Append("    ,T.値５４ ")
            .Append("    ,T.値６１ ")
            .Append("    ,T.値６２ ")
            .Append("    ,T.値６３ ")
            .Append("    ,T.値６４ ")
            .Append("    ,T.合計 ")
            .Append("    ,T.ＥｆｆｅｃｔｉｖｅＤａｔｅ ")
            .Append("    ,T.ＲｅｇｉｓｔｅｒＤａｙ ")
            .Append("    ,T.入り数 ")
            .Append("    ,T.品番 ")
            .Append("    ,T.品名 ")
            .Append("    ,T.サイズ ")
            .Append("    ,T.色 ")
            .Append("    ,T.ＳＫＵコード ")
            .Append("    ,T.ＪＡＮコード ")
            .Append("    ,T.物流コード ")
            .Append("    ,T.ベンダーコード ")
            .Append("    ,T.サブコード１ ")
            .Append("    ,T.サブコード２ ")
            .Append("    ,T.ケース入数 ")
            .Append("    ,T.原価 ")
            .Append("    ,T.ハリマ売価 ")
            .Append("    ,T.西松屋売価１ ")
            .Append("    ,T.西松屋売価２ ")
            .Append("    ,T.西松屋売価３ ")
            .Append("    ,T.ハリマ登録日 ")
            .Append("    ,T.初回納品日 ")
            .Append("    ,T.計画数量 ")
            .Append("    ,T.総セット数 ")
            .Append("    ,T.有効年月日 ")
            .Append("    ,T.季節区分 ")
            .Append("    ,T.商品区分 ")
            .Append("    ,T.ブランドコード ")
            .Append("    ,T.アソート区分 ")
            .Append("    ,T.アソート組枚数 ")
            .Append("    ,T.賞味期限区分 ")
            .Append("    ,T.値付区分 ")
            .Append("    ,T.値付区分更新日 ")
            .Append("    ,T.廃番区分 ")
            .Append("    ,T.廃番区分更新日 ")
            .Append("    ,T.西松屋修正日 ")
            .Append("    ,T.ＯｒｄｅｒＮｏ ")
            .Append("    ,T.主品番 ")
            .Append("    ,T.ファイル名 ")
            .Append("    ,T.出荷希望日 ")
            .Append("    ,T.ホルマリン検査区分 ")
            .Append("    ,T.備考 ")
            .Append("    ,T.ＲｅｆＮｏ ")
            .Append("    ,T.ＩＮＤＥＸＮｏ ")
            .Append("    ,T.自社ベンダーコード ")
            .Append("    ,T.納品先コード ")
            .Append("    ,T.得意先コード ")
            .Append("    ,T.データ区分 ")
            .Append("    ,T.重さ ")
            .Append("    ,T.個数 ")
            .Append("    ,T.納期 ")
            .Append("    ,T.納品数 ")
            .Append("    ,T.計算数量 ")
            .Append("    ,T.複写区分 ")
            .Append("    ,T.発注管理番号 ")
            .Append("    ,T.アソートサイズ１２区分 ")


            ' The name master M_MEISYO is joined twice under different aliases, once for the
            ' own-vendor code and once for the delivery-destination code, so each gets its own
            ' name column.
            .Append("    ,COALESCE(TK.得意先名,'')   AS 得意先名")
            .Append("    ,COALESCE(VN.区分名称,'')   AS 自社ベンダー名")
            .Append("    ,COALESCE(NH.区分名称,'')   AS 納品先名")
            ' Each size-name subquery left-pads M_SIZE.サイズコード to two characters so it can be
            ' compared with the text size column. For example, code 5 becomes '05' and matches a
            ' Ｓｉｚｅ１ of '05'. When no size row matches, the name is NULL.
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ１)   AS アソート用サイズ名称１")
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ２)   AS アソート用サイズ名称２")
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ３)   AS アソート用サイズ名称３")
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ４)   AS アソート用サイズ名称４")
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ５)   AS アソート用サイズ名称５")
            .Append("    ,(SELECT アソート用サイズ名称 FROM M_SIZE WHERE  RIGHT('00'+ CONVERT(VARCHAR,サイズコード ),2) = T.Ｓｉｚｅ６)   AS アソート用サイズ名称６")

            .Append(" FROM ")
            .Append("    T_TORIHIKI T")
            .Append("       LEFT JOIN M_TOKUI  TK ON T.得意先コード        = TK.得意先コード")
            .Append("       LEFT JOIN M_MEISYO VN ON T.自社ベンダーコード  = VN.区分ＩＤコード")
            .Append("       LEFT JOIN M_MEISYO NH ON T.納品先コード        = NH.区分ＩＤコード")
            .Append(" WHERE 1 = 1 ")
            ' A NULL deletion flag counts as 0, so rows that were never flagged are still treated
            ' as live.
            .Append(" AND   COALESCE(T.削除区分,0)   = " & 0.ToString())
            .Append(" AND   T.取引区分 = " & _TorihikiKbn)
            .Append(" AND   T.管理番号 = " & _KanriNo)
            .Append(" AND   T.枝番 = " & _EdaNo)

        End With

        With sql
            .Append(" ORDER BY ")
            .Append("     T.取引区分 ")
            .Append("    ,T.管理番号 ")
            .Append("    ,T.枝番 ")
        End With
        Return sql
    End Function

#End Region


#Region " 入力チェック "

    ''' <summary>
    ''' Checks the form in a fixed order and stops at the first failure. Each failure shows an
    ''' error, moves focus to the offending control and returns False. True means the save may
    ''' proceed. nz supplies the given default when a control value is null.
    ''' </summary>
    Private Function Me_Check() As Boolean

        If nz(txt_IndexNo.OutValue, "").ToString.Length = 0 Then
            MessageManager.ErrorMsg("Index-Noが未入力です。") : SetFocus(txt_IndexNo) : Return False
        End If

        ' Codes are read as integers, so an empty box and an entered 0 are both rejected as
        ' missing.
        If CInt(nz(txt_NohinsakiCode.OutValue, 0)) = 0 Then
            MessageManager.ErrorMsg("納品先が未入力です。") : SetFocus(txt_NohinsakiCode) : Return False
        End If

        If CInt(nz(txt_TokuisakiCode.OutValue, 0)) = 0 Then
            MessageManager.ErrorMsg("得意先が未入力です。") : SetFocus(txt_TokuisakiCode) : Return False
        End If

        ' The quantity is read as Decimal, so fractional values pass and only exactly zero is
        ' rejected.
        If CDec(nz(num_KeisanSuryo.OutValue, 0)) = 0 Then
            MessageManager.ErrorMsg("計算数量が未入力です。") : SetFocus(num_KeisanSuryo) : Return False
        End If


        ' The transaction kind comes from the display label's Tag. Kind 0 allows only data kind 0,
        ' and kind 1 allows only data kinds 1 or 2. Any other kind skips this check.
        Select Case CInt(nz(dsp_TorihikiKbn.Tag, 0))
            Case 0
                If CInt(nz(txt_Datakbn.OutValue, 0)) = 0 Then
                Else
                    MessageManager.ErrorMsg("データ区分が不正です。(アソートのみ)") : SetFocus(txt_Datakbn) : Return False
                End If
            Case 1
                If CInt(nz(txt_Datakbn.OutValue, 0)) = 1 Or CInt(nz(txt_Datakbn.OutValue, 0)) = 2 Then
                Else
                    MessageManager.ErrorMsg("データ区分が不正です。(下げ値札、シール値札)") : SetFocus(txt_Datakbn) : Return False
                End If
        End Select

        '値のチェック
        Dim chk_tokui As Boolean = False
        ' Each flag becomes True when at least one other record differs in that field. Together
        ' they drive the confirmation message.
        Dim chk_nouhin As Boolean = False
        Dim chk_nouki As Boolean = False
        Dim chk_asorto As Boolean = False

        Dim sql As New StringBuilder
        sql.Length = 0
        sql.Append(" SELECT ")
        sql.Append("     T.削除区分 ")
        sql.Append("    ,T.更新端末 ")
        sql.Append("    ,T.更新日時 ")
        sql.Append("    ,T.取込日 ")
        sql.Append("    ,T.取込時間 ")
        sql.Append("    ,T.取引区分 ")
        sql.Append("    ,T.管理番号 ")
        sql.Append("    ,T.枝番 ")
        sql.Append("    ,T.ＲｅｆＮｏ ")
        sql.Append("    ,T.ＩＮＤＥＸＮｏ ")
        sql.Append("    ,T.自社ベンダーコード ")
        sql.Append("    ,T.納品先コード ")
        sql.Append("    ,T.得意先コード ")
        sql.Append("    ,T.納期 ")
        sql.Append("    ,T.データ区分 ")
        sql.Append("    ,T.アソートサイズ１２区分 ")
        sql.Append(" FROM ")
        sql.Append("    T_TORIHIKI T")
        sql.Append(" WHERE 1 = 1 ")
        sql.Append(" AND   COALESCE(T.削除区分,0)   = " & 0.ToString())
        ' Single quotes in the Index-No are doubled before the value is embedded. For example, A'1
        ' becomes 'A''1', so the literal stays well-formed.
        sql.Append(" AND   T.ＩＮＤＥＸＮｏ = '" & nz(txt_IndexNo.OutValue, "").ToString.Replace("'", "''") & "'")
        ' Stored NULL data kinds are compared as 0, the same default the form value uses.
        sql.Append(" AND   COALESCE(T.データ区分,0)   = " & CInt(nz(txt_Datakbn.OutValue, 0)).ToString)

        ' When no record shares the Index-No and data kind, nothing needs comparing and the method
        ' falls through to return True.
        Dim dt As DataTable = SqlDB.SqlSelect(sql.ToString)
        If dt.Rows.Count = 0 Then
        Else
            Dim tmp_flg As Boolean = False

            '連番順ループ
            Dim wk_data As Integer = 0
            Dim intI As Integer = 0

            ' The record being edited is recognised by its three keys and skipped, so it is never
            ' compared with itself. A record with keys that match no stored row is compared with
            ' every row returned.
            For intI = 0 To dt.Rows.Count - 1
                '自分以外のデータを取得する
                If CInt(nz(dt.Rows(intI)("取引区分"), 0)) = _TorihikiKbn And CLng(nz(dt.Rows(intI)("管理番号"), 0)) = _KanriNo And CInt(nz(dt.Rows(intI)("枝番"), 0)) = _EdaNo Then
                Else
                    '納品先のチェック
                    wk_data = 0
                    ' Stored delivery codes carry a 10400000 offset, so the entered code is offset
                    ' the same way before comparing. For example, an input of 25 is compared with
                    ' 10400025.
                    wk_data += 10400000
                    wk_data += CInt(nz(txt_NohinsakiCode.OutValue, 0))
                    ' A stored 0, or a bare 10400000 with no code added, counts as unset and never
                    ' triggers a mismatch.
                    If CInt(nz(dt.Rows(intI)("納品先コード"), 0)) = 0 Or CInt(nz(dt.Rows(intI)("納品先コード"), 0)) = 10400000 Then
                    Else
                        If wk_data = CInt(nz(dt.Rows(intI)("納品先コード"), 0)) Then
                        Else
                            chk_nouhin = True
                        End If
                    End If

                    '得意先のチェック
                    If CInt(nz(dt.Rows(intI)("得意先コード"), 0)) = 0 Then
                    Else
                        ' Only customers actually stored on the other row are compared. A stored 0
                        ' is ignored.
                        If CInt(nz(txt_TokuisakiCode.OutValue, 0)) = CInt(nz(dt.Rows(intI)("得意先コード"), 0)) Then
                        Else
                            chk_tokui = True
                        End If
                    End If

                    '納期のチェック
                    Dim chk_nouki1 As String = ""
                    Dim chk_nouki2 As String = ""
                    ' The integer date is formatted into the slash form used by the text column.
                    ' For example, 12345678 becomes "1234/56/78". An empty date control yields
                    ' "0000/00/00", which differs from any stored due date.
                    chk_nouki1 = CInt(nz(dte_NokiYmd.YMDValue, 0)).ToString("0000/00/00")
                    If nz(dt.Rows(intI)("納期"), "").ToString.Length = 0 Then
                    Else
                        If chk_nouki1 = nz(dt.Rows(intI)("納期"), "").ToString Then
                        Else
                            chk_nouki = True
                        End If
                    End If

                    ' The assort-size kind is compared only for data kind 0. A NULL stored value
                    ' goes through nz and becomes "0", so it is compared like a stored 0. Only an
                    ' empty string is skipped.
                    If CInt(nz(txt_Datakbn.OutValue, 0)) = 0 Then
                        chk_nouki2 = CInt(nz(pnl_AsortKbn.OutValue, 0)).ToString
                        If nz(dt.Rows(intI)("アソートサイズ１２区分"), 0).ToString.Length = 0 Then
                        Else
                            If chk_nouki2 = nz(dt.Rows(intI)("アソートサイズ１２区分"), 0).ToString Then
                            Else
                                chk_asorto = True
                            End If
                        End If
                    End If

                    '連番用にワークフラグをたてる。
                    tmp_flg = True
                End If
            Next
            ' The message lists each differing field on its own line, between a fixed lead-in and
            ' a fixed closing question.
            If chk_tokui Or chk_nouhin Or chk_nouki Or chk_asorto Then
                Dim tmp_msg As String = String.Empty
                tmp_msg += "同一 IndexNo 及びデータ区分 のデータで"
                If chk_nouhin = True Then
                    tmp_msg += Environment.NewLine
                    tmp_msg += "納品先"
                End If
                If chk_tokui = True Then
                    tmp_msg += Environment.NewLine
                    tmp_msg += "得意先"
                End If
                If chk_nouki = True Then
                    tmp_msg += Environment.NewLine
                    tmp_msg += "納期"
                End If
                If chk_asorto = True Then
                    tmp_msg += Environment.NewLine
                    tmp_msg += "アソートサイズ区分"
                End If
                tmp_msg += Environment.NewLine
                tmp_msg += "が違うデータが存在します。"
                tmp_msg += Environment.NewLine
                tmp_msg += "このまま、処理を続行しますか？"
                ' Button2 (No) is the default button, so pressing Enter cancels the save.
                ' Answering Yes leaves the method and returns True.
                If MessageManager.CustomMsg(tmp_msg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Else
                    ' On No, focus goes to the first differing field, in the order delivery
                    ' destination, customer, due date. Otherwise it goes to the assort panel.
                    If chk_nouhin = True Then SetFocus(txt_NohinsakiCode) Else If chk_tokui = True Then SetFocus(txt_TokuisakiCode) Else If chk_nouki = True Then SetFocus(dte_NokiYmd) Else SetFocus(pnl_AsortKbn)
                    Return False
                End If
            End If
        End If

        Return True
    End Function

#End Region

#Region " Controlイベント "

    ''' <summary>
    ''' One handler serves both search buttons and picks the target text box, name label and search
    ''' category from the sender's Name. The initial values point at the vendor controls, so a
    ''' sender with any other name searches with an empty category into those controls.
    ''' </summary>
    Private Sub btnSearch_Vendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_Vendor.Click, btnSearch_Nohinsaki.Click
        Dim tmp_txtBox As ExText = txt_VendorCode
        Dim tmp_lblBox As ExLabel = dsp_VendorName
        Dim tmp_category As String = String.Empty

        Select Case CType(sender, Button).Name
            Case "btnSearch_Vendor"
                tmp_txtBox = txt_VendorCode
                tmp_lblBox = dsp_VendorName
                ' The category is passed as the enum member's numeric value converted to a string.
                tmp_category = CType(eSearch.業者, Int64).ToString
            Case "btnSearch_Nohinsaki"
                tmp_txtBox = txt_NohinsakiCode
                tmp_category = CType(eSearch.納品先, Int64).ToString
                tmp_lblBox = dsp_NohinsakiName
        End Select

        'サーチマネージャークラス
        Dim SearchManager As SearchManager = New SearchManager(SearchManager.eSearchType.SearchMeisyo)

        SearchManager.ParamCategory = tmp_category          'サーチカテゴリー指定
        SearchManager.ParamIsMultiple = False               '単一選択
        SearchManager.ParamCondition = String.Empty         '抽出条件
        SearchManager.ShowForm(Nothing)                     'サーチフォームを表示する

        ' The search dialog is shown before this line, so calling Activate brings this form back
        ' to the front once the dialog has closed.
        Me.Activate()                                       'サーチフォームを閉じたときにアクティブにしたいコントールのActiveメソッドをコール

        ' Selection is single, so only element 0 of the returned values and names is used. If
        ' nothing was chosen, the boxes keep their old contents, but focus still moves to the text
        ' box.
        If SearchManager.IsSelect Then
            tmp_txtBox.InValue = SearchManager.ReturnValue(0).ToString
            tmp_lblBox.InValue = SearchManager.ReturnName(0).ToString
        End If
        tmp_txtBox.Focus()

    End Sub

    ''' <summary>
    ''' Customer search uses the customer search type with no category. Only the code is written
    ''' back to the form.
    ''' </summary>
    Private Sub btnSearch_Tokuisaki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_Tokuisaki.Click
        'サーチマネージャークラス
        Dim SearchManager As SearchManager = New SearchManager(SearchManager.eSearchType.SearchTokui)

        SearchManager.ParamCategory = String.Empty   'サーチカテゴリー指定
        SearchManager.ParamIsMultiple = False   '単一選択
        SearchManager.ParamCondition = String.Empty         '抽出条件
        SearchManager.ShowForm(Nothing)                     'サーチフォームを表示する

        Me.Activate()                                       'サーチフォームを閉じたときにアクティブにしたいコントールのActiveメソッドをコール

        If SearchManager.IsSelect Then
            txt_TokuisakiCode.InValue = SearchManager.ReturnValue(0).ToString
            ' The Leave handler is called directly, with no sender or event arguments, so a picked
            ' code gets the same processing as one typed into the box and left.
            txt_TokuisakiCode_Leave(Nothing, Nothing)
        End If
        txt_TokuisakiCode.Focus()
    End Sub

    ''' <summary>
    ''' Both radio buttons rerun Me_SizeControl. When the two buttons share a group, switching
    ''' between them raises CheckedChanged on each, so this can run twice for a single change.
    ''' </summary>
    Private Sub rdb0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb2.CheckedChanged, rdb0.CheckedChanged
        Me_SizeControl()
    End Sub

    ''' <summary>
    ''' Leaving the data-kind box also reruns Me_SizeControl, so the size controls follow the newly
    ''' entered data kind.
    ''' </summary>
    Private Sub txt_Datakbn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Datakbn.Leave
        Me_SizeControl()
    End Sub

#End Region

End Class
