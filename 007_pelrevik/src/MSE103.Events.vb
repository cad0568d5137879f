' Drives an order entry screen with header fields, a detail spread and three output choices: an
' order list, a Packing List and a CSV file. Form_Load runs the setup in a fixed order: it sets
' the function keys, formats the controls and the spread, enters new mode and enables the keys,
' then fills defaults from the database and from MSE103.ini. The F4–F12 overrides each wrap one
' Process* routine. NewClick and EditClick switch EditMode and FormDisplayStatus, and
' ChangeFuncKeyEnabled reads those two values to decide which keys work. The Tag values of Ref-No
' and Index-No hold their values from entry, so the Leave handler can detect a change and clear
' the detail rows.
Option Explicit On

Imports CommonForm
Imports CommonControl
Imports MyMessage
Imports MySearch
Imports MySqlDB
Imports MyUtility
Imports FarPoint.Win.Spread
Imports System.IO 'CSV出力用

Partial Public Class MSE103
    Inherits CommonForm.InputForm

    ''' <summary>
    ''' Alt+Shift+F12 shows cbx_HonsyaUriYmd, which Form_Load hides. Nothing in this file hides it
    ''' again once shown.
    ''' </summary>
    Private Sub Form_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '基本Form_KeyDownだと他のフォームに処理が伝搬してしまうのでここで
        If e.KeyCode = Keys.F12 And e.Alt = True And e.Shift = True Then
            cbx_HonsyaUriYmd.Visible = True
        End If

    End Sub

    Private Sub MSE103_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    End Sub

    '=========================================
    '初期処理
    '=========================================
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' An exception in any step is reported through ExceptionMsg. The steps after it are then
        ' skipped, including the reset of _Initializing at the end, so the flag stays True.
        Try
            ' The flag stays raised for the whole setup. SaveClick raises it the same way around
            ' FormClearItem.
            _Initializing = True
            '初期処理
            'ファンクションキー
            SetFuncKeyProperty()

            'コントロール初期化
            InitializeControl()

            '新規モードへ
            NewClick()

            'ファンクションキー
            ChangeFuncKeyEnabled()

            '画面初期化
            InitializeForm()

            ' Defaults the order date to today as an eight-digit year-month-day string.
            dte_HacchuYmd.InValue = Now.ToString("yyyyMMdd")

            Dim lngCode As Integer

            lngCode = 0

            ' lngCode is only a holder for the key passed to 名称マスタ区分名称. The same variable is
            ' reused for the partner contact lookup below.
            lngCode = 15100001
            '自社名を表示(15100001)
            txt_AiteKaisya.InValue = 1
            ' The name is fetched with an empty default, so the label shows that default when the
            ' lookup gives nothing. The code field beside it is set to 1.
            dsp_AiteKaisya.InValue = MySqlDB.SqlGet.名称マスタ区分名称(lngCode, "")

            lngCode = 15200001
            '自社担当者名を表示(15200001)
            txt_AiteTanto.InValue = 1
            dsp_AiteTanto.InValue = MySqlDB.SqlGet.名称マスタ区分名称(lngCode, "")

            '自社担当者コードと名を表示
            txt_TantoCode.InValue = UserInfo.LoginCode
            ' Calls the Leave handler directly to fill dsp_TantoName from the login code. The
            ' handler reads neither sender nor e, so passing Nothing is fine.
            txt_TantoCode_Leave(Nothing, Nothing)

            '初期設定ファイル読み込み CSV出力先ディレクトリ
            Dim sini As String = Application.StartupPath & "\MSE103.ini"
            ' btnSearch_Folder_Click writes the same PATH/SAVECSVPATH key, so the last folder the
            ' user picked comes back at the next load.
            txt_CsvDir.InValue = MyUtility.Ini.GetIniString(sini, "PATH", "SAVECSVPATH", False)
            ' The SAVEKIND value from the PREVIEW section goes through nz with 0 as the fallback.
            _PreviewSaveKind = nz(MyUtility.Ini.GetIniString(sini, "PREVIEW", "SAVEKIND", False), 0)

            '出力帳票デフォルト設定（すべてチェックON）
            cbx_HachusyoList.Checked = True '発注書一覧表
            cbx_PackingList.Checked = True 'Packing List
            cbx_CsvFile.Checked = True  'CSVファイル

            ' The sales-date print option starts unchecked and hidden. Only the Alt+Shift+F12 key
            ' handler makes it visible.
            cbx_HonsyaUriYmd.Checked = False
            cbx_HonsyaUriYmd.Visible = False  '売上日印字チェック（初期非表示）

            ' The order management number is fetched once here at load and shown read-only.
            ' Nothing else in this file refreshes it.
            dspYoteiKanriNo.InValue = MySqlDB.SqlGet.発注書管理番号取得() '発注書管理番号取得

            _Initializing = False

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try

    End Sub

    '=========================================
    'ファンクションキー割り振り
    '=========================================
    Protected Overrides Sub SetFuncKeyProperty()
        ' Makes all eight function keys visible. Whether each one can be used is decided
        ' separately in ChangeFuncKeyEnabled.
        FuncBackVisible = True
        FuncNextVisible = True
        FuncSaveVisible = True
        FuncDeleteVisible = True
        FuncViewVisible = True
        FuncPrintVisible = True
        FuncCancelVisible = True
        FuncCloseVisible = True
    End Sub

    ''' <summary>
    ''' Runs formats first, then the spread, then combos. SetComboItem is empty, so no combo items
    ''' are loaded.
    ''' </summary>
    Protected Overrides Sub InitializeControl()
        SetControlFormat()
        SetSpreadSheet()
        SetComboItem()
    End Sub

    ''' <summary>
    ''' Most field lengths are fixed numbers. The two partner code fields instead take their digit
    ''' count from 名称設定桁数取得 for categories 151 and 152, the same categories the search buttons and
    ''' the Leave lookup use.
    ''' </summary>
    Protected Overrides Sub SetControlFormat()

        '管理番号
        Format.SetTextFormat(txt_KanriNo, 10)
        txt_KanriNo.ContentAlignment = Drawing.ContentAlignment.MiddleRight

        '相手会社・相手担当者
        Format.SetTextFormat(txt_AiteKaisya, SqlGet.名称設定桁数取得(151), memoIME:=True)
        txt_AiteKaisya.ContentAlignment = Drawing.ContentAlignment.MiddleRight
        Format.SetTextFormat(txt_AiteTanto, SqlGet.名称設定桁数取得(152), memoIME:=True)
        txt_AiteTanto.ContentAlignment = Drawing.ContentAlignment.MiddleRight

        '自社
        Format.SetTextFormat(txt_TantoCode, 4)
        txt_TantoCode.ContentAlignment = Drawing.ContentAlignment.MiddleRight

        '発注日
        Call Format.SetDateFormat(dte_HacchuYmd, MySystem.Daykbn)

        'CSV出力先フォルダパス
        Format.SetTextFormat(txt_CsvDir, 70, Format.TextType.KANA, False)
        txt_CsvDir.ContentAlignment = Drawing.ContentAlignment.MiddleLeft

        'Biko1～6
        Format.SetTextFormat(txt_Biko1, 100, Format.TextType.KANA, False)
        Format.SetTextFormat(txt_Biko2, 100, Format.TextType.KANA, False)
        Format.SetTextFormat(txt_Biko3, 100, Format.TextType.KANA, False)
        Format.SetTextFormat(txt_Biko4, 100, Format.TextType.KANA, False)
        Format.SetTextFormat(txt_Biko5, 100, Format.TextType.KANA, False)
        Format.SetTextFormat(txt_Biko6, 100, Format.TextType.KANA, False)

        txt_Biko1.ContentAlignment = Drawing.ContentAlignment.MiddleLeft
        txt_Biko2.ContentAlignment = Drawing.ContentAlignment.MiddleLeft
        txt_Biko3.ContentAlignment = Drawing.ContentAlignment.MiddleLeft
        txt_Biko4.ContentAlignment = Drawing.ContentAlignment.MiddleLeft
        txt_Biko5.ContentAlignment = Drawing.ContentAlignment.MiddleLeft
        txt_Biko6.ContentAlignment = Drawing.ContentAlignment.MiddleLeft

        'コメント（Packing Listに印字されます）
        Format.SetTextFormat(txt_Comment, 100, Format.TextType.KANA, False) '最大５１バイトだからちょっと多めに設定
        txt_Comment.ContentAlignment = Drawing.ContentAlignment.MiddleLeft

        'Ref-No
        Format.SetTextFormat(txt_RefNo, 10, Format.TextType.HANKAKUSUJI, False)
        txt_RefNo.ImeMode = Windows.Forms.ImeMode.Off  '半角英数モード
        txt_RefNo.ContentAlignment = ContentAlignment.MiddleLeft

        'Index-No
        Format.SetTextFormat(txt_IndexNo, 15, Format.TextType.HANKAKUSUJI, False)
        txt_IndexNo.ImeMode = Windows.Forms.ImeMode.Off  '半角英数モード
        txt_IndexNo.ContentAlignment = ContentAlignment.MiddleLeft

        'Orderに対するInvoice番号
        Format.SetTextFormat(txt_Invoice, 15, Format.TextType.HANKAKUSUJI, False)
        txt_Invoice.ImeMode = Windows.Forms.ImeMode.Off  '半角英数モード
        txt_Invoice.ContentAlignment = ContentAlignment.MiddleLeft

    End Sub

    '=========================================
    'スプレッド初期設定
    '=========================================
    Protected Overrides Sub SetSpreadSheet()

        Me.spdList.ImeMode = ImeMode.Disable  ' 初期起動時に半角設定にする

        'データ区分は幅を2行にする

        spdSheet.ColumnHeader.Cells(0, 0).Text = _
        "データ" & Environment.NewLine _
        & "区　分"

        '裏で参照する列を非表示とする
        spdSheet.Columns(10).Visible = False  '明細ROWID
        spdSheet.Columns(11).Visible = False 'データ区分名称
        spdSheet.Columns(12).Visible = False  'Index-No
        spdSheet.Columns(13).Visible = False  '品名ID

        ' Turns off resizing for every column and row default of the sheet.
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False

    End Sub

    Protected Overrides Sub SetComboItem()
    End Sub

    ''' <summary>
    ''' Sets the keys from two inputs. New mode while displayed: Save, Cancel and Close. New mode
    ''' while not displayed: Save, View and Close. Edit mode while displayed: everything except View
    ''' and Print. Edit mode while not displayed: Back, Next, View and Close. Print is disabled in
    ''' all four cases.
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        '新規モード=================================================================
        If Me.EditMode = EditModeType.NewDataAppend Then
            If Me.FormDisplayStatus = DisplayStatus.Display Then
                FuncBackEnabled = False
                FuncNextEnabled = False
                FuncSaveEnabled = True
                FuncDeleteEnabled = False
                FuncViewEnabled = False
                FuncPrintEnabled = False
                FuncCancelEnabled = True
                FuncCloseEnabled = True

            Else
                FuncBackEnabled = False
                FuncNextEnabled = False
                FuncSaveEnabled = True
                FuncDeleteEnabled = False
                FuncViewEnabled = True
                FuncPrintEnabled = False
                FuncCancelEnabled = False
                FuncCloseEnabled = True
            End If
            '更新モード=================================================================
        Else
            If Me.FormDisplayStatus = DisplayStatus.Display Then
                FuncBackEnabled = True
                FuncNextEnabled = True
                FuncSaveEnabled = True
                FuncDeleteEnabled = True
                FuncViewEnabled = False
                FuncPrintEnabled = False
                FuncCancelEnabled = True
                FuncCloseEnabled = True

            Else
                FuncBackEnabled = True
                FuncNextEnabled = True
                FuncSaveEnabled = False
                FuncDeleteEnabled = False
                FuncViewEnabled = True
                FuncPrintEnabled = False
                FuncCancelEnabled = False
                FuncCloseEnabled = True
            End If
        End If
    End Sub

    '  Ref-Noが変更されたら明細クリアを促す=================================================================
    Private Sub txt_RefNo_Enter(sender As Object, e As EventArgs) Handles txt_RefNo.Enter
        ' Stores the value held on entry as a string in Tag. The shared Leave handler compares it
        ' with the value on exit.
        txt_RefNo.Tag = nz(txt_RefNo.OutValue, "").ToString
    End Sub

    '=================================================================
    Private Sub txt_IndexNo_Enter(sender As Object, e As EventArgs) Handles txt_IndexNo.Enter
        txt_IndexNo.Tag = nz(txt_IndexNo.OutValue, "").ToString
    End Sub

    '=================================================================
    Private Sub txt_IndexNo_Leave(sender As Object, e As EventArgs) Handles txt_IndexNo.Leave, txt_RefNo.Leave

        ' Both fields share this handler. It returns early only when both current values match
        ' their stored Tag values. A field never entered has an empty Tag through nz. Example:
        ' Ref-No is entered as "A1" and left as "A2", so "A1" differs from "A2" and the check
        ' continues.
        If nz(txt_IndexNo.Tag, "").ToString = nz(txt_IndexNo.OutValue, "").ToString And _
            nz(txt_RefNo.Tag, "").ToString = nz(txt_RefNo.OutValue, "").ToString Then
            Return
        End If
        ' Both Tag values are refreshed first. A later Leave of the other field with no new edit
        ' then returns early instead of warning twice.
        txt_IndexNo.Tag = nz(txt_IndexNo.OutValue, "").ToString
        txt_RefNo.Tag = nz(txt_RefNo.OutValue, "").ToString
        Dim blnErr As Boolean = False
        ' Looks only at column 2 and stops at the first row with a non-empty value there.
        For iRow As Integer = 0 To spdSheet.RowCount - 1
            If nz(spdSheet.Cells(iRow, 2).Value, "").ToString.Length = 0 Then
                Continue For
            End If
            blnErr = True
            Exit For
        Next
        ' The warning and the clearing happen only when some row has data in column 2. On an empty
        ' sheet the change is accepted silently. The clear blanks the Value and Tag of every cell,
        ' hidden columns included.
        If blnErr = True Then
            MessageManager.CustomMsg("Index-No 或いは Ref-Noが変更されました。" & Environment.NewLine & _
                                     "明細は一旦、クリアします。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            For iRow As Integer = 0 To spdSheet.RowCount - 1
                For iCol As Integer = 0 To spdSheet.ColumnCount - 1
                    spdSheet.Cells(iRow, iCol).Value = String.Empty
                    spdSheet.Cells(iRow, iCol).Tag = String.Empty
                Next
            Next
        End If

    End Sub

    '検索ボタン（相手会社 / 相手担当者）=================================================================
    Private Sub btnSearch_AiteKaisya_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch_AiteKaisya.Click, btnSearch_AiteTanto.Click
        ' Shared by two buttons and chosen by the sender's Name. The company field and label are
        ' the defaults. Category "151" goes with the company, and "152" with the contact.
        Dim sCategory As String = String.Empty
        '検索後Activeに設定するコントロール
        Dim SetAfterSearchText As CommonControl.ExText = txt_AiteKaisya
        Dim targetLabel As CommonControl.ExLabel = dsp_AiteKaisya

        Select Case DirectCast(sender, Button).Name
            Case "btnSearch_AiteKaisya"
                SetAfterSearchText = txt_AiteKaisya
                targetLabel = dsp_AiteKaisya
                sCategory = 151.ToString

            Case "btnSearch_AiteTanto"
                SetAfterSearchText = txt_AiteTanto
                sCategory = 152.ToString
                targetLabel = dsp_AiteTanto
        End Select


        ' Single-choice name search. ShowForm returns after the dialog closes, and Activate brings
        ' this form back. On a selection, ReturnValue(0) fills the code and ReturnName(0) fills
        ' the label. Without one, both stay unchanged, and the code field gets focus either way.
        Dim Search As New SearchManager(SearchManager.eSearchType.SearchMeisyo)
        'パラメーターセット
        Search.ParamCategory = sCategory
        Search.ParamIsMultiple = False '単一選択
        Search.ParamCondition = String.Empty

        'Formが返ってくる
        Search.ShowForm()
        Me.Activate()

        If Search.IsSelect Then
            SetAfterSearchText.InValue = Search.ReturnValue(0).ToString()
            targetLabel.InValue = Search.ReturnName(0).ToString()
        End If

        SetAfterSearchText.Focus()

    End Sub

    '=================================================================
    '検索ボタン（Index-No）
    '=================================================================
    Private Sub btnSearch_Index_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch_Index.Click

        Dim Search As New SearchManager(SearchManager.eSearchType.SearchTorihiki)
        'パラメーターセット
        Search.ParamCategory = String.Empty
        Search.ParamIsMultiple = False '単一選択
        ' Limits the choices to rows with a non-empty ＩＮＤＥＸＮｏ. Result columns 1 and 2 fill
        ' Index-No and Ref-No. Their Tag values are not refreshed here, so a later Leave compares
        ' against the values from before the search and can still clear the detail.
        Search.ParamCondition = "COALESCE(T.ＩＮＤＥＸＮｏ,'') <> ''"

        'Formが返ってくる
        Search.ShowForm()
        Me.Activate()

        If Search.IsSelect Then
            txt_IndexNo.InValue = Search.ReturnValue(1).ToString
            txt_RefNo.InValue = Search.ReturnValue(2).ToString
        End If

        txt_RefNo.Focus()

    End Sub

    '=================================================================
    ' 検索ボタン（管理番号）
    '=================================================================
    Private Sub btnSearch_KanriNo_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch_KanriNo.Click

        ' Only the management number field is filled. This handler does not display the record
        ' itself.
        Dim Search As New SearchManager(SearchManager.eSearchType.SearchHacchu)
        'パラメーターセット
        Search.ParamCategory = String.Empty
        Search.ParamIsMultiple = False
        Search.ParamCondition = String.Empty

        'Formが返ってくる
        Search.ShowForm()
        Me.Activate()

        If Search.IsSelect Then
            txt_KanriNo.InValue = Search.ReturnValue(0).ToString
        End If

        txt_KanriNo.Focus()

    End Sub

    '=================================================================
    ' 検索ボタン（自社担当者）
    '=================================================================
    Private Sub btnSearch_Tanto_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch_Tanto.Click

        Dim Search As New SearchManager(SearchManager.eSearchType.SearchSyain)
        'パラメーターセット
        Search.ParamCategory = String.Empty
        Search.ParamIsMultiple = False
        Search.ParamCondition = String.Empty

        'Formが返ってくる
        Search.ShowForm()
        Me.Activate()

        If Search.IsSelect Then
            txt_TantoCode.InValue = Search.ReturnValue(0).ToString
            ' The name label is refreshed by calling the Leave handler directly, as Form_Load
            ' does.
            txt_TantoCode_Leave(Nothing, Nothing)   '名称設定
        End If

        txt_TantoCode.Focus()

    End Sub

    '=================================================================
    '検索ダイアログからCSV出力先フォルダを取得する
    '=================================================================
    Private Sub btnSearch_Folder_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch_Folder.Click

        Dim strRetDir As String = String.Empty
        ' GetPath returns True only when a folder was chosen. The path is written to the ini file
        ' right away, so it survives without a save.
        If MyUtility.Folder.GetPath(strRetDir, "フォルダを指定してください。") Then
            'フォルダ選択ダイアログ表示、取得
            txt_CsvDir.InValue = strRetDir
            Dim sini As String = Application.StartupPath & "\MSE103.ini"
            MyUtility.Ini.PutIniString(sini, "PATH", "SAVECSVPATH", txt_CsvDir.OutValue)
        End If

    End Sub

    '=========================================
    'Enter_KeyDownイベント（管理番号）
    '=========================================
    Private Sub txt_KanriNo_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles txt_KanriNo.EnterKeyDown

        ' Focus moves to the company field before CallDisplay runs. When CallDisplay returns True,
        ' MoveCancel is set on the key event.
        Call SetFocus(txt_AiteKaisya)

        If CallDisplay() Then e.MoveCancel = True

    End Sub

    '=========================================
    'Spreadイベント
    '=========================================
    Private Sub spdList_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spdList.Advance

        ' At the edge of the sheet, moving forward goes to Biko1 and moving back goes to Invoice.
        ' This places the sheet between those two fields in the input order.
        If e.AdvanceNext = True Then
            txt_Biko1.Focus()
        Else
            txt_Invoice.Focus()
        End If

    End Sub

    Private Sub spdList_Enter(sender As System.Object, e As System.EventArgs) Handles spdList.Enter
        ' Any exception from colouring is caught and ignored, so entering the sheet never shows an
        ' error.
        Try
            '入力中の行を選択
            Call Me_SpreadColor(spdSheet.ActiveRowIndex, FormLauncher.Launcher.ColorInfo.InputFocusColor)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub spdList_Leave(sender As System.Object, e As System.EventArgs) Handles spdList.Leave

        ' On leaving the sheet, every row goes back to the default colour and SetTotal recomputes
        ' the total. Errors are ignored in the same way.
        Try
            '入力中の行をデフォルト色に
            For iRow As Integer = 0 To spdSheet.RowCount - 1
                Call Me_SpreadColor(iRow, FormLauncher.Launcher.ColorInfo.InputDefaultColor)
            Next

            Call SetTotal()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub spdList_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spdList.LeaveCell

        ' The cell being left is passed to Me_SpreadValue before any recolouring. Colours change
        ' only when the row changes. A negative NewRow means focus is leaving the sheet, so only
        ' the old row is reset.
        Call Me_SpreadValue(e.Column, e.Row)

        If e.Row <> e.NewRow Then

            '更新元のグリッドの行色
            Call Me_SpreadColor(e.Row, FormLauncher.Launcher.ColorInfo.InputDefaultColor)

            '更新先のグリッドの行色
            If e.NewRow >= 0 Then
                Call Me_SpreadColor(e.NewRow, FormLauncher.Launcher.ColorInfo.InputFocusColor)
            End If

        End If

    End Sub

    '=========================================
    '相手会社、相手担当者LEAVEイベント（名称マスタ設定）
    '=========================================
    Private Sub txt_AiteKaisya_Leave(sender As Object, e As EventArgs) Handles txt_AiteTanto.Leave, txt_AiteKaisya.Leave

        '名称設定
        'クリア
        Dim dtTmp As DataTable
        ' Shared by the company and contact fields. The company field and label are the defaults
        ' until the sender's Name selects the pair.
        Dim targetText As CommonControl.ExText = txt_AiteKaisya
        Dim targetLabel As CommonControl.ExLabel = dsp_AiteKaisya
        Dim sCategory As String = String.Empty

        Select Case DirectCast(sender, CommonControl.ExText).Name
            Case "txt_AiteKaisya"
                targetText = txt_AiteKaisya
                targetLabel = dsp_AiteKaisya
                sCategory = 151.ToString

            Case "txt_AiteTanto"
                targetText = txt_AiteTanto
                targetLabel = dsp_AiteTanto
                sCategory = 152.ToString
        End Select

        ' A blank field is set to 0 before the lookup, so an empty entry searches for code 0.
        If DirectCast(targetText, CommonControl.ExText).Text.Length = 0 Then
            targetText.InValue = 0
        End If

        ' Example: "3" in the contact field builds "削除区分 = 0", "区分ＩＤ = 152" and "区分コード = 3". 区分名称
        ' from the first matching row fills the label, and no match empties the label.
        Dim listCondition As New List(Of String)
        listCondition.Add("削除区分 = " & CStr(0))
        listCondition.Add("区分ＩＤ = " & sCategory.ToString)
        listCondition.Add("区分コード = " & CInt(nz(targetText.OutValue, 0)).ToString)

        dtTmp = MySqlDB.SqlGet.名称マスタ(listCondition)

        If dtTmp.Rows.Count = 0 Then
            '該当データなしの場合、クリア
            targetLabel.InValue = String.Empty

        Else
            targetLabel.InValue = (nz(dtTmp.Rows(0)("区分名称"), "").ToString)
        End If

    End Sub

    '=========================================
    ' 自社担当者LEAVEイベント（名称マスタ設定）
    '=========================================
    Private Sub txt_TantoCode_Leave(sender As Object, e As EventArgs) Handles txt_TantoCode.Leave

        ' A blank code is passed as 0 through nz and CInt, with an empty default name.
        dsp_TantoName.InValue = SqlGet.社員名称取得(CInt(nz(txt_TantoCode.OutValue, 0)), "")

    End Sub

    '=========================================
    ' 起動時にフォーカスを設定
    '=========================================
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Sets the starting focus to the company field once the form is first shown.
        SetFocus(txt_AiteKaisya)

    End Sub

    Private Sub txt_Biko1_Enter(sender As Object, e As System.EventArgs) Handles txt_Biko1.Enter

    End Sub

    Private Sub txt_Invoice_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles txt_Invoice.EnterKeyDown
        '何もしない
        'ValidateChildrenのため'
    End Sub

    '=========================================
    '[F4]前ボタンクリックイベント
    '=========================================
    Protected Overrides Function BackPageClick() As Boolean

        ' Same pattern in each F4–F12 handler below: the result of the Process routine is
        ' returned, and when an exception is caught the message is shown and True is returned.
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True
    End Function

    '=========================================
    '[F5]次ボタンクリックイベント
    '=========================================
    Protected Overrides Function NextPageClick() As Boolean

        Try
            Return ProcessMovePage(PageMoveType.NextPage)
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True
    End Function

    '=========================================
    '[F7]登録ボタンクリックイベント
    '=========================================
    Protected Overrides Function SaveClick() As Boolean

        Try
            '保存可能なら処理実行
            If Not IsSavable() Then Return False

            If MessageManager.ComfirmeMsg(MessageManager.MsgType.Save) = Windows.Forms.DialogResult.Yes Then
                If Not ProcessSave() Then Return False

                If Me.EditMode = EditModeType.NewDataAppend Then
                    _Initializing = True
                    ' クリア処理をいれる
                    FormClearItem()
                    SetFocus(txt_AiteKaisya)
                    _Initializing = False
                    Return False
                Else
                    ProcessCancel()
                    SetFocus(txt_KanriNo)
                End If

            Else
                Return False
            End If


        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True
    End Function

    '=========================================
    '[F8]削除ボタンクリックイベント
    '=========================================
    Protected Overrides Function DeleteClick() As Boolean

        Try
            '削除可能なら処理実行
            If Not IsDeletable() Then Return False

            ' Focus moves to the management number before ProcessDelete runs, and that routine's
            ' result is returned.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.Delete) = Windows.Forms.DialogResult.Yes Then
                SetFocus(txt_KanriNo)
                Return ProcessDelete()
            Else
                Return False
            End If

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True

    End Function

    '=========================================
    '[F9]表示ボタンクリックイベント
    '=========================================
    Protected Overrides Function ViewClick() As Boolean

        Try
            Return ProcessView()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True

    End Function

    '=========================================
    '[F10]印刷ボタンクリックイベント
    '=========================================
    Protected Overrides Function PrintClick() As Boolean

        Try
            Return ProcessPrint()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True

    End Function

    '=========================================
    '[F11]取消ボタンクリックイベント
    '=========================================
    Protected Overrides Function CancelClick() As Boolean

        Try

            ' The confirmation defaults to the second button. On Yes, new mode refocuses the
            ' company field and returns False, while edit mode refocuses the management number and
            ' returns True. On No, the company field gets focus and False is returned.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.Cancel, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ProcessCancel()
                If Me.EditMode = EditModeType.NewDataAppend Then
                    SetFocus(txt_AiteKaisya)
                    Return False
                Else
                    SetFocus(txt_KanriNo)
                End If
            Else
                txt_AiteKaisya.Focus()
                Return False
            End If

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True

    End Function

    '=========================================
    '[F12]閉じるボタンクリックイベント
    '=========================================
    Protected Overrides Function CloseClick() As Boolean

        Try

            ' Closes only after confirmation and returns ProcessClose's result. Declining returns
            ' False.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.Close) = Windows.Forms.DialogResult.Yes Then
                Return ProcessClose()
            Else
                Return False
            End If

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            '何もしない
        End Try
        Return True

    End Function

    '=========================================
    ' 新規ボタンクリックイベント
    '=========================================
    Protected Overrides Function NewClick() As Boolean
        '新規モード以外から切り替える場合
        If Me.EditMode <> EditModeType.NewDataAppend Then
            '検索モード以外では取消確認を行い、「いいえ」なら抜ける
            If Me.EditMode <> EditModeType.Unselected AndAlso _
            MessageManager.ComfirmeMsg(MessageManager.MsgType.Cancel, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                ' Reached when leaving edit mode and the user answers No. Unselected mode switches
                ' without asking.
                SetFocus(txt_KanriNo)
                Return False
            End If
            '============================================================'
            '新規モードへ
            Me.EditMode = EditModeType.NewDataAppend
            ' EditMode is set first, so ChangeIsKeyEnabled and ProcessCancel run after the mode
            ' changes. FormDisplayStatus is set last, to Display.
            ChangeIsKeyEnabled(Me.EditMode)
            ' クリア処理をいれる
            ProcessCancel()
            '表示モード（RADIO)初期化
            Me.FormDisplayStatus = DisplayStatus.Display
            '============================================================'
        End If
        ' Focus ends on the company field, whether the mode changed or was already new.
        SetFocus(txt_AiteKaisya)
        Return True
    End Function

    '=========================================
    ' 修正ボタンクリックイベント
    '=========================================
    Protected Overrides Function EditClick() As Boolean
        ' Mirrors NewClick, but a No answer refocuses the company field and the new status is
        ' NotDisplay. When already in edit mode, the status is left as it is.
        If Me.EditMode <> EditModeType.DataEdit Then
            '検索モード以外では取消確認を行い、「いいえ」なら抜ける
            If Not Me.EditMode = EditModeType.Unselected AndAlso _
               MessageManager.ComfirmeMsg(MessageManager.MsgType.Cancel, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                SetFocus(txt_AiteKaisya)
                Return False

            End If
            '============================================================'
            '更新モードの場合
            Me.EditMode = EditModeType.DataEdit
            ChangeIsKeyEnabled(Me.EditMode)
            ' クリア処理をいれる
            ProcessCancel()
            '表示モード（RADIO)初期化
            Me.FormDisplayStatus = DisplayStatus.NotDisplay
            '============================================================'
        Else

        End If
        ' Focus follows the display status: NotDisplay goes to the management number for a lookup,
        ' and any other status goes to the company field.
        If Me.FormDisplayStatus = DisplayStatus.NotDisplay Then
            SetFocus(txt_KanriNo)
        Else
            SetFocus(txt_AiteKaisya)
        End If
        Return True
    End Function

End Class
