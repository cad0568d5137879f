Option Strict On

Imports MyUtility
Imports MySqlDB

Imports MyMessage.MessageManager
Imports CommonControl
Imports CommonForm

''' <summary>
''' A maintenance screen for a single M_TOKUI row, keyed by 得意先コード. The user types a code, picks one
''' from the search dialog, or steps to the neighbouring active code. The row is then shown in text
''' and number controls and can be saved, or deleted either softly (flag update) or completely.
''' _targetData holds the row last loaded. The display, page-move and delete-check steps share it,
''' and the delete check compares it with a fresh read to spot changes made elsewhere. EditMode, set
''' when a row is loaded, decides whether saving first inserts the key. lbl_DeleteMsg, set by the
''' delete check, decides which delete statement runs.
''' </summary>
Public Class MSE902
    Inherits CommonForm.MasterForm

    Private _showSplash As Boolean = True

    Private _frmSplash As CommonForm.SplashForm

    ''' <summary>
    ''' The M_TOKUI row last loaded by ProcessDisplay or ProcessMovePage. ProcessCancel sets it to
    ''' Nothing, and IsDeletable compares it with a fresh read before a delete.
    ''' </summary>
    Private _targetData As DataTable


    Private _sCODE As String
    ''' <summary>
    ''' When this holds a non-empty code, SaveClick closes the form after a successful save instead
    ''' of redisplaying the row.
    ''' </summary>
    Public Property CODE() As String
        Get
            Return _sCODE
        End Get
        Set(value As String)
            _sCODE = value
        End Set
    End Property
    Private _bIsChanged As Boolean
    ''' <summary>
    ''' SaveClick sets this to True when it closes the form after saving, and CloseClick sets it to
    ''' False when the user confirms closing without saving.
    ''' </summary>
    Public Property IsChanged() As Boolean
        Get
            Return _bIsChanged
        End Get
        Set(ByVal value As Boolean)
            _bIsChanged = value
        End Set
    End Property


#Region "フォームロード"

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' The order matters. Controls are formatted before ProcessCancel clears them, and the
    ''' function-key state is computed only after the form is in its cleared state.
    ''' </summary>
    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            '-- 各種設定処理 --

            '-- ファンクションキーの利用設定
            SetFuncKeyProperty()

            '-- コントロール初期化処理
            InitializeControl()

            '-- キャンセル処理（画面クリア）
            ProcessCancel()
            ' ProcessCancel clears every input except the code field, so the code is cleared here
            ' to start with a fully empty screen.
            txt_CODE.InValue = String.Empty

            '-- ファンクションキーの利用・不可の表示処理
            ChangeFuncKeyEnabled()

            '-- POPUP処理後に表示する
            Me.InitializeForm()

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is visible, so the focus call is not lost the way it could be during
    ''' Load.
    ''' </summary>
    Private Sub MSE902_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '自コントロールにフォーカスを移す
        txt_CODE.Focus()
    End Sub

#End Region


#Region "初期処理"

    ''' <summary>
    ''' ファンクションプロパティ設定
    ''' </summary>
    Protected Overrides Sub SetFuncKeyProperty()

        '-- キーボードショートカットの設定
        Me.FuncBackVisible = True
        ' Every function key is made visible here. Whether each one can be pressed is decided
        ' separately by ChangeFuncKeyEnabled, according to the display status.
        Me.FuncNextVisible = True
        Me.FuncSaveVisible = True
        Me.FuncDeleteVisible = True
        Me.FuncViewVisible = True
        Me.FuncPrintVisible = True
        Me.FuncCancelVisible = True
        Me.FuncCloseVisible = True

    End Sub

    ''' <summary>
    ''' コントロール初期処理
    ''' </summary>
    Protected Overrides Sub InitializeControl()

        '-- コントロールの初期処理
        SetControlFormat()
        ' SetSpreadSheet and SetComboItem have empty bodies in this form, so only SetControlFormat
        ' has an effect.
        SetSpreadSheet()
        SetComboItem()

    End Sub

    ''' <summary>
    ''' コントロールの表示形式をセットする
    ''' </summary>
    Protected Overrides Sub SetControlFormat()

        ' The code and head-office code are limited to 5 numeric characters and right-aligned. The
        ' other text fields get the lengths given here.
        CommonControl.Format.SetTextFormat(txt_CODE, 5, Format.TextType.Number, True)
        txt_CODE.ContentAlignment = ContentAlignment.TopRight
        CommonControl.Format.SetTextFormat(txt_NAME, 50, Format.TextType.Text, False)
        CommonControl.Format.SetTextFormat(txt_TEL, 20, Format.TextType.IdentificationNumber, False)
        CommonControl.Format.SetTextFormat(txt_AsotoMaker, 50, Format.TextType.Text, False)

        CommonControl.Format.SetTextFormat(txt_HonsyaCode, 5, Format.TextType.Number, True)
        txt_HonsyaCode.ContentAlignment = ContentAlignment.TopRight
        CommonControl.Format.SetTextFormat(txt_HonsyaHinmeiSento, 20, Format.TextType.Text, False)
        CommonControl.Format.SetTextFormat(txt_CsvSento, 4, Format.TextType.Half_number, False)

        ' All twelve unit-price controls take identical format arguments. ProcessSave and
        ' SetControlValue handle the same twelve controls, so any added price field has to be
        ' added in all three places.
        CommonControl.Format.SetNumberFormat(num_UriTankaKazeiAsoto, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_UriTankaKazeiLabel, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_UriTankaKazeiSeal, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_UriTankaHiKazeiAsoto, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_UriTankaHiKazeiLabel, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_UriTankaHiKazeiSeal, 9999.99D, 0, 2)

        CommonControl.Format.SetNumberFormat(num_IriTankaKazeiAsoto, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_IriTankaKazeiLabel, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_IriTankaKazeiSeal, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_IriTankaHiKazeiAsoto, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_IriTankaHiKazeiLabel, 9999.99D, 0, 2)
        CommonControl.Format.SetNumberFormat(num_IriTankaHiKazeiSeal, 9999.99D, 0, 2)

    End Sub

    Protected Overrides Sub SetSpreadSheet()

    End Sub

    ''' <summary>
    ''' コンボアイテムセット
    ''' </summary>
    Protected Overrides Sub SetComboItem()

    End Sub

    ''' <summary>
    ''' ファンクションキー利用・不可の表示処理
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' While a record is shown, the editing keys are on, but Delete stays off for a new code
        ' because no row exists yet. Otherwise only paging, View and Close work, so the user must
        ' first load a code.
        If Me.FormDisplayStatus = DisplayStatus.Display Then

            '-- 検索モード
            Me.FuncBackEnabled = True
            Me.FuncNextEnabled = True
            Me.FuncSaveEnabled = True
            If Me.EditMode = BaseForm.EditModeType.NewDataAppend Then
                Me.FuncDeleteEnabled = False
            Else
                Me.FuncDeleteEnabled = True
            End If
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True

        Else
            '-- 表示モード
            Me.FuncBackEnabled = True
            Me.FuncNextEnabled = True
            Me.FuncSaveEnabled = False
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = True
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = False
            Me.FuncCloseEnabled = True
        End If


    End Sub

#End Region

#Region "キーボードショートカット"

    ''' <summary>
    ''' Fills the form from another customer chosen in the copy dialog. The current code is kept, so
    ''' the copied values are saved under the code already entered.
    ''' </summary>
    Private Sub btnSHcopy_Click(sender As System.Object, e As System.EventArgs) Handles btnSHcopy.Click
        Using copyForm As New frmCopyTokui

            If copyForm.ShowDialog() = DialogResult.OK Then

                Dim KeyValue As New List(Of String)
                KeyValue.Add("得意先コード = " & copyForm.CopyCode)
                ' SetControlValue is called with False, so txt_CODE keeps its current value and
                ' EditMode is left unchanged.
                Dim DT As DataTable = SqlGet.得意先マスタ(KeyValue, Nothing)
                SetControlValue(DT, False)

            End If

        End Using
    End Sub

#End Region

    ''' <summary>
    ''' Opens the customer search for a single selection, then loads the chosen code exactly as
    ''' pressing Enter in the code field would.
    ''' </summary>
    Private Sub btnSearch_Tokui_Click(sender As Object, e As System.EventArgs) Handles btnSearch_Tokui.Click

        Dim SM As New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchTokui)
        SM.ParamCategory = String.Empty
        SM.ParamIsMultiple = False
        SM.ParamCondition = String.Empty

        SM.ShowForm(Nothing)

        ' Brings this form back to the front after the search window closes, before focus is
        ' moved.
        Me.Activate()
        '検索後の処理
        If SM.IsSelect Then
            txt_CODE.InValue = SM.ReturnValue(0).ToString
            Me.SetFocus(txt_NAME)
            CallDisplay()

        Else
            txt_CODE.Focus()
        End If

    End Sub

    ''' <summary>
    ''' When CallDisplay succeeds, MoveCancel suppresses the default focus move and the cursor jumps
    ''' to the name field instead.
    ''' </summary>
    Private Sub txt_CODE_EnterKeyDown(ByVal e As CustomKeyEventArgs) Handles txt_CODE.EnterKeyDown
        If CallDisplay() Then

            e.MoveCancel = True
            txt_NAME.Focus()

        End If
    End Sub

#Region "ファンクションキーイベント"


    ''' <summary>
    ''' Like the other function-key handlers, an exception is reported through ExceptionMsg, and the
    ''' handler then falls through to return True.
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.NextPage)
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Saving requires IsSavable, then a confirmation, then a successful ProcessSave. A refusal at
    ''' any step returns False and leaves the screen as it is.
    ''' </summary>
    Protected Overrides Function SaveClick() As Boolean
        Try
            '-- 保存可能チェック処理
            If Not Me.IsSavable Then
                Return False
            End If

            '-- 保存確認メッセージボックス表示
            If ComfirmeMsg(MsgType.保存確認) = Windows.Forms.DialogResult.Yes Then

                ' The wait cursor is reset on the save-failure path below, and also after the Try,
                ' where the success and exception paths meet.
                Me.Cursor = Cursors.WaitCursor

                '-- 保存処理
                If Not Me.ProcessSave() Then
                    Me.Cursor = Cursors.Default
                    Return False
                End If

                ' Opened with a CODE, the form closes after saving. Otherwise the row is reloaded
                ' so EditMode becomes DataEdit and the Delete key becomes enabled.
                If Not String.IsNullOrEmpty(Me.CODE) Then
                    _bIsChanged = True
                    Me.Close()
                Else
                    '-- 表示処理
                    Me.ProcessDisplay()
                    '-Functionキーの下部表示を更新する
                    ChangeFuncKeyEnabled()
                    Me.SetFocus(txt_NAME)
                End If

            Else
                Return False
            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Me.Cursor = Cursors.Default
        Return True
    End Function

    ''' <summary>
    ''' IsDeletable must run before ProcessDelete, because it writes lbl_DeleteMsg, and that label
    ''' selects soft or hard deletion.
    ''' </summary>
    Protected Overrides Function DeleteClick() As Boolean
        Try
            '-- 削除可能チェック処理
            If Not Me.IsDeletable Then
                Return False
            End If

            '-- 削除確認メッセージボックス表示
            If ComfirmeMsg(MsgType.削除確認) = Windows.Forms.DialogResult.Yes Then
                '-- 削除処理
                Return Me.ProcessDelete()
            Else
                Return False
            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function ViewClick() As Boolean
        Try
            Return Me.ProcessView()
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Try

            '-- 印刷可能チェック処理
            If Not Me.IsPrintable Then
                Return False
            End If

            Me.Activate()
            If txt_CODE.Enabled Then
                txt_CODE.Focus()
            Else
                txt_NAME.Focus()
            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Button2 makes "No" the default answer, so pressing Enter by mistake does not clear the
    ''' screen. Declining returns focus to the name field.
    ''' </summary>
    Protected Overrides Function CancelClick() As Boolean
        Try
            If ComfirmeMsg(MsgType.キャンセル確認, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Return Me.ProcessCancel()
            Else
                txt_NAME.Focus()
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' IsChanged is reset before closing so the caller does not treat a plain close as a saved
    ''' change.
    ''' </summary>
    Protected Overrides Function CloseClick() As Boolean
        Try
            If ComfirmeMsg(MsgType.閉じる) = Windows.Forms.DialogResult.Yes Then
                _bIsChanged = False
                Return Me.ProcessClose()
            Else
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#End Region


#Region "画面個別の処理"

    ''' <summary>
    ''' Checks that a code was entered before querying. A False result from either step leaves the
    ''' current screen as it is.
    ''' </summary>
    Protected Overrides Function Display() As Boolean
        Try

            If Not Me.IsDisplay() Then
                Return False
            End If

            '-- 検索処理
            Return Me.ProcessDisplay()

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#End Region


#Region "入力チェック系"

    ''' <summary>
    ''' 表示可能チェック
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides Function IsDisplay() As Boolean

        ' OutValue is tested by length, so only an entirely empty code is rejected here. Whether
        ' the code exists is decided later by ProcessDisplay.
        If txt_CODE.OutValue.Length = 0 Then
            ErrorMsg("加工印刷コードが未入力です。")
            Me.SetFocus(txt_CODE)
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' 保存可能チェック
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides Function IsSavable() As Boolean
        ' Only name, head-office code and maker name are required, checked in that order. The
        ' first empty one gets the error focus and stops the save, and all other fields may be
        ' blank.
        Try

            If txt_NAME.IsEmpty Then
                Me.SetErrorFocus(txt_NAME)
                ErrorMsg("加工印刷名を入力してください")
                Return False
            End If
            If txt_HonsyaCode.IsEmpty Then
                Me.SetErrorFocus(txt_HonsyaCode)
                ErrorMsg("本社コードを入力してください")
                Return False
            End If
            If txt_AsotoMaker.IsEmpty Then
                Me.SetErrorFocus(txt_AsotoMaker)
                ErrorMsg("メーカー名を入力してください")
                Return False
            End If

        Catch ex As Exception
            ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    ''' <summary>
    ''' 削除可能チェック
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides Function IsDeletable() As Boolean
        ' Decides whether deletion is allowed and of which kind, by finding the latest 更新日時 for
        ' this code in T_NIPPO. It reports its choice through lbl_DeleteMsg: text means a hard
        ' delete, and empty means a soft delete.
        Dim Parameter As New System.Text.StringBuilder
        Dim dtData As DataTable

        Dim 現在日付 As Long = 0
        Dim 取得日付 As String = String.Empty
        Dim 更新日付 As Date

        Dim 比較日付 As Date = Now
        Dim 差分日数 As Long = 0
        Dim 更新時間 As Long = 0


        Parameter.Append(" SELECT ")
        Parameter.Append("     MAX(更新日時) AS 最大_更新日時 ")
        Parameter.Append(" FROM ")
        Parameter.Append("     T_NIPPO ")
        Parameter.Append(" WHERE ")
        Parameter.Append("     得意先コード = " & nz(Me.txt_CODE.OutValue, 0).ToString)

        '--- 該当データがあったら
        dtData = MySqlDB.SqlDB.SqlSelect(Parameter.ToString)
        ' An aggregate with no GROUP BY returns one row even when nothing matches, so an unused
        ' code usually arrives as a NULL maximum. nz turns that into 0, and the 現在日付 = 0 branch
        ' handles it.
        If dtData.Rows.Count = 0 Then
            lbl_DeleteMsg.Text = "システムで未使用のコードのため、完全削除します。"
        Else
            lbl_DeleteMsg.Text = String.Empty

            '---- 取得した日時を年月日に変換する

            更新時間 = CType(nz(dtData.Rows(0).Item("最大_更新日時"), 0), Long)
            現在日付 = CType(更新時間.ToString("00000000000000").Substring(0, 8), Long)

            ' The value is padded to 14 digits and its first eight are kept. A short value such as
            ' 12345 becomes "00000000012345", then 0, so it is treated as unused and fully
            ' deleted.
            If 現在日付 = 0 Then
                lbl_DeleteMsg.Text = "システムで未使用のコードのため、完全削除します。"
            Else
                取得日付 = String.Empty
                取得日付 = (取得日付 + (現在日付.ToString.Substring(0, 4)))
                取得日付 = (取得日付 + "/")
                取得日付 = (取得日付 + (現在日付.ToString.Substring(4, 2)))
                取得日付 = (取得日付 + "/")
                取得日付 = (取得日付 + (現在日付.ToString.Substring(6, 2)))

                ' The eight digits are rebuilt as yyyy/MM/dd. If that is not a valid date, a fixed
                ' early date is used instead, which makes the gap exceed 180 days and allows the
                ' delete.
                If IsDate(取得日付) Then
                    更新日付 = CType(取得日付, DateTime)
                Else
                    更新日付 = CType("1900/01/01", DateTime)
                End If

                ' 比較日付と更新日付との差分取得
                差分日数 = DateDiff(DateInterval.Day, 更新日付, 比較日付)

                ' 差が１８０日を超えていれば削除
                If 差分日数 > 180 Then
                Else
                    ' Reached when the last use is 180 days ago or less. For example, a gap of 180
                    ' blocks the delete, while 181 allows a soft delete because lbl_DeleteMsg
                    ' stays empty.
                    Me.SetErrorFocus(txt_NAME)
                    Dim msgString As String
                    msgString = "このコードは１８０日以内に"
                    msgString = msgString & vbCrLf
                    msgString = msgString & "日報データで使用されている為、削除出来ません。"
                    MyMessage.MessageManager.ErrorMsg(msgString)
                    Return False
                End If
            End If

        End If

        ' Re-reads the master row and compares it with the copy taken at display time. If
        ' IsModifiedData reports a difference, ModifiedMsg is shown and the delete is refused.
        Dim KeyValue As New List(Of String)
        KeyValue.Add("得意先コード = " & txt_CODE.OutValue)
        Dim dtTarget As DataTable = SqlGet.得意先マスタ(KeyValue, Nothing)

        If IsModifiedData(_targetData, dtTarget) Then
            ModifiedMsg()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' 印刷可能チェック
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides Function IsPrintable() As Boolean


        Return True

    End Function


#End Region


#Region "ファンクションキーの個別処理"

    '------------------------------------------------
    '   表示
    '------------------------------------------------
    Protected Overrides Function ProcessDisplay() As Boolean

        ' Loads the row for the entered code. A missing row switches to new-entry mode without
        ' clearing the inputs, so values already typed or copied are kept for saving.
        Dim KeyValue As New List(Of String)
        KeyValue.Add("得意先コード = " & txt_CODE.OutValue)
        _targetData = SqlGet.得意先マスタ(KeyValue, Nothing)

        If _targetData.Rows.Count = 0 Then

            lbl_EditMsg.Text = "新しい情報を登録します．．．"
            Me.EditMode = BaseForm.EditModeType.NewDataAppend

        Else
            ' A row whose 削除区分 text is "9" cannot be reopened. _targetData still holds it, but the
            ' controls are not filled and EditMode is not changed.
            If _targetData.Rows(0).Item("削除区分").ToString = "9" Then
                ErrorMsg("すでに削除されているデータです。" & vbCrLf & "このコードを選択することはできません。")
                Return False
            End If

            SetControlValue(_targetData)
            lbl_EditMsg.Text = "データを編集します．．．"
            Me.EditMode = BaseForm.EditModeType.DataEdit
        End If

        Return True

    End Function

    '------------------------------------------------
    '   移動
    '------------------------------------------------
    Protected Overrides Function ProcessMovePage(ByVal move As PageMoveType) As Boolean
        ' A result with no rows means there is no active code in the requested direction. The
        ' matching message is shown and focus goes to the name or code field depending on the
        ' display status.
        Dim dtData As DataTable = GetTKMFILEPageMove(move)


        If dtData.Rows.Count = 0 Then
            If move = PageMoveType.BackPage Then
                NoBackData()
            Else
                NoNextData()
            End If
            If Me.FormDisplayStatus = DisplayStatus.Display Then
                Me.SetFocus(txt_NAME)
            Else
                Me.SetFocus(txt_CODE)
            End If
            Return False
        End If

        ' ProcessCancel sets _targetData to Nothing and empties the fields, so it must run before
        ' the new row is stored and shown.
        ProcessCancel()
        _targetData = dtData
        SetControlValue(_targetData)
        lbl_EditMsg.Text = "データを編集します．．．"
        Me.EditMode = BaseForm.EditModeType.DataEdit
        Me.SetFocus(txt_NAME)

        Return True
    End Function

    '------------------------------------------------
    '   保存
    '------------------------------------------------
    Protected Overrides Function ProcessSave() As Boolean

        ' All statements are queued on one command and run together by Execute. A new code first
        ' gets an INSERT holding only the key, so the single UPDATE below fills every column in
        ' both modes.
        Dim cmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()
        Dim Parameter As New System.Text.StringBuilder


        If Me.EditMode = BaseForm.EditModeType.NewDataAppend Then
            Parameter.Length = 0
            Parameter.Append(" INSERT INTO M_TOKUI (得意先コード)")
            Parameter.Append(" VALUES ('" & Replace(txt_CODE.OutValue, "'", "''") & "')")
            cmd.AddQuery(Parameter.ToString)
        End If


        Parameter.Length = 0
        Parameter.Append(" UPDATE ")
        Parameter.Append("   M_TOKUI ")
        Parameter.Append(" SET ")
        ' Saving always sets the row back to the active flag, so saving a code also makes its row
        ' active again.
        Parameter.Append("     削除区分 = " & CType(ConstSakujo.アクティブ, Integer).ToString)
        Parameter.Append("   , 更新端末 = '" & Me.UserInfo.SvMyName & "' ")
        ' 更新日時 is written as a 14-digit yyyyMMddHHmmss string taken from the local clock.
        Parameter.Append("   , 更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "' ")
        Parameter.Append("   , 得意先名 = '" & Replace(txt_NAME.OutValue, "'", "''") & "' ")
        Parameter.Append("   , 電話番号 = '" & Replace(txt_TEL.OutValue, "'", "''") & "' ")
        Parameter.Append("   , 本社用得意先コード = '" & Replace(txt_HonsyaCode.OutValue, "'", "''") & "' ")
        Parameter.Append("   , アソート用メーカー名 = '" & Replace(txt_AsotoMaker.OutValue, "'", "''") & "' ")
        Parameter.Append("   , 本社用品名得意先 = '" & Replace(txt_HonsyaHinmeiSento.OutValue, "'", "''") & "' ")
        Parameter.Append("   , ＣＳＶ記号 = '" & Replace(txt_CsvSento.OutValue, "'", "''") & "' ")
        ' An empty price control is written as 0 via nz, so blank prices are stored as zero rather
        ' than NULL.
        Parameter.Append("   , 売単価課税アソート = " & CType(nz(num_UriTankaKazeiAsoto.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 売単価課税下げ値札 = " & CType(nz(num_UriTankaKazeiLabel.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 売単価課税シール値札 = " & CType(nz(num_UriTankaKazeiSeal.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 売単価非課税アソート = " & CType(nz(num_UriTankaHiKazeiAsoto.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 売単価非課税下げ値札 = " & CType(nz(num_UriTankaHiKazeiLabel.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 売単価非課税シール値札 = " & CType(nz(num_UriTankaHiKazeiSeal.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価課税アソート = " & CType(nz(num_IriTankaKazeiAsoto.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価課税下げ値札 = " & CType(nz(num_IriTankaKazeiLabel.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価課税シール値札 = " & CType(nz(num_IriTankaKazeiSeal.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価非課税アソート = " & CType(nz(num_IriTankaHiKazeiAsoto.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価非課税下げ値札 = " & CType(nz(num_IriTankaHiKazeiLabel.OutValue, 0), Decimal).ToString)
        Parameter.Append("   , 入単価非課税シール値札 = " & CType(nz(num_IriTankaHiKazeiSeal.OutValue, 0), Decimal).ToString)
        Parameter.Append(" WHERE ")
        Parameter.Append("     得意先コード = " & txt_CODE.OutValue)
        cmd.AddQuery(Parameter.ToString)

        ' Only the lock status is treated as failure and reported with LockMsg. Every other status
        ' returned by Execute counts as a successful save.
        If cmd.Execute = SqlDB.SqlStatus.SqlLock Then
            LockMsg()
            Return False
        End If

        Return True
    End Function

    '------------------------------------------------
    '   削除
    '------------------------------------------------
    Protected Overrides Function ProcessDelete() As Boolean
        ' An empty lbl_DeleteMsg, left by IsDeletable for codes last used more than 180 days ago,
        ' gives a soft delete through the flag. Text in the label means the code is unused, so the
        ' row is removed completely.
        Dim cmd As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()
        Dim Parameter As New System.Text.StringBuilder


        If String.IsNullOrEmpty(nz(lbl_DeleteMsg.Text, "").ToString) Then

            Parameter.Length = 0
            Parameter.Append(" UPDATE M_TOKUI")
            Parameter.Append("     SET 削除区分 = " & CType(ConstSakujo.削除, Integer))
            Parameter.Append(" WHERE ")
            Parameter.Append("     得意先コード = " & txt_CODE.OutValue)
            cmd.AddQuery(Parameter.ToString)

        Else

            Parameter.Length = 0
            Parameter.Append(" DELETE FROM M_TOKUI")
            Parameter.Append(" WHERE ")
            Parameter.Append("     得意先コード = " & txt_CODE.OutValue)
            cmd.AddQuery(Parameter.ToString)

        End If

        If cmd.Execute = SqlDB.SqlStatus.SqlLock Then
            LockMsg()
            Return False
        End If

        Return True
    End Function

    '------------------------------------------------
    '   確認
    '------------------------------------------------
    Protected Overrides Function ProcessView() As Boolean


        ' Focus is placed on the name field first, then the code currently entered is loaded
        ' again.
        Me.SetFocus(txt_NAME)

        CallDisplay()

        Return True

    End Function

    '------------------------------------------------
    '   印刷
    '------------------------------------------------
    Protected Overrides Function ProcessPrint() As Boolean

        Return True

    End Function

    '------------------------------------------------
    '   キャンセル
    '------------------------------------------------
    Protected Overrides Function ProcessCancel() As Boolean


        ' Clears every input except txt_CODE, so the same code can be redisplayed or paged from
        ' after cancelling.
        txt_NAME.InValue = String.Empty
        txt_TEL.InValue = String.Empty
        txt_HonsyaCode.InValue = String.Empty
        txt_AsotoMaker.InValue = String.Empty
        txt_HonsyaHinmeiSento.InValue = String.Empty
        txt_CsvSento.InValue = String.Empty

        num_UriTankaKazeiAsoto.InValue = String.Empty
        num_UriTankaKazeiLabel.InValue = String.Empty
        num_UriTankaKazeiSeal.InValue = String.Empty
        num_UriTankaHiKazeiAsoto.InValue = String.Empty
        num_UriTankaHiKazeiLabel.InValue = String.Empty
        num_UriTankaHiKazeiSeal.InValue = String.Empty

        num_IriTankaKazeiAsoto.InValue = String.Empty
        num_IriTankaKazeiLabel.InValue = String.Empty
        num_IriTankaKazeiSeal.InValue = String.Empty
        num_IriTankaHiKazeiAsoto.InValue = String.Empty
        num_IriTankaHiKazeiLabel.InValue = String.Empty
        num_IriTankaHiKazeiSeal.InValue = String.Empty

        ' Dropping _targetData and lbl_DeleteMsg ensures a later delete cannot reuse the row or
        ' the delete decision from the previous record.
        _targetData = Nothing
        lbl_EditMsg.Text = String.Empty
        lbl_DeleteMsg.Text = String.Empty
        Me.SetFocus(txt_CODE)

        Return True

    End Function

    '------------------------------------------------
    '   閉じる
    '------------------------------------------------
    Protected Overrides Function ProcessClose() As Boolean
        ' Brings the main menu to the front. Whether the form actually closes is left to the
        ' caller.
        frmMainMenu.Activate()
        Return True
    End Function


    ''' <summary>
    ''' Reads only Rows(0), so callers must pass a table with at least one row. Text columns are
    ''' assigned directly, and numeric columns are read through nz with 0 as the fallback, then
    ''' CDec.
    ''' </summary>
    Private Sub SetControlValue(ByVal data As DataTable, Optional ByVal IsSet_KeyCode As Boolean = True)

        If IsSet_KeyCode Then
            txt_CODE.InValue = data.Rows(0).Item("得意先コード")
        End If

        txt_NAME.InValue = data.Rows(0).Item("得意先名")
        txt_TEL.InValue = data.Rows(0).Item("電話番号")
        txt_HonsyaCode.InValue = data.Rows(0).Item("本社用得意先コード")
        txt_AsotoMaker.InValue = data.Rows(0).Item("アソート用メーカー名")
        txt_HonsyaHinmeiSento.InValue = data.Rows(0).Item("本社用品名得意先")
        txt_CsvSento.InValue = data.Rows(0).Item("ＣＳＶ記号")

        num_UriTankaKazeiAsoto.InValue = CDec(nz(data.Rows(0).Item("売単価課税アソート"), 0))
        num_UriTankaKazeiLabel.InValue = CDec(nz(data.Rows(0).Item("売単価課税下げ値札"), 0))
        num_UriTankaKazeiSeal.InValue = CDec(nz(data.Rows(0).Item("売単価課税シール値札"), 0))
        num_UriTankaHiKazeiAsoto.InValue = CDec(nz(data.Rows(0).Item("売単価非課税アソート"), 0))
        num_UriTankaHiKazeiLabel.InValue = CDec(nz(data.Rows(0).Item("売単価非課税下げ値札"), 0))
        num_UriTankaHiKazeiSeal.InValue = CDec(nz(data.Rows(0).Item("売単価非課税シール値札"), 0))

        num_IriTankaKazeiAsoto.InValue = CDec(nz(data.Rows(0).Item("入単価課税アソート"), 0))
        num_IriTankaKazeiLabel.InValue = CDec(nz(data.Rows(0).Item("入単価課税下げ値札"), 0))
        num_IriTankaKazeiSeal.InValue = CDec(nz(data.Rows(0).Item("入単価課税シール値札"), 0))
        num_IriTankaHiKazeiAsoto.InValue = CDec(nz(data.Rows(0).Item("入単価非課税アソート"), 0))
        num_IriTankaHiKazeiLabel.InValue = CDec(nz(data.Rows(0).Item("入単価非課税下げ値札"), 0))
        num_IriTankaHiKazeiSeal.InValue = CDec(nz(data.Rows(0).Item("入単価非課税シール値札"), 0))

    End Sub

    '------------------------------------------------
    '   前後の得意先取得
    '------------------------------------------------
    Private Function GetTKMFILEPageMove(ByVal move As PageMoveType) As DataTable
        ' Builds a subquery that picks one neighbouring active code, then loads that code's row
        ' through the same master lookup used elsewhere.
        Dim KeyValue As New List(Of String)
        Dim Parameter As System.Text.StringBuilder
        Dim 現在コード As Integer

        Parameter = New System.Text.StringBuilder
        現在コード = CInt(nz(txt_CODE.OutValue, 0))

        If txt_CODE.IsEmpty Then
            Parameter.Append(" SELECT")
            Parameter.Append("   MIN(得意先コード) AS コード")
            Parameter.Append(" FROM")
            Parameter.Append("   M_TOKUI")
            Parameter.Append(" WHERE")
            Parameter.Append("   削除区分 = " & CType(ConstSakujo.アクティブ, Integer))
        Else
            Parameter.Append(" SELECT")
            ' Back takes the largest active code below the current one, and Next takes the
            ' smallest above it. With active codes 100, 110 and 130 and current code 120, Back
            ' gives 110 and Next gives 130.
            If move = PageMoveType.BackPage Then
                Parameter.Append("  MAX(得意先コード) As コード")
            ElseIf move = PageMoveType.NextPage Then
                Parameter.Append("  MIN(得意先コード) As コード")
            End If
            Parameter.Append(" FROM")
            Parameter.Append("   M_TOKUI")
            Parameter.Append(" WHERE")
            Parameter.Append("   削除区分 = " & CType(ConstSakujo.アクティブ, Integer))
            If move = PageMoveType.BackPage Then
                Parameter.Append(" AND 得意先コード < " & 現在コード.ToString)
            ElseIf move = PageMoveType.NextPage Then
                Parameter.Append(" AND 得意先コード > " & 現在コード.ToString)
            End If
        End If

        ' When no neighbour exists, the subquery yields NULL, and a comparison with NULL matches
        ' no row. The empty table that results is what ProcessMovePage reports as no data.
        KeyValue.Add("得意先コード = (" & Parameter.ToString & ")")
        Return SqlGet.得意先マスタ(KeyValue, Nothing)
    End Function

#End Region

End Class
