' Provides an edit dialog that rewrites one T_TORIHIKI row from values typed on screen. Form_Load
' copies the launcher's shared color, system and user settings, formats the input controls, hides
' every assortment and size control, and then calls Me_Display. The Leave handlers look up display
' names for the vendor, delivery-destination and customer codes. btnAdd_Click runs Me_Check and
' asks for confirmation, then builds one UPDATE keyed on the 取引区分, 管理番号 and 枝番 shown on screen,
' executes it and closes with OK. CloseValue is the result flag: it is reset to 0 on load and set
' to 1 only after btnAdd_Click gets past Execute.
Imports MyUtility
Imports MyMessage
Imports MySqlDB

Partial Public Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    ''' <summary>
    ''' Exposes _KanriNo. The UPDATE in btnAdd_Click does not use this property; it takes 管理番号 from
    ''' dsp_KanriNo.OutValue.
    ''' </summary>
    Public Property KanriNo() As Long
        Get
            Return _KanriNo
        End Get
        Set(ByVal value As Long)
            _KanriNo = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes _EdaNo. The UPDATE takes 枝番 from dsp_EdaNo.OutValue, not from this property.
    ''' </summary>
    Public Property EdaNo() As Integer
        Get
            Return _EdaNo
        End Get
        Set(ByVal value As Integer)
            _EdaNo = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes _TorihikiKbn. The UPDATE takes 取引区分 from dsp_TorihikiKbn.Tag, not from this
    ''' property.
    ''' </summary>
    Public Property TorihikiKbn() As Integer
        Get
            Return _TorihikiKbn
        End Get
        Set(ByVal value As Integer)
            _TorihikiKbn = value
        End Set
    End Property

    ''' <summary>
    ''' Result flag for the caller. Form_Load sets it to 0 and btnAdd_Click sets it to 1 after a
    ''' write. It stays 0 on Close, on Cancel, when the record is locked and when an exception
    ''' occurs.
    ''' </summary>
    Public Property CloseValue() As Integer
        Get
            Return _CloseValue
        End Get
        Set(ByVal value As Integer)
            _CloseValue = value
        End Set
    End Property

    ''' <summary>
    ''' フォームのキーイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each function key calls its button's click handler directly, but only while that button
        ' is both visible and enabled. A hidden or disabled button therefore cannot be triggered
        ' from the keyboard. btnAdd_Click and btnClose_Click never read sender or e, so passing
        ' Nothing does not affect them.
        Select Case e.KeyCode
            Case Keys.F3
                With btnAdd
                    If .Visible = True AndAlso .Enabled = True Then
                        btnAdd_Click(Nothing, Nothing)
                    End If
                End With
            Case Keys.F9
                With btnClose
                    If .Visible = True AndAlso .Enabled = True Then
                        btnClose_Click(Nothing, Nothing)
                    End If
                End With
            Case Keys.F12
                With btnCopy
                    If .Visible = True AndAlso .Enabled = True Then
                        btnCopy_Click(Nothing, Nothing)
                    End If
                End With
        End Select
    End Sub

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the shared-settings copy and InitializeForm are inside the Try. If they throw,
        ' ExceptionMsg reports the error and the control formatting below still runs.
        Try
            'フォーム初期処理
            Me.ColorInfo = FormLauncher.Launcher.ColorInfo
            ' MySystem must be assigned here because SetDateFormat reads Me.MySystem.Daykbn
            ' further down.
            Me.MySystem = FormLauncher.Launcher.MySystem
            Me.UserInfo = FormLauncher.Launcher.UserInfo
            Me.InitializeForm()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try

        ' フォーマット設定（CommonControlを使う場合）
        '参照番号
        CommonControl.Format.SetTextFormat(txt_RefNo, 10, CommonControl.Format.TextType.BHF英数ﾊｲﾌﾝ, False)
        ' The IME is switched off because this field is limited to 10 characters of the BHF英数ﾊｲﾌﾝ
        ' type.
        txt_RefNo.ImeMode = System.Windows.Forms.ImeMode.Off
        txt_RefNo.ContentAlignment = ContentAlignment.MiddleLeft

        '本社受信番号
        CommonControl.Format.SetTextFormat(txt_IndexNo, 15, CommonControl.Format.TextType.BHF英数ﾊｲﾌﾝ, False)
        txt_IndexNo.ImeMode = System.Windows.Forms.ImeMode.Off
        txt_IndexNo.ContentAlignment = ContentAlignment.MiddleLeft

        'ベンダーコード
        CommonControl.Format.SetTextFormat(txt_VendorCode, _CodeLenVendor, CommonControl.Format.TextType.数字, False)
        ' The code lengths come from _CodeLenVendor, _CodeLenNohinsaki and _CodeLenTokui. Numeric
        ' codes are right-aligned.
        txt_VendorCode.ContentAlignment = ContentAlignment.MiddleRight

        '納品先コード
        CommonControl.Format.SetTextFormat(txt_NohinsakiCode, _CodeLenNohinsaki, CommonControl.Format.TextType.数字, False)
        txt_NohinsakiCode.ContentAlignment = ContentAlignment.MiddleRight

        '得意先コード
        CommonControl.Format.SetTextFormat(txt_TokuisakiCode, _CodeLenTokui, CommonControl.Format.TextType.数字, False)
        txt_TokuisakiCode.ContentAlignment = ContentAlignment.MiddleRight

        'データ区分
        CommonControl.Format.SetTextFormat(txt_Datakbn, 1, CommonControl.Format.TextType.数字, False)
        ' データ区分 is a single digit. In btnAdd_Click, 0 keeps the size columns and any other value
        ' nulls all of them.
        txt_Datakbn.ContentAlignment = ContentAlignment.MiddleCenter

        'サイズ１
        CommonControl.Format.SetTextFormat(txt_Size1, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ２
        CommonControl.Format.SetTextFormat(txt_Size2, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ３
        CommonControl.Format.SetTextFormat(txt_Size3, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ４
        CommonControl.Format.SetTextFormat(txt_Size4, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ５
        CommonControl.Format.SetTextFormat(txt_Size5, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ６
        CommonControl.Format.SetTextFormat(txt_Size6, 2, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ１A
        CommonControl.Format.SetTextFormat(txt_Size1A, 10, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ２A
        CommonControl.Format.SetTextFormat(txt_Size2A, 10, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ３A
        CommonControl.Format.SetTextFormat(txt_Size3A, 10, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ４A
        CommonControl.Format.SetTextFormat(txt_Size4A, 10, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ５A
        CommonControl.Format.SetTextFormat(txt_Size5A, 10, CommonControl.Format.TextType.SizeBangou, False)
        'サイズ６A
        CommonControl.Format.SetTextFormat(txt_Size6A, 10, CommonControl.Format.TextType.SizeBangou, False)

        ' Size slots 1–6 take 2 characters and are centred. The A and name fields each take 10
        ' characters and keep their default alignment.
        txt_Size1.ContentAlignment = ContentAlignment.MiddleCenter
        txt_Size2.ContentAlignment = ContentAlignment.MiddleCenter
        txt_Size3.ContentAlignment = ContentAlignment.MiddleCenter
        txt_Size4.ContentAlignment = ContentAlignment.MiddleCenter
        txt_Size5.ContentAlignment = ContentAlignment.MiddleCenter
        txt_Size6.ContentAlignment = ContentAlignment.MiddleCenter

        'サイズ名
        CommonControl.Format.SetTextFormat(txt_Size1Name, 10, CommonControl.Format.TextType.SizeBangou, False)
        CommonControl.Format.SetTextFormat(txt_Size2Name, 10, CommonControl.Format.TextType.SizeBangou, False)
        CommonControl.Format.SetTextFormat(txt_Size3Name, 10, CommonControl.Format.TextType.SizeBangou, False)
        CommonControl.Format.SetTextFormat(txt_Size4Name, 10, CommonControl.Format.TextType.SizeBangou, False)
        CommonControl.Format.SetTextFormat(txt_Size5Name, 10, CommonControl.Format.TextType.SizeBangou, False)
        CommonControl.Format.SetTextFormat(txt_Size6Name, 10, CommonControl.Format.TextType.SizeBangou, False)

        ' 書式フォーマット設定
        ' 計算数量
        CommonControl.Format.SetNumberFormat(num_KeisanSuryo, 99999999, 0, 0)

        ' 日付形式
        CommonControl.Format.SetDateFormat(dte_NokiYmd, Me.MySystem.Daykbn, False)

        '閉じる用ワーク変数クリア
        _CloseValue = 0

        ' Every assortment and size control starts hidden here, after _CloseValue is cleared and
        ' before Me_Display runs at the end of the load.
        midashiAsort.Visible = False

        pnl_AsortKbn.Visible = False

        midashiSize.Visible = False

        midashiSizeStart.Visible = False

        midashiSizeEnd.Visible = False

        txt_Size1.Visible = False

        txt_Size2.Visible = False

        txt_Size3.Visible = False

        txt_Size4.Visible = False

        txt_Size5.Visible = False

        txt_Size6.Visible = False

        btn_SearchSize1.Visible = False

        btn_SearchSize2.Visible = False

        btn_SearchSize3.Visible = False

        btn_SearchSize4.Visible = False

        btn_SearchSize5.Visible = False

        btn_SearchSize6.Visible = False

        txt_Size1Name.Visible = False

        txt_Size2Name.Visible = False

        txt_Size3Name.Visible = False

        txt_Size4Name.Visible = False

        txt_Size5Name.Visible = False

        txt_Size6Name.Visible = False

        txt_Size1A.Visible = False

        txt_Size2A.Visible = False

        txt_Size3A.Visible = False

        txt_Size4A.Visible = False

        txt_Size5A.Visible = False

        txt_Size6A.Visible = False

        '画面項目出力
        Me_Display()
    End Sub

    ''' <summary>
    ''' デフォルトフォーカス設定
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub MSE102_EDIT_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Focus is set in Shown rather than Load because a control cannot take focus until the
        ' form is visible. The declined-confirmation path in btnAdd_Click sends focus to txt_RefNo
        ' instead.
        txt_IndexNo.Focus()

    End Sub

    ''' <summary>
    ''' 終了する
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Cancel leaves CloseValue at 0, so the caller sees no save.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' ベンダーコードロストフォーカス
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub txt_VendorCode_Leave(sender As Object, e As System.EventArgs) Handles txt_VendorCode.Leave
        ' The lookup key is the prefix 10300000 plus the typed code. For example, vendor 123 gives
        ' 10300123, and an empty box gives 10300000 through nz. btnAdd_Click stores the same sum
        ' in 自社ベンダーコード. Codes of up to five digits stay clear of the prefix digits.
        Dim cd As Integer = 0

        cd += 10300000
        cd += CInt(clsUtil.nz(txt_VendorCode.OutValue, 0))
        '名称
        dsp_VendorName.InValue = SqlGet.名称マスタ区分名称(cd, "")
    End Sub

    ''' <summary>
    ''' 納品先コードロストフォーカス
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub txt_NohinsakiCode_Leave(sender As Object, e As System.EventArgs) Handles txt_NohinsakiCode.Leave
        ' The same scheme uses the prefix 10400000, so code 45 becomes 10400045. The customer
        ' handler below passes its code to 得意先名称取得 with no prefix, and btnAdd_Click stores it the
        ' same way.
        Dim cd As Integer = 0
        cd += 10400000
        cd += CInt(clsUtil.nz(txt_NohinsakiCode.OutValue, 0))
        '名称
        dsp_NohinsakiName.InValue = SqlGet.名称マスタ区分名称(cd, "")
    End Sub

    ''' <summary>
    ''' 得意先コードロストフォーカス
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub txt_TokuisakiCode_Leave(sender As Object, e As System.EventArgs) Handles txt_TokuisakiCode.Leave
        '名称
        dsp_TokuisakiName.InValue = MySqlDB.SqlGet.得意先名称取得(CInt(clsUtil.nz(txt_TokuisakiCode.OutValue, 0)), "")
    End Sub

    ''' <summary>
    ''' 更新＋閉じる
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        ' The command collects the statement through AddQuery and runs it in Execute. It is
        ' created before the Try, so a failure here is not caught by the handler below.
        Dim cnDB As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand                 ' Connection＆Transaction

        Dim sql As New System.Text.StringBuilder() ' SQL作成

        Dim vendorcd As Integer
        Dim nohincd As Integer
        Dim nokiymd As String
        Dim msg As String

        ' Holds the delivery date as an integer before it is formatted into the yyyy/mm/dd text.
        Dim intBuf As Integer

        Try


            ' チェック
            If Me_Check() = True Then
                msg = String.Empty
                ' A non-zero Tag on dsp_HachusyoKanriNo adds a warning that the order sheet must
                ' be reissued. An empty Tag becomes 0 through nz and adds no warning.
                If CLng(clsUtil.nz(dsp_HachusyoKanriNo.Tag, 0)) = 0 Then
                Else
                    msg += "このデータは発注書に反映済みですので"
                    msg += "更新する場合、発注書の再発行が必要です。"
                    msg += Environment.NewLine
                    msg += Environment.NewLine
                End If
                msg += "更新した後、画面を閉じます。"
                msg += Environment.NewLine
                msg += "処理を続けて、よろしいでしょうか？"
                ' Button2 (No) is the default, so pressing Enter does not confirm. Answering No
                ' returns focus to txt_RefNo and leaves without writing.
                If MessageManager.CustomMsg(msg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then

                Else
                    txt_RefNo.Focus()
                    Exit Sub
                End If
            Else
                ' When Me_Check fails, nothing is written and the dialog stays open.
                Exit Sub
            End If

            ' Both stored codes use the same prefix sums as the Leave handlers. For example,
            ' delivery destination 45 is stored as 10400045.
            vendorcd = 10300000 + CInt(clsUtil.nz(txt_VendorCode.OutValue, 0))
            nohincd = 10400000 + CInt(clsUtil.nz(txt_NohinsakiCode.OutValue, 0))

            ' The format "0000/00/00" splits an eight-digit yyyymmdd value into yyyy/mm/dd. An
            ' empty date becomes 0 and formats as 0000/00/00, which IsDate rejects, so 納期 is
            ' written as an empty string.
            intBuf = CInt(clsUtil.nz(dte_NokiYmd.YMDValue, 0))
            nokiymd = intBuf.ToString("0000/00/00")

            ' UPDATE T_TORIHIKI
            sql.Length = 0
            sql.Append(" UPDATE T_TORIHIKI")

            '値指定
            sql.Append(" SET")

            ' Saving always clears 削除区分, so an edited row is never left marked as deleted.
            sql.Append("     削除区分 = " & 0.ToString)
            ' Single quotes are doubled so the value stays inside its SQL string literal. Every
            ' quoted text value below is escaped the same way.
            sql.Append("    ,更新端末 = '" & Replace(Me.UserInfo.SvMyName, "'", "''") & "'")
            ' 更新日時 is stored as a 14-digit yyyyMMddHHmmss string taken from the local clock.
            sql.Append("    ,更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
            sql.Append("    ,ＲｅｆＮｏ = '" & clsUtil.nz(txt_RefNo.OutValue, "").ToString.Replace("'", "''") & "'")
            sql.Append("    ,ＩＮＤＥＸＮｏ = '" & clsUtil.nz(txt_IndexNo.OutValue, "").ToString.Replace("'", "''") & "'")
            sql.Append("    ,自社ベンダーコード = " & vendorcd.ToString)
            sql.Append("    ,納品先コード = " & nohincd.ToString)
            sql.Append("    ,得意先コード = " & CInt(clsUtil.nz(txt_TokuisakiCode.OutValue, 0)).ToString)
            sql.Append("    ,データ区分 = " & CInt(clsUtil.nz(txt_Datakbn.OutValue, 0)).ToString)
            ' 計算数量 is written unquoted as a decimal. Its input was limited to 99999999 with no
            ' decimals in Form_Load.
            sql.Append("    ,計算数量 = " & CDec(clsUtil.nz(num_KeisanSuryo.OutValue, 0)).ToString)
            ' Only a date that IsDate accepts is stored. Anything else clears 納期 rather than
            ' leaving its old value.
            If IsDate(nokiymd) = True Then
                sql.Append("    ,納期 = '" & nokiymd & "'")
            Else
                sql.Append("    ,納期 = ''")
            End If
            ' With データ区分 0, the six sizes and the assortment flag are always written. With any
            ' other value, every size column is nulled.
            If CInt(clsUtil.nz(txt_Datakbn.OutValue, 0)) = 0 Then
                sql.Append("    ,アソートサイズ１２区分 = " & CInt(clsUtil.nz(pnl_AsortKbn.OutValue, 0)).ToString)
                sql.Append("    ,Ｓｉｚｅ１ = '" & clsUtil.nz(txt_Size1.OutValue, "").ToString.Replace("'", "''") & "'")
                sql.Append("    ,Ｓｉｚｅ２ = '" & clsUtil.nz(txt_Size2.OutValue, "").ToString.Replace("'", "''") & "'")
                sql.Append("    ,Ｓｉｚｅ３ = '" & clsUtil.nz(txt_Size3.OutValue, "").ToString.Replace("'", "''") & "'")
                sql.Append("    ,Ｓｉｚｅ４ = '" & clsUtil.nz(txt_Size4.OutValue, "").ToString.Replace("'", "''") & "'")
                sql.Append("    ,Ｓｉｚｅ５ = '" & clsUtil.nz(txt_Size5.OutValue, "").ToString.Replace("'", "''") & "'")
                sql.Append("    ,Ｓｉｚｅ６ = '" & clsUtil.nz(txt_Size6.OutValue, "").ToString.Replace("'", "''") & "'")
                ' Assortment flag 0 keeps only sizes 1–6 and nulls the twelve A and name columns.
                ' Any non-zero flag writes all eighteen columns from the text boxes, and empty
                ' boxes are stored as ''.
                If CInt(clsUtil.nz(pnl_AsortKbn.OutValue, 0)) = 0 Then
                    sql.Append("    ,Ｓｉｚｅ１Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ２Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ３Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ４Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ５Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ６Ａ = NULL")
                    sql.Append("    ,Ｓｉｚｅ１名 = NULL")
                    sql.Append("    ,Ｓｉｚｅ２名 = NULL")
                    sql.Append("    ,Ｓｉｚｅ３名 = NULL")
                    sql.Append("    ,Ｓｉｚｅ４名 = NULL")
                    sql.Append("    ,Ｓｉｚｅ５名 = NULL")
                    sql.Append("    ,Ｓｉｚｅ６名 = NULL")
                Else
                    sql.Append("    ,Ｓｉｚｅ１Ａ = '" & clsUtil.nz(txt_Size1A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ２Ａ = '" & clsUtil.nz(txt_Size2A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ３Ａ = '" & clsUtil.nz(txt_Size3A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ４Ａ = '" & clsUtil.nz(txt_Size4A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ５Ａ = '" & clsUtil.nz(txt_Size5A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ６Ａ = '" & clsUtil.nz(txt_Size6A.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ１名 = '" & clsUtil.nz(txt_Size1Name.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ２名 = '" & clsUtil.nz(txt_Size2Name.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ３名 = '" & clsUtil.nz(txt_Size3Name.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ４名 = '" & clsUtil.nz(txt_Size4Name.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ５名 = '" & clsUtil.nz(txt_Size5Name.OutValue, "").ToString.Replace("'", "''") & "'")
                    sql.Append("    ,Ｓｉｚｅ６名 = '" & clsUtil.nz(txt_Size6Name.OutValue, "").ToString.Replace("'", "''") & "'")
                End If
            Else
                ' Outside データ区分 0, the assortment flag is forced to 0 and all eighteen size
                ' columns are set to NULL, whatever the hidden controls still contain.
                sql.Append("    ,アソートサイズ１２区分 = 0")
                sql.Append("    ,Ｓｉｚｅ１ = NULL")
                sql.Append("    ,Ｓｉｚｅ２ = NULL")
                sql.Append("    ,Ｓｉｚｅ３ = NULL")
                sql.Append("    ,Ｓｉｚｅ４ = NULL")
                sql.Append("    ,Ｓｉｚｅ５ = NULL")
                sql.Append("    ,Ｓｉｚｅ６ = NULL")
                sql.Append("    ,Ｓｉｚｅ１Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ２Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ３Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ４Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ５Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ６Ａ = NULL")
                sql.Append("    ,Ｓｉｚｅ１名 = NULL")
                sql.Append("    ,Ｓｉｚｅ２名 = NULL")
                sql.Append("    ,Ｓｉｚｅ３名 = NULL")
                sql.Append("    ,Ｓｉｚｅ４名 = NULL")
                sql.Append("    ,Ｓｉｚｅ５名 = NULL")
                sql.Append("    ,Ｓｉｚｅ６名 = NULL")
            End If

            '条件指定
            sql.Append(" WHERE 1 = 1 ")
            ' The row key is read back from the display controls. An empty key value becomes 0 in
            ' the condition through nz.
            sql.Append(" AND   取引区分 = " & CInt(clsUtil.nz(dsp_TorihikiKbn.Tag, 0)).ToString)
            sql.Append(" AND   管理番号 = " & CLng(clsUtil.nz(dsp_KanriNo.OutValue, 0)).ToString)
            sql.Append(" AND   枝番  = " & CInt(clsUtil.nz(dsp_EdaNo.OutValue, 0)).ToString)

            ' SQL発行
            cnDB.AddQuery(sql.ToString)
            ' When Execute reports SqlStatus.SqlLock, LockMsg is shown and the dialog stays open,
            ' with CloseValue and DialogResult left unchanged, so the caller sees no save.
            If cnDB.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
                MessageManager.LockMsg()
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception, including one thrown by Execute, shows its message and keeps the
            ' dialog open with CloseValue still 0.
            MessageManager.ErrorMsg(ex.Message)
            Exit Sub
        End Try

        ' This point is reached whenever Execute returns any status other than SqlLock without
        ' throwing. The caller then sees CloseValue 1 and DialogResult OK.
        CloseValue = 1
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub
End Class
