''' <summary>
''' A modal dialog collects entry conditions: index and reference numbers, vendor, Nohinsaki and
''' Tokuisaki codes, data division, size division and delivery date. It checks them against the
''' transaction division the caller supplies and returns them through its properties. The caller
''' sets TorihikiKbn before the form loads. Load formats the inputs and calls Me_Display, which
''' clears the fields, labels the transaction division and shows or hides the size panel. Leave
''' handlers and the search buttons fill the name labels. Add runs Me_Check, copies the values into
''' the backing fields, sets CloseValue to 1 and returns OK; Close returns Cancel with CloseValue
''' left at 0.
''' </summary>
Public Class MSE102_SELEDIT
    Inherits CommonForm.CustomForm


#Region "定数・変数"
    Const _SheetHeight As Integer = 23
    ''' <summary>
    ''' Read once when the form is constructed. It sets the maximum length of the vendor code box,
    ''' and 103 is also the key behind the 10300000 prefix and the vendor search category.
    ''' </summary>
    Private _CodeLenVendor As Integer = MySqlDB.SqlGet.名称設定桁数取得(103, 0)
    ''' <summary>
    ''' Same lookup with key 104, which matches the Nohinsaki prefix 10400000 and search category.
    ''' </summary>
    Private _CodeLenNohinsaki As Integer = MySqlDB.SqlGet.名称設定桁数取得(104, 0)
    ''' <summary>
    ''' Fixed at five digits rather than looked up like the other two code lengths.
    ''' </summary>
    Private _CodeLenTokui As Integer = 5

#End Region

#Region "プロパティー"
    '取引区分
    Private _TorihikiKbn As Integer = 0
    ''' <summary>
    ''' Must be set before Load, because Me_Display copies it into the label tag. Values 0, 1 and 2
    ''' pick the label text, and Me_Check enforces data-division rules only for 0 and 1.
    ''' </summary>
    Property TorihikiKbn() As Integer
        Get
            Return _TorihikiKbn
        End Get
        Set(ByVal Value As Integer)
            _TorihikiKbn = Value
        End Set
    End Property

    Private _CloseValue As Integer = 0
    ''' <summary>
    ''' Load resets this to 0, and only a successful Add sets it to 1, so callers can read it
    ''' alongside DialogResult.
    ''' </summary>
    Property CloseValue() As Integer
        Get
            Return _CloseValue
        End Get
        Set(ByVal Value As Integer)
            _CloseValue = Value
        End Set
    End Property

    Private _IndexNo As String = String.Empty
    Property IndexNo() As String
        Get
            Return _IndexNo
        End Get
        Set(ByVal Value As String)
            _IndexNo = Value
        End Set
    End Property

    Private _RefNo As String = String.Empty
    Property RefNo() As String
        Get
            Return _RefNo
        End Get
        Set(ByVal Value As String)
            _RefNo = Value
        End Set
    End Property

    Private _Vendor As String = String.Empty
    ''' <summary>
    ''' Holds the code with the 10300000 prefix already added. NnCode is prefixed the same way, but
    ''' TkCode holds the plain code.
    ''' </summary>
    Property Vendor() As String
        Get
            Return _Vendor
        End Get
        Set(ByVal Value As String)
            _Vendor = Value
        End Set
    End Property

    Private _TkCode As String = String.Empty
    Property TkCode() As String
        Get
            Return _TkCode
        End Get
        Set(ByVal Value As String)
            _TkCode = Value
        End Set
    End Property

    Private _NnCode As String = String.Empty
    Property NnCode() As String
        Get
            Return _NnCode
        End Get
        Set(ByVal Value As String)
            _NnCode = Value
        End Set
    End Property

    Private _DataKbn As String = String.Empty
    Property DataKbn() As String
        Get
            Return _DataKbn
        End Get
        Set(ByVal Value As String)
            _DataKbn = Value
        End Set
    End Property

    Private _Size12Kbn As String = String.Empty
    Property Size12Kbn() As String
        Get
            Return _Size12Kbn
        End Get
        Set(ByVal Value As String)
            _Size12Kbn = Value
        End Set
    End Property

    Private _Noki As String = String.Empty
    ''' <summary>
    ''' Holds the date formatted with the mask 0000/00/00, or "0000/00/00" when no date was entered.
    ''' </summary>
    Property Noki() As String
        Get
            Return _Noki
        End Get
        Set(ByVal Value As String)
            _Noki = Value
        End Set
    End Property
#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' KeyDownイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F3 and F9 act like the Add and Close buttons, but only while the button is visible and
        ' enabled, so a hidden or disabled button also blocks its shortcut.
        Select Case e.KeyCode
            Case Keys.F3
                Dim btn As CommonControl.ExCustomButton = btnAdd
                If btn.Visible = True AndAlso btn.Enabled = True Then
                    btnAdd_Click(Nothing, Nothing)
                End If
                btn = Nothing

            Case Keys.F9
                Dim btn As CommonControl.ExCustomButton = btnClose
                If btn.Visible = True AndAlso btn.Enabled = True Then
                    btnClose_Click(Nothing, Nothing)
                End If
                btn = Nothing

        End Select
    End Sub
    ''' <summary>
    ''' Form_Load
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the shared setup is guarded. The text formatting, the CloseValue reset and
        ' Me_Display below still run if InitializeForm throws.
        Try
            Me.ColorInfo = FormLauncher.Launcher.ColorInfo
            Me.MySystem = FormLauncher.Launcher.MySystem
            Me.UserInfo = FormLauncher.Launcher.UserInfo

            'フォームの初期化
            Me.InitializeForm()

        Catch ex As Exception
            'アプリケーション例外処理(共通例外処理)
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try

        'テキストの設定
        CommonControl.Format.SetTextFormat(txt_RefNo, 10, CommonControl.Format.TextType.Number, False)
        txt_RefNo.ImeMode = Windows.Forms.ImeMode.Off
        txt_RefNo.ContentAlignment = ContentAlignment.MiddleLeft

        CommonControl.Format.SetTextFormat(txt_IndexNo, 15, CommonControl.Format.TextType.Number, False)
        txt_IndexNo.ImeMode = Windows.Forms.ImeMode.Off
        txt_IndexNo.ContentAlignment = ContentAlignment.MiddleLeft

        ' The code boxes use zero suppression, and their lengths come from the digit-length fields
        ' above.
        CommonControl.Format.SetTextFormat(txt_VendorCode, _CodeLenVendor, CommonControl.Format.TextType.ZeroSup, False)
        txt_VendorCode.ContentAlignment = ContentAlignment.MiddleRight

        CommonControl.Format.SetTextFormat(txt_NohinsakiCode, _CodeLenNohinsaki, CommonControl.Format.TextType.ZeroSup, False)
        txt_NohinsakiCode.ContentAlignment = ContentAlignment.MiddleRight

        CommonControl.Format.SetTextFormat(txt_TokuisakiCode, _CodeLenTokui, CommonControl.Format.TextType.ZeroSup, False)
        txt_TokuisakiCode.ContentAlignment = ContentAlignment.MiddleRight

        CommonControl.Format.SetTextFormat(txt_Datakbn, 1, CommonControl.Format.TextType.ZeroSup, False)
        txt_Datakbn.ContentAlignment = ContentAlignment.MiddleCenter

        '日付
        CommonControl.Format.SetDateFormat(dte_NokiYmd, Me.MySystem.Daykbn, False)


        ' Reset so that a form closed without a successful Add reports 0.
        _CloseValue = 0                         'クローズ値

        'サイズ
        midashiAsort.Visible = False
        ' Hidden here, but Me_Display sets the data division to "0" and calls Me_SizeControl, so
        ' the size panel is visible when the form first appears.
        pnl_AsortKbn.Visible = False

        'フォーム初期表示
        Me_Display()

    End Sub
    ''' <summary>
    ''' Shownイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MSE102_SELEDIT_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus goes to the index number because it is the first field Me_Check requires.
        txt_IndexNo.Focus()
    End Sub
    ''' <summary>
    ''' 終了ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' CloseValue is not touched, so it stays 0 from Load.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
#End Region

#Region "テキストイベント"
    ''' <summary>
    ''' Leaveイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_Datakbn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Datakbn.Leave 'データ区分
        ' Re-evaluates the size panel whenever the user leaves the data division box.
        Me_SizeControl()
    End Sub
    ''' <summary>
    ''' Leaveイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_VendorCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VendorCode.Leave

        ' Builds the name-master key by adding the code to the category prefix; vendor code 25
        ' becomes 10300025. An empty box gives 10300000.
        Dim sqlcode As Integer = 0
        sqlcode += 10300000
        sqlcode += CInt(MyUtility.clsUtil.nz(txt_VendorCode.OutValue, 0))

        dsp_VendorName.InValue = MySqlDB.SqlGet.名称マスタ区分名称(sqlcode, "")

    End Sub
    ''' <summary>
    ''' Leaveイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_NohinsakiCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_NohinsakiCode.Leave

        ' Same key scheme as the vendor with prefix 10400000; code 7 becomes 10400007.
        Dim sqlcode As Integer = 0
        sqlcode += 10400000
        sqlcode += CInt(MyUtility.clsUtil.nz(txt_NohinsakiCode.OutValue, 0))

        dsp_NohinsakiName.InValue = MySqlDB.SqlGet.名称マスタ区分名称(sqlcode, "")

    End Sub
    ''' <summary>
    ''' Leaveイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_TokuisakiCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_TokuisakiCode.Leave

        ' The Tokuisaki name is looked up with the plain code, without a category prefix.
        dsp_TokuisakiName.InValue = MySqlDB.SqlGet.得意先名称取得(CInt(MyUtility.clsUtil.nz(txt_TokuisakiCode.OutValue, 0)), "")

    End Sub
#End Region

#Region "ボタンイベント"
    ''' <summary>
    ''' 追加ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim command As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand
        Dim sb As New System.Text.StringBuilder

        Try
            ' The codes are built before validation, so a value CInt cannot convert is caught
            ' below, shown as an error, and the form stays open.
            Dim Ven_code As Integer = 10300000 + CInt(MyUtility.clsUtil.nz(txt_VendorCode.OutValue, 0))
            Dim Daikaku_code As Integer = 10400000 + CInt(MyUtility.clsUtil.nz(txt_NohinsakiCode.OutValue, 0))
            ' An eight-digit date value is split into four, two and two digits by the custom
            ' numeric format; an empty date gives 0 and so "0000/00/00".
            Dim maxnoki As String = CInt(MyUtility.clsUtil.nz(dte_NokiYmd.YMDValue, 0)).ToString("0000/00/00")

            ' On a failed check, Me_Check has already shown the message and set focus, so the
            ' handler just exits without changing any property.
            If Me_Check() Then
                Dim moji As String = String.Empty
                _IndexNo = MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString
                _RefNo = MyUtility.clsUtil.nz(txt_RefNo.OutValue, "").ToString
                _Vendor = Ven_code.ToString
                ' Stored without a prefix, unlike _Vendor and _NnCode.
                _TkCode = MyUtility.clsUtil.nz(txt_TokuisakiCode.OutValue, 0).ToString
                _NnCode = Daikaku_code.ToString
                _DataKbn = CInt(MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)).ToString
                ' Read even when the size panel is hidden, so its current value is returned for
                ' any data division.
                _Size12Kbn = CInt(MyUtility.clsUtil.nz(pnl_AsortKbn.OutValue, 0)).ToString
                _Noki = maxnoki

            Else
                Exit Sub

            End If

        Catch ex As Exception
            ' The form stays open, and CloseValue and DialogResult remain unchanged.
            MyMessage.MessageManager.ErrorMsg(ex.Message)
            Exit Sub
        End Try

        ' Reached only after Me_Check passed and every field was copied.
        Me.CloseValue = 1    '値の設定
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
#End Region

#Region "サブルーチン"
    ''' <summary>
    ''' データ区分Leave時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Me_SizeControl()
        '画面項目のサイズ制御

        Dim datakbn As Integer = MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)
        ' Data division 0 shows the size heading and panel; any other value, including one that
        ' cannot convert, hides them.
        If datakbn = 0 Then                     'データ区分 0=アソート
            midashiAsort.Visible = True
            pnl_AsortKbn.Visible = True
            If rdb0.Checked Then
            Else
            End If

        Else
            midashiAsort.Visible = False
            pnl_AsortKbn.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Me_Display()

        ' Public, so it can be called again to clear the form. It reads _TorihikiKbn, so that
        ' value must be current before the call.
        txt_RefNo.InValue = String.Empty

        '項目の初期化
        txt_IndexNo.InValue = String.Empty
        txt_VendorCode.InValue = String.Empty
        txt_NohinsakiCode.InValue = String.Empty
        txt_TokuisakiCode.InValue = String.Empty
        txt_Datakbn.InValue = String.Empty
        dsp_TorihikiKbn.InValue = String.Empty
        dsp_VendorName.InValue = String.Empty
        dsp_NohinsakiName.InValue = String.Empty
        dsp_TokuisakiName.InValue = String.Empty
        dte_NokiYmd.InValue = String.Empty
        'パラメータ
        dsp_TorihikiKbn.Tag = String.Empty

        'データ区分
        txt_Datakbn.InValue = "0"

        ' ラベルの初期化
        dsp_TorihikiKbn.Tag = _TorihikiKbn

        ' A TorihikiKbn outside 0 to 2 leaves the label empty.
        Select Case CInt(MyUtility.clsUtil.nz(dsp_TorihikiKbn.Tag, 0))
            Case 0
                dsp_TorihikiKbn.InValue = "アソート"

            Case 1
                dsp_TorihikiKbn.InValue = "値札"

            Case 2
                dsp_TorihikiKbn.InValue = "アソート（サイズ１２）"
        End Select

        ' Runs after the data division is set to "0", so the size panel is shown on every reset.
        Me_SizeControl()

    End Sub
    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Me_Check() As Boolean
        ' Checks run in screen order: index number, Nohinsaki, then Tokuisaki, then the data
        ' division for the transaction division. The first failure shows its message, moves focus
        ' to that box and returns False. The vendor is not checked, so an empty vendor passes.
        Dim result As Boolean = True

        '引数判定
        If MyUtility.clsUtil.nz(txt_IndexNo.OutValue, "").ToString.Length = 0 Then
            MyMessage.MessageManager.ErrorMsg("Index-Noが未入力です。")
            SetFocus(txt_IndexNo)
            Return False
        End If
        If CInt(MyUtility.clsUtil.nz(txt_NohinsakiCode.OutValue, 0)) = 0 Then
            MyMessage.MessageManager.ErrorMsg("納品先が未入力です。")
            SetFocus(txt_NohinsakiCode)
            Return False
        End If
        If CInt(MyUtility.clsUtil.nz(txt_TokuisakiCode.OutValue, 0)) = 0 Then
            MyMessage.MessageManager.ErrorMsg("得意先が未入力です。")
            SetFocus(txt_TokuisakiCode)
            Return False
        End If

        'データ区分と取引区分の組み合わせをチェック
        Select Case CInt(MyUtility.clsUtil.nz(dsp_TorihikiKbn.Tag, 0))
            ' Transaction division 0 accepts only data division 0; an empty box counts as 0 and
            ' passes.
            Case 0                  '取引区分がアソートの場合
                If CInt(MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)) = 0 Then   '0=アソート
                Else
                    MyMessage.MessageManager.ErrorMsg("データ区分が不正です。(アソートのみ)")
                    SetFocus(txt_Datakbn)
                    Return False
                End If

            ' Transaction division 1 accepts data division 1 or 2, so the default "0" from
            ' Me_Display fails here. Division 2 and other values have no combination rule.
            Case 1                  '取引区分が値札の場合
                If CInt(MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)) = 1 _
                    Or CInt(MyUtility.clsUtil.nz(txt_Datakbn.OutValue, 0)) = 2 Then   '1=下げ値札  2=シール値札
                Else
                    MyMessage.MessageManager.ErrorMsg("データ区分が不正です。(下げ値札、シール値札)")
                    SetFocus(txt_Datakbn)
                    Return False
                End If

        End Select

        Return result

    End Function

#End Region

#Region "検索ボタン"
    ''' <summary>
    ''' Vendor、納品先検索ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearch_Vendor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_Vendor.Click, btnSearch_Nohinsaki.Click

        ' A single handler serves both search buttons. The variables default to the vendor
        ' controls, so a sender name that matches neither case searches for vendors.
        Dim ExContlc As CommonControl.ExText = txt_VendorCode
        Dim ExContdsp As CommonControl.ExLabel = dsp_VendorName
        Dim sCategory As String = String.Empty

        ' Dispatch uses the button's Name string, so renaming either button in the designer
        ' changes which branch runs.
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case "btnSearch_Vendor"
                ExContlc = txt_VendorCode
                ExContdsp = dsp_VendorName
                ' The category is passed as the string "103" or "104", matching the prefixes used
                ' in the key lookups.
                sCategory = CLng(103).ToString()
            Case "btnSearch_Nohinsaki"
                ExContlc = txt_NohinsakiCode
                sCategory = CLng(104).ToString()
                ExContdsp = dsp_NohinsakiName

        End Select
        Dim search As New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchMeisyo)
        search.ParamCategory = sCategory                  ' カテゴリー名称コード
        search.ParamIsMultiple = False                 ' 複数選択可否
        search.ParamCondition = String.Empty                    ' 検索条件
        search.ShowForm(Nothing)
        ' Brings this dialog back to the front after the search window closes.
        Me.Activate()

        If search.IsSelect Then                                     ' 選択された場合
            ' Only the first selected row is used, since multiple selection is turned off. The
            ' name comes straight from the search, so no key lookup runs.
            ExContlc.InValue = search.ReturnValue(0).ToString()
            ExContdsp.InValue = search.ReturnName(0).ToString()

        End If

        ' Focus returns to the code box whether or not anything was selected.
        ExContlc.Focus()

    End Sub
    ''' <summary>
    ''' 得意先検索ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearch_Tokuisaki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_Tokuisaki.Click

        ' Uses the Tokuisaki search type, which takes no category.
        Dim search As MySearch.SearchManager = New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchTokui)
        search.ParamCategory = String.Empty               ' カテゴリー名称
        search.ParamIsMultiple = False                       ' 複数選択可否
        search.ParamCondition = String.Empty                ' 検索条件
        search.ShowForm(Nothing)
        Me.Activate()
        If search.IsSelect Then
            ' After the code is set, the Leave handler is called directly so the name label is
            ' filled from the chosen code right away.
            txt_TokuisakiCode.InValue = search.ReturnValue(0).ToString()

            '得意先名称（Inputイベント）
            txt_TokuisakiCode_Leave(Nothing, Nothing)

        End If

        ' Focus returns to the code box even when the search was cancelled.
        txt_TokuisakiCode.Focus()

    End Sub
#End Region

End Class
