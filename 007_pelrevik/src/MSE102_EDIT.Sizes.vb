' Controls the size part of this form: which size code boxes, name boxes, "A" boxes and sheet rows
' are visible or editable, and how a size name is filled in from a search dialog or a size master
' query. Me_SizeControl sets the layout from the txt_Datakbn value and the rdb0 radio button. The
' six search buttons share one click handler and the six code boxes share one Leave handler; each
' handler maps the sender's Name to the matching txt_SizeN/txt_SizeNName pair. The Leave handler
' stores the normalized code in the code box's Tag, and later Leave events in rdb2 mode compare
' against it to skip a repeated query. SpdCol numbers sheet positions from 0 in declaration order.
Partial Public Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    ''' <summary>
    ''' Used as a row index in Me_SizeControl alongside literal row numbers; its value 23 equals
    ''' SpdCol.AS_Size6Name, so changing it changes which sheet row is shown or hidden there.
    ''' </summary>
    Private Const _SheetHeight As Integer = 23

#Region "Windows フォーム デザイナーで生成されたコード "

#End Region

    'UI項目の情報を制御する
    Private Sub Me_SizeControl()
        ' The value goes through nz with a fallback of 0 before CInt. Only a result of exactly 0
        ' takes the branch that shows the size inputs; any other value hides them.
        Dim DataKbn = CInt(MyUtility.clsUtil.nz(Me.txt_Datakbn.OutValue, 0)) '登録区分
        If DataKbn = 0 Then
            '一括登録
            Me.midashiAsort.Visible = True
            Me.pnl_AsortKbn.Visible = True
            Me.midashiSize.Visible = True
            Me.txt_Size1.Visible = True
            Me.txt_Size2.Visible = True
            Me.txt_Size3.Visible = True
            Me.txt_Size4.Visible = True
            Me.txt_Size5.Visible = True
            Me.txt_Size6.Visible = True
            Me.btn_SearchSize1.Visible = True
            Me.btn_SearchSize2.Visible = True
            Me.btn_SearchSize3.Visible = True
            Me.btn_SearchSize4.Visible = True
            Me.btn_SearchSize5.Visible = True
            Me.btn_SearchSize6.Visible = True
            Me.txt_Size1Name.Visible = True
            Me.txt_Size2Name.Visible = True
            Me.txt_Size3Name.Visible = True
            Me.txt_Size4Name.Visible = True
            Me.txt_Size5Name.Visible = True
            Me.txt_Size6Name.Visible = True
            'ラジオボタンの選択状況によって制御する
            If Me.rdb0.Checked = True Then

                '特殊サイズを非表示にする
                Me.midashiSizeStart.InValue = ("通常サイズ")
                ' With rdb0 checked, only the normal-size heading is shown, and the end caption is
                ' cleared and hidden.
                Me.midashiSizeEnd.InValue = String.Empty
                Me.midashiSizeStart.Visible = True
                Me.midashiSizeEnd.Visible = False
                ' The indices 8, 9, 11, 12, 14, 15, 17, 18, 20, 21, 23 and 24 equal the SpdCol
                ' values of the AS_SizeNName and AS_SizeNA members, so these rows track the name
                ' and A entries of each size slot.
                Me.spdSheet.Rows(9).Visible = False
                Me.spdSheet.Rows(12).Visible = False
                Me.spdSheet.Rows(15).Visible = False
                Me.spdSheet.Rows(18).Visible = False
                Me.spdSheet.Rows(21).Visible = False
                Me.spdSheet.Rows(24).Visible = False
                Me.spdSheet.Rows(8).Visible = False
                Me.spdSheet.Rows(11).Visible = False
                Me.spdSheet.Rows(14).Visible = False
                Me.spdSheet.Rows(17).Visible = False
                Me.spdSheet.Rows(20).Visible = False
                Me.spdSheet.Rows(_SheetHeight).Visible = False
                ' The A boxes disappear, and the name boxes below become read-only and are skipped
                ' by Tab. They also take dsp_EdaNo's colors, so they match that display field.
                Me.txt_Size1A.Visible = False
                Me.txt_Size2A.Visible = False
                Me.txt_Size3A.Visible = False
                Me.txt_Size4A.Visible = False
                Me.txt_Size5A.Visible = False
                Me.txt_Size6A.Visible = False
                Me.txt_Size1Name.ReadOnly = True
                Me.txt_Size2Name.ReadOnly = True
                Me.txt_Size3Name.ReadOnly = True
                Me.txt_Size4Name.ReadOnly = True
                Me.txt_Size5Name.ReadOnly = True
                Me.txt_Size6Name.ReadOnly = True
                Me.txt_Size1Name.TabStop = False
                Me.txt_Size2Name.TabStop = False
                Me.txt_Size3Name.TabStop = False
                Me.txt_Size4Name.TabStop = False
                Me.txt_Size5Name.TabStop = False
                Me.txt_Size6Name.TabStop = False
                Me.txt_Size1Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size2Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size3Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size4Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size5Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size6Name.BackColor = Me.dsp_EdaNo.BackColor
                Me.txt_Size1Name.ForeColor = Me.dsp_EdaNo.ForeColor
                Me.txt_Size2Name.ForeColor = Me.dsp_EdaNo.ForeColor
                Me.txt_Size3Name.ForeColor = Me.dsp_EdaNo.ForeColor
                Me.txt_Size4Name.ForeColor = Me.dsp_EdaNo.ForeColor
                Me.txt_Size5Name.ForeColor = Me.dsp_EdaNo.ForeColor
                Me.txt_Size6Name.ForeColor = Me.dsp_EdaNo.ForeColor
                ' Both branches set the same five properties (ReadOnly, TabStop, BackColor,
                ' ForeColor, AutoColor) on every name box, so switching the radio either way fully
                ' overwrites the state left by the other branch.
                Me.txt_Size1Name.AutoColor = False
                Me.txt_Size2Name.AutoColor = False
                Me.txt_Size3Name.AutoColor = False
                Me.txt_Size4Name.AutoColor = False
                Me.txt_Size5Name.AutoColor = False
                Me.txt_Size6Name.AutoColor = False
            Else

                '特殊サイズを表示可能な状態にする
                Me.midashiSizeStart.InValue = ("通常サイズ")
                ' For any radio state other than rdb0, both captions are shown, and every row and
                ' A box hidden in the rdb0 branch is shown again.
                Me.midashiSizeEnd.InValue = ("特殊サイズ")
                Me.midashiSizeStart.Visible = True
                Me.midashiSizeEnd.Visible = True
                Me.spdSheet.Rows(9).Visible = True
                Me.spdSheet.Rows(12).Visible = True
                Me.spdSheet.Rows(15).Visible = True
                Me.spdSheet.Rows(18).Visible = True
                Me.spdSheet.Rows(21).Visible = True
                Me.spdSheet.Rows(24).Visible = True
                Me.spdSheet.Rows(8).Visible = True
                Me.spdSheet.Rows(11).Visible = True
                Me.spdSheet.Rows(14).Visible = True
                Me.spdSheet.Rows(17).Visible = True
                Me.spdSheet.Rows(20).Visible = True
                Me.spdSheet.Rows(_SheetHeight).Visible = True
                Me.txt_Size1A.Visible = True
                Me.txt_Size2A.Visible = True
                Me.txt_Size3A.Visible = True
                Me.txt_Size4A.Visible = True
                Me.txt_Size5A.Visible = True
                Me.txt_Size6A.Visible = True
                Me.txt_Size1Name.ReadOnly = False
                Me.txt_Size2Name.ReadOnly = False
                Me.txt_Size3Name.ReadOnly = False
                Me.txt_Size4Name.ReadOnly = False
                Me.txt_Size5Name.ReadOnly = False
                Me.txt_Size6Name.ReadOnly = False
                Me.txt_Size1Name.TabStop = True
                Me.txt_Size2Name.TabStop = True
                Me.txt_Size3Name.TabStop = True
                Me.txt_Size4Name.TabStop = True
                Me.txt_Size5Name.TabStop = True
                Me.txt_Size6Name.TabStop = True
                ' Editable name boxes take the input default background and copy the fore color of
                ' their paired code box.
                Me.txt_Size1Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size2Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size3Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size4Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size5Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size6Name.BackColor = Me.ColorInfo.InputDefaultColor
                Me.txt_Size1Name.ForeColor = Me.txt_Size1.ForeColor
                Me.txt_Size2Name.ForeColor = Me.txt_Size2.ForeColor
                Me.txt_Size3Name.ForeColor = Me.txt_Size3.ForeColor
                Me.txt_Size4Name.ForeColor = Me.txt_Size4.ForeColor
                Me.txt_Size5Name.ForeColor = Me.txt_Size5.ForeColor
                Me.txt_Size6Name.ForeColor = Me.txt_Size6.ForeColor
                Me.txt_Size1Name.AutoColor = True
                Me.txt_Size2Name.AutoColor = True
                Me.txt_Size3Name.AutoColor = True
                Me.txt_Size4Name.AutoColor = True
                Me.txt_Size5Name.AutoColor = True
                Me.txt_Size6Name.AutoColor = True
            End If
        Else
            'それ以外の場合
            'すべてのサイズを非表示にする
            Me.midashiAsort.Visible = False
            ' A non-zero category hides the inputs. This branch leaves the sheet rows and the name
            ' boxes' ReadOnly, TabStop and color settings as the last zero-category call set them.
            Me.pnl_AsortKbn.Visible = False
            Me.midashiSize.Visible = False
            Me.txt_Size1.Visible = False
            Me.txt_Size2.Visible = False
            Me.txt_Size3.Visible = False
            Me.txt_Size4.Visible = False
            Me.txt_Size5.Visible = False
            Me.txt_Size6.Visible = False
            Me.btn_SearchSize1.Visible = False
            Me.btn_SearchSize2.Visible = False
            Me.btn_SearchSize3.Visible = False
            Me.btn_SearchSize4.Visible = False
            Me.btn_SearchSize5.Visible = False
            Me.btn_SearchSize6.Visible = False
            Me.txt_Size1Name.Visible = False
            Me.txt_Size2Name.Visible = False
            Me.txt_Size3Name.Visible = False
            Me.txt_Size4Name.Visible = False
            Me.txt_Size5Name.Visible = False
            Me.txt_Size6Name.Visible = False
            ' Both captions are reset here even though they are hidden. The zero-category branch
            ' sets them again in any case.
            Me.midashiSizeStart.InValue = ("通常サイズ")
            Me.midashiSizeEnd.InValue = ("特殊サイズ")
            Me.midashiSizeStart.Visible = False
            Me.midashiSizeEnd.Visible = False
            Me.txt_Size1A.Visible = False
            Me.txt_Size2A.Visible = False
            Me.txt_Size3A.Visible = False
            Me.txt_Size4A.Visible = False
            Me.txt_Size5A.Visible = False
            Me.txt_Size6A.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' サイズガイドボタンクリック時イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_SearchSize1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btn_SearchSize1.Click _
                     , btn_SearchSize2.Click _
                     , btn_SearchSize3.Click _
                     , btn_SearchSize4.Click _
                     , btn_SearchSize5.Click _
                     , btn_SearchSize6.Click

        ' Slot 1 is the default, so both variables are assigned even when the sender's Name
        ' matches no Case.
        Dim size As CommonControl.ExText = Me.txt_Size1
        Dim sizeName As CommonControl.ExText = Me.txt_Size1Name

        ' The six buttons share this handler. The clicked button's Name picks the code/name pair
        ' that receives the result. A button whose Name is not listed falls back to slot 1.
        Select Case CType(sender, Button).Name
            Case "btn_SearchSize1"
                size = Me.txt_Size1
                sizeName = Me.txt_Size1Name
            Case "btn_SearchSize2"
                size = Me.txt_Size2
                sizeName = Me.txt_Size2Name
            Case "btn_SearchSize3"
                size = Me.txt_Size3
                sizeName = Me.txt_Size3Name
            Case "btn_SearchSize4"
                size = Me.txt_Size4
                sizeName = Me.txt_Size4Name
            Case "btn_SearchSize5"
                size = Me.txt_Size5
                sizeName = Me.txt_Size5Name
            Case "btn_SearchSize6"
                size = Me.txt_Size6
                sizeName = Me.txt_Size6Name
        End Select

        Dim search As MySearch.SearchManager

        ' Opens a size search with an empty category and condition, allowing a single selection
        ' only.
        search = New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchSize)
        search.ParamCategory = String.Empty
        search.ParamIsMultiple = False
        search.ParamCondition = String.Empty
        ' ShowForm is called with Nothing. Activate then returns focus to this form. IsSelect
        ' tells whether the user picked a row, and only index 0 of the returned values and names
        ' is read.
        search.ShowForm(Nothing)
        Me.Activate()
        If search.IsSelect = True Then
            size.InValue = search.ReturnValue(0).ToString
            sizeName.InValue = search.ReturnName(0).ToString
        End If
        ' Focus moves to the code box whether or not a value was chosen. The Leave handler then
        ' runs when the user next moves away, which pads the code and may query the name again.
        size.Focus()

    End Sub

    ''' <summary>
    ''' サイズ入力後
    ''' </summary>
    ''' <param name="sender">対象コントロールオブジェクト</param>
    ''' <param name="e">イベントパラメータ</param>
    ''' <remarks></remarks>
    Private Sub txt_Size1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txt_Size1.Leave _
                  , txt_Size2.Leave _
                  , txt_Size3.Leave _
                  , txt_Size4.Leave _
                  , txt_Size6.Leave _
                  , txt_Size5.Leave

        ' As in the click handler, slot 1 is the default when the sender's Name matches no Case.
        Dim size As CommonControl.ExText = Me.txt_Size1
        Dim sizeName As CommonControl.ExText = Me.txt_Size1Name

        ' The Name of the box being left chooses the pair. Any unlisted name falls back to slot 1.
        Select Case CType(sender, CommonControl.ExText).Name
            Case "txt_Size1"
                size = Me.txt_Size1
                sizeName = Me.txt_Size1Name
            Case "txt_Size2"
                size = Me.txt_Size2
                sizeName = Me.txt_Size2Name
            Case "txt_Size3"
                size = Me.txt_Size3
                sizeName = Me.txt_Size3Name
            Case "txt_Size4"
                size = Me.txt_Size4
                sizeName = Me.txt_Size4Name
            Case "txt_Size5"
                size = Me.txt_Size5
                sizeName = Me.txt_Size5Name
            Case "txt_Size6"
                size = Me.txt_Size6
                sizeName = Me.txt_Size6Name
        End Select

        Dim sizeInt As Integer = 0
        Dim isSearch As Boolean

        '半角数字にて登録してきた場合
        If IsNumeric(size.OutValue) Then
            ' The value is parsed and written back padded to two digits. For example, "5" becomes
            ' "05", "12" stays "12", "123" stays "123", and "1.6" passes IsNumeric, is rounded by
            ' CInt to 2, and becomes "02".
            sizeInt = CInt(MyUtility.clsUtil.nz(size.OutValue, 0))
            size.InValue = sizeInt.ToString("0").PadLeft(2, "0"c)

            ' isSearch starts False. When rdb2 is checked, the query is skipped only if Tag
            ' already holds the same code and the name box is not empty. In every other case the
            ' query runs.
            isSearch = False

            '更新モードの場合、select文発行対象かを判定
            If Me.rdb2.Checked = True Then

                'タグの値から同じサイズコードだったら検索する必要ない
                If CInt(MyUtility.clsUtil.nz(size.Tag, 0)) = CInt(MyUtility.clsUtil.nz(size.OutValue, 0)) _
                        AndAlso MyUtility.clsUtil.nz(sizeName.OutValue, "").ToString <> String.Empty Then
                Else
                    isSearch = True
                End If
            Else
                isSearch = True
            End If

            '選択項目を配列に格納するList　構築
            Dim selectList As New List(Of String)
            selectList.Add("サイズコード")

            '取得条件を配列に格納するList　構築
            Dim selectWhere As New List(Of String)
            ' Both filters use COALESCE, so a NULL deleted flag or NULL code counts as 0. For
            ' example, input "05" gives sizeInt 5 and the condition "COALESCE(サイズコード,0) = 5".
            ' Because sizeInt is an Integer, only digits and a possible minus sign reach the SQL
            ' text.
            selectWhere.Add("COALESCE(削除区分,0) = " & CType(0, String))
            selectWhere.Add("COALESCE(サイズコード,0) = " & CType(sizeInt, String))

            'select文発行
            If isSearch Then
                ' The column and filter lists are built in every case, but the size master is
                ' queried only when isSearch is True.
                Dim dt As DataTable = MySqlDB.SqlGet.サイズマスタ(selectWhere, selectList)
                ' With no matching row, the name is cleared. Otherwise the name comes from the
                ' first row's アソート用サイズ名称, with a NULL value becoming an empty string through nz.
                If dt.Rows.Count = 0 Then
                    sizeName.InValue = String.Empty
                Else
                    sizeName.InValue = MyUtility.clsUtil.nz(dt.Rows(0)("アソート用サイズ名称"), "").ToString
                End If
            End If

            '値の変更検知状態確認のためにTagプロパティに値を格納
            size.Tag = MyUtility.clsUtil.nz(size.OutValue, "").ToString
        Else
            ' Blank or non-numeric input clears the name. Tag is updated only in the numeric
            ' branch, so here it keeps its previous value.
            sizeName.InValue = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Members number from 0 in declaration order: AS_ItemC is 0, AS_Size1 is 7, AS_Size6A is 24,
    ''' AS_Irisu is 56 and NF_Hinban is 57. Me_SizeControl's literal row indices match AS_Size1Name
    ''' through AS_Size6A, so inserting or reordering a member before them shifts every later value
    ''' and breaks that match.
    ''' </summary>
    Public Enum SpdCol As Integer
        AS_ItemC
        AS_ItemName
        AS_Price
        AS_MakerCD
        AS_JANCD
        AS_CustomerCD
        AS_CustomerName
        AS_Size1
        AS_Size1Name
        AS_Size1A
        AS_Size2
        AS_Size2Name
        AS_Size2A
        AS_Size3
        AS_Size3Name
        AS_Size3A
        AS_Size4
        AS_Size4Name
        AS_Size4A
        AS_Size5
        AS_Size5Name
        AS_Size5A
        AS_Size6
        AS_Size6Name
        AS_Size6A
        AS_Color1
        AS_Color2
        AS_Color3
        AS_Color4
        AS_Value11
        AS_Value12
        AS_Value13
        AS_Value14
        AS_Value21
        AS_Value22
        AS_Value23
        AS_Value24
        AS_Value31
        AS_Value32
        AS_Value33
        AS_Value34
        AS_Value41
        AS_Value42
        AS_Value43
        AS_Value44
        AS_Value51
        AS_Value52
        AS_Value53
        AS_Value54
        AS_Value61
        AS_Value62
        AS_Value63
        AS_Value64
        AS_ValueTotal
        AS_EffectiveDate
        AS_RegisterDay
        AS_Irisu
        NF_Hinban
        NF_Hinmei
        NF_Size
        NF_Iro
        NF_SkuCode
        NF_JanCode
        NF_ButsuryuCode
        NF_VendorCode
        NF_SubCode1
        NF_SubCode2
        NF_CaseIrisu
        NF_Genka
        NF_DaltalorBaika
        NF_BelronoBaika1
        NF_BelronoBaika2
        NF_BelronoBaika3
        NF_DaltalorSaveYmd
        NF_SyokaiNohinYmd
        NF_KeikakuSuryo
        NF_TotalSet
        NF_YukoYmd
        NF_KisetsuKbn
        NF_SyohinKbn
        NF_BlandCode
        NF_AsortKbn
        NF_AsortKumiMai
        NF_Syomikigen
        NF_TaneKbn
        NF_TaneKbnUpdateYmd
        NF_HaibanKbn
        NF_HaibanKbnUpdateYmd
        NF_BelronoUpdateYmd
    End Enum

End Class
