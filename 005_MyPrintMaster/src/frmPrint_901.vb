' Produces a customer master list from an Excel template for up to three From/To customer code
' ranges, with a preview or a printed copy. Each code is a parent number and a two-digit branch,
' combined as parent × 100 + branch. That combined code is used for the name lookup when a box
' loses focus, for the range check in IsPrintable and for the WHERE conditions in SetPrintValue.
' SetPrintValue queries M_TOKUI joined to M_SYAIN, writes each row into cells of a fresh repCtrl
' report, and ProcessPrint passes the finished sheet to the shared viewer dialog to show or print
' it. The function keys reach these steps through PreviewClick, PrintClick, CancelClick and
' CloseClick, and ProcessCancel also serves as the reset run at load time.
Imports System.Text
Imports MyUtility
Imports MySqlDB
Imports MyMessage
Imports MySearch

''' <summary>
''' The Overrides members below replace the PrintForm base form's hooks for key setup, validation,
''' printing, clearing and closing.
''' </summary>
Public Class frmPrint_901
    Inherits CommonForm.PrintForm

#Region " 定数 "

    Private Const _REPORTTITLE As String = "得意先マスタ一覧表"
    ''' <summary>
    ''' Number of customer records placed on one sheet page before SetPrintValue calls Page.Next.
    ''' </summary>
    Private Const _MAXDETAIL As Integer = 10
    ''' <summary>
    ''' Template rows taken by one customer record: the n-th record on a page (counting from 1) is
    ''' written at row offset (n − 1) × 3, so the tenth lands at offset 27.
    ''' </summary>
    Private Const _ROWRANGE As Integer = 3

    ''' <summary>
    ''' Appended to the application startup folder when SetPrintValue creates the report.
    ''' </summary>
    Private Const _REPORTPATH As String = "\xlsx\得意先マスタ一覧表.xlsx"
    ''' <summary>
    ''' Used as the sheet name for Report.Start and Page.Start, and again as the key when the
    ''' document is handed to the viewer.
    ''' </summary>
    Private Const _REPORTSHEET As String = "得意先マスタ一覧表"

#End Region

#Region " 変数 "
    ''' <summary>
    ''' Created once with the form and reused by every preview and print in ProcessPrint.
    ''' </summary>
    Private Vi As ViewerDialog = New ViewerDialog()
#End Region

#Region " コンストラクタ "

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region " フォームロード処理 "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: key visibility and control formats are set before the enable state,
        ' and ProcessCancel runs last, so the form opens with empty ranges, no progress bar and
        ' focus in the first From code box.
        Try
            'フォームアクティブ
            Me.Activate()

            'ファンクションキー表示設定
            SetFuncKeyProperty()

            'コントロール初期化
            InitializeControl()

            'ファンクションキーの使用可否設定
            ChangeFuncKeyEnabled()

            'フォームカラー初期化
            Call Me.InitializeForm()

            'フォームキャンセル処理
            Call Me.ProcessCancel()

        Catch ex As Exception
            ' A failure in any setup step is reported here and the remaining steps after it are
            ' skipped.
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

    End Sub

    '*********************************************************
    '*　機能：フォームに表示するファンクションキーの表示制御
    '*********************************************************
    Protected Overrides Sub SetFuncKeyProperty()
        '初期表示の設定
        FuncPreviewVisible = True           'プレビュー
        FuncPrintVisible = True             '印刷
        FuncCancelVisible = True            'キャンセル
        FuncCloseVisible = True             '閉じる

    End Sub

    '*********************************************************
    '*　機能：コントロールの初期化
    '*********************************************************
    Protected Overrides Sub InitializeControl()

        '共通コントロールフォーマット
        Call SetControlFormat()
        Call SetSpreadSheet()

        Call Me.SetComboItem()

    End Sub

    Protected Overrides Sub SetControlFormat()
        ' Parent-code boxes get format argument 3 and branch boxes 2, the same split as the three-
        ' and two-digit padding used when codes are printed.
        CommonControl.Format.SetTextFormat(Me.txt_From1TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_To1TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_From2TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_To2TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_From3TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_To3TKCODE, 3)
        CommonControl.Format.SetTextFormat(Me.txt_From1TKCODEEDA, 2)
        CommonControl.Format.SetTextFormat(Me.txt_To1TKCODEEDA, 2)
        CommonControl.Format.SetTextFormat(Me.txt_From2TKCODEEDA, 2)
        CommonControl.Format.SetTextFormat(Me.txt_To2TKCODEEDA, 2)
        CommonControl.Format.SetTextFormat(Me.txt_From3TKCODEEDA, 2)
        CommonControl.Format.SetTextFormat(Me.txt_To3TKCODEEDA, 2)
        ' All twelve code and branch boxes are right-aligned.
        Me.txt_From1TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_From2TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_From3TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To1TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To2TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To3TKCODE.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_From1TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_From2TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_From3TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To1TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To2TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
        Me.txt_To3TKCODEEDA.ContentAlignment = ContentAlignment.MiddleRight
    End Sub
    Protected Overrides Sub SetSpreadSheet()

    End Sub

    Protected Overrides Sub ChangeFuncKeyEnabled()

        ' Both display states enable all four keys, so the keys stay usable in either state; only
        ' SetPrintValue turns them off, and only while it fills the report.
        If Me.FormDisplayStatus = CommonForm.BaseForm.DisplayStatus.Display Then
            FuncPrviewEnabled = True            'プレビュー
            FuncPrintEnabled = True             '印刷
            FuncCancelEnabled = True            'キャンセル
            FuncCloseEnabled = True             '閉じる
        Else
            FuncPrviewEnabled = True            'プレビュー
            FuncPrintEnabled = True             '印刷
            FuncCancelEnabled = True            'キャンセル
            FuncCloseEnabled = True             '閉じる
        End If

    End Sub
#End Region

#Region " ボタン処理 "
    Private Sub btnSearch_TK1_From_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles btnSearch_TK1_From.Click, btnSearch_TK1_To.Click, _
           btnSearch_TK2_From.Click, btnSearch_TK2_To.Click, _
           btnSearch_TK3_From.Click, btnSearch_TK3_To.Click

        ' Each of the six search buttons maps to its own code box, branch box and name label.
        ' These defaults point at range 1 From and stay in use if the sender's name matches no
        ' case.
        Dim tmptextBoxTKCODE As CommonControl.ExText = Me.txt_From1TKCODE
        Dim tmptextBoxTKCODEEDA As CommonControl.ExText = Me.txt_From1TKCODEEDA
        Dim tmplblTKNAME As CommonControl.ExLabel = Me.lbl_TKNAME1_From

        Select Case CType(sender, CommonControl.ExSearchButton).Name
            Case Me.btnSearch_TK1_From.Name
                tmptextBoxTKCODE = Me.txt_From1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_From
            Case Me.btnSearch_TK2_From.Name
                tmptextBoxTKCODE = Me.txt_From2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_From
            Case Me.btnSearch_TK3_From.Name
                tmptextBoxTKCODE = Me.txt_From3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_From
            Case Me.btnSearch_TK1_To.Name
                tmptextBoxTKCODE = Me.txt_To1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_To
            Case Me.btnSearch_TK2_To.Name
                tmptextBoxTKCODE = Me.txt_To2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_To
            Case Me.btnSearch_TK3_To.Name
                tmptextBoxTKCODE = Me.txt_To3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_To
        End Select

        '検索画面が戻ってきたときフォーカスを元に戻す
        tmplblTKNAME.Focus()

        '検索画面起動
        Dim searchMgr As New SearchManager(SearchManager.eSearchType.SearchTokui)

        searchMgr.ParamCategory = ""                'CSV抽出区分
        searchMgr.ParamIsMultiple = False           '複数チェック(True:可　False:不可)
        searchMgr.ParamCondition = ""               '条件(例：１ ＯＲ ＣＯ.取消区分 = １)

        ' The form is activated again after the search screen, so the result is written back into
        ' this window and focus returns here.
        searchMgr.ShowForm(Nothing)                 '検索画面起動
        Me.Activate()

        '検索画面より選択行が戻ってきたとき
        If searchMgr.IsSelect Then

            ' The boxes are filled only when a row was chosen: return value 1 goes to the code
            ' box, value 2 to the branch box and name 0 to the label. Setting the values here
            ' updates the label directly, without relying on a Leave event.
            tmptextBoxTKCODE.InValue = searchMgr.ReturnValue(1).ToString()
            tmptextBoxTKCODEEDA.InValue = searchMgr.ReturnValue(2).ToString()
            tmplblTKNAME.InValue = searchMgr.ReturnName(0).ToString()

        End If

        'フォーカス位置取得
        tmplblTKNAME.Focus()

    End Sub

    ''' <summary>
    ''' Shared Leave handler for the six parent-code boxes. It finds the matching branch box and
    ''' name label, then refreshes the name from the database.
    ''' </summary>
    Private Sub txt_SEICODE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txt_From1TKCODE.Leave, txt_From2TKCODE.Leave, _
                txt_From3TKCODE.Leave, _
                txt_To1TKCODE.Leave, txt_To2TKCODE.Leave, txt_To3TKCODE.Leave

        Dim tmptextBoxTKCODE As CommonControl.ExText = Me.txt_From1TKCODE
        Dim tmptextBoxTKCODEEDA As CommonControl.ExText = Me.txt_From1TKCODEEDA
        Dim tmplblTKNAME As CommonControl.ExLabel = Me.lbl_TKNAME1_From

        Select Case CType(sender, Object).Name
            Case Me.txt_From1TKCODE.Name
                tmptextBoxTKCODE = Me.txt_From1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_From
            Case Me.txt_From2TKCODE.Name
                tmptextBoxTKCODE = Me.txt_From2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_From
            Case Me.txt_From3TKCODE.Name
                tmptextBoxTKCODE = Me.txt_From3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_From
            Case Me.txt_To1TKCODE.Name
                tmptextBoxTKCODE = Me.txt_To1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_To
            Case Me.txt_To2TKCODE.Name
                tmptextBoxTKCODE = Me.txt_To2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_To
            Case Me.txt_To3TKCODE.Name
                tmptextBoxTKCODE = Me.txt_To3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_To
        End Select

        ' An empty box is written as 0 before the lookup, so both halves of the code are numeric
        ' even when the user filled in only one of them.
        If tmptextBoxTKCODE.Text.Length = 0 Then
            tmptextBoxTKCODE.InValue = 0
        End If
        If tmptextBoxTKCODEEDA.Text.Length = 0 Then
            tmptextBoxTKCODEEDA.InValue = 0
        End If

        ' The combined code is parent × 100 + branch; for example, parent 12 with branch 3 gives
        ' 1203, and a blank branch gives 1200. The label is overwritten on every leave, so a name
        ' from a previous code does not remain.
        Dim nTokuiCode As Integer = CInt(clsUtil.nz(tmptextBoxTKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(tmptextBoxTKCODEEDA.OutValue, 0))
        tmplblTKNAME.InValue = SqlGet.得意先名称取得(nTokuiCode, "")

    End Sub
    ''' <summary>
    ''' Does the same work as the code-box handler, but is keyed on which branch box lost focus, so
    ''' editing either half of a code refreshes the name.
    ''' </summary>
    Private Sub txt_SEICODEEDA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txt_From1TKCODEEDA.Leave, txt_From2TKCODEEDA.Leave, _
                txt_From3TKCODEEDA.Leave, _
                txt_To1TKCODEEDA.Leave, txt_To2TKCODEEDA.Leave, txt_To3TKCODEEDA.Leave

        Dim tmptextBoxTKCODE As CommonControl.ExText = Me.txt_From1TKCODE
        Dim tmptextBoxTKCODEEDA As CommonControl.ExText = Me.txt_From1TKCODEEDA
        Dim tmplblTKNAME As CommonControl.ExLabel = Me.lbl_TKNAME1_From

        Select Case CType(sender, Object).Name.ToString
            Case Me.txt_From1TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_From1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_From
            Case Me.txt_From2TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_From2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_From
            Case Me.txt_From3TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_From3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_From3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_From
            Case Me.txt_To1TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_To1TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To1TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME1_To
            Case Me.txt_To2TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_To2TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To2TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME2_To
            Case Me.txt_To3TKCODEEDA.Name
                tmptextBoxTKCODE = Me.txt_To3TKCODE
                tmptextBoxTKCODEEDA = Me.txt_To3TKCODEEDA
                tmplblTKNAME = Me.lbl_TKNAME3_To
        End Select

        If tmptextBoxTKCODE.Text.Length = 0 Then
            tmptextBoxTKCODE.InValue = 0
        End If
        If tmptextBoxTKCODEEDA.Text.Length = 0 Then
            tmptextBoxTKCODEEDA.InValue = 0
        End If

        Dim nTokuiCode As Integer = CInt(clsUtil.nz(tmptextBoxTKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(tmptextBoxTKCODEEDA.OutValue, 0))
        tmplblTKNAME.InValue = SqlGet.得意先名称取得(nTokuiCode, "")

    End Sub
#End Region

#Region " フォームイベント処理 "

    ''' <summary>
    ''' Focus is set here, once the form is visible, because a control on a form that is not yet
    ''' shown cannot take focus; the focus colour is painted directly to match.
    ''' </summary>
    Private Sub frmPrint_901_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call SetFocus(Me.txt_From1TKCODE)
        Me.txt_From1TKCODE.BackColor = Me.ColorInfo.InputFocusColor
    End Sub

#End Region

#Region " ファンクションキー処理 "

    '****************************** 
    '*　機能：対象データプレビュー処理
    '*　戻値：印刷あり True
    '*　引数：ファンクションキーより呼ばれるため引数なし
    '******************************
    Protected Overrides Function PreviewClick() As Boolean
        ' Returns False when validation fails or the user declines the confirmation. If
        ' ProcessPrint fails and IsCansel was set by the user's stop, the stop message is shown
        ' and the flag is cleared for the next run. Other failures, such as no matching data, have
        ' already shown their own message.
        Try
            '初期表示時には処理を行わない
            If Not IsPrintable() Then Return False

            If MessageManager.ComfirmeMsg(MessageManager.MsgType.プレビュー) = Windows.Forms.DialogResult.Yes Then
                If Not ProcessPrint(CommonForm.BaseForm.PrintType.Preview) Then
                    If Me.IsCansel Then
                        MessageManager.ErrorMsg("印刷を中止しました")
                        Me.IsCansel = False
                    End If
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try
        ' Reached after an exception or after a failed print, so the caller receives True in those
        ' cases as well.
        Return True
    End Function
    '******************************
    '*　機能：対象データ印刷処理
    '*　戻値：印刷あり True
    '*　引数：ファンクションキーより呼ばれるため引数なし
    '******************************
    Protected Overrides Function PrintClick() As Boolean
        ' Follows the same flow as PreviewClick, but uses the print confirmation and
        ' PrintType.Print, which sends the document to the printer instead of opening the viewer.
        Try
            '初期表示時には処理を行わない
            If Not IsPrintable() Then Return False

            If MessageManager.ComfirmeMsg(MessageManager.MsgType.印刷) = Windows.Forms.DialogResult.Yes Then
                If Not ProcessPrint(CommonForm.BaseForm.PrintType.Print) Then
                    If Me.IsCansel Then
                        MessageManager.ErrorMsg("印刷を中止しました")
                        Me.IsCansel = False
                    End If
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    '******************************
    '*　機能：キャンセル処理(印刷値のクリア)
    '*　戻値：キャンセル True
    '*　引数：ファンクションキーより呼ばれるため引数なし
    '******************************
    Protected Overrides Function CancelClick() As Boolean

        ' The inputs are cleared only after the user confirms; declining returns False and leaves
        ' the ranges as typed.
        Try
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.キャンセル) = Windows.Forms.DialogResult.Yes Then
                Return ProcessCancel()
            Else
                'キャンセルしない
                Return False
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try
        Return True

    End Function

    '****************************** 
    '*　機能：この画面を閉じる 
    '*　戻値：閉じる True
    '*　引数：ファンクションキーより呼ばれるため引数なし
    '******************************
    Protected Overrides Function CloseClick() As Boolean
        ' ProcessClose always returns True, so this adds no condition to closing apart from
        ' catching an exception.
        Try
            Return ProcessClose()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

#End Region

#Region " 印刷処理 "

    '******************************
    '*　機能：印刷可能かどうかのチェック(入力値チェック)
    '*　戻値：True : 印刷処理へ
    '*　引数：なし
    '******************************
    Protected Overrides Function IsPrintable() As Boolean

        Dim nTokuiCodeFrom As Integer
        Dim nTokuiCodeTo As Integer

        ' Each range is composed the same way as in the Leave handlers, with nz turning a null
        ' OutValue into 0.
        nTokuiCodeFrom = CInt(clsUtil.nz(txt_From1TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_From1TKCODEEDA.OutValue, 0))
        nTokuiCodeTo = CInt(clsUtil.nz(txt_To1TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_To1TKCODEEDA.OutValue, 0))

        ' A pair is checked only when both sides are non-zero, so a range with one side blank
        ' always passes. For example, From 150-01 gives 15001 and To 120-00 gives 12000; that
        ' fails the check and focus moves to this range's From code box.
        If (nTokuiCodeFrom > 0 And nTokuiCodeTo > 0) Then
            If (nTokuiCodeFrom > nTokuiCodeTo) Then
                MessageManager.ErrorMsg("範囲指定が不正です")
                SetErrorFocus(txt_From1TKCODE)
                Return False
            End If
        End If

        ' Ranges 2 and 3 repeat the same check, and the first range that fails stops validation.
        nTokuiCodeFrom = CInt(clsUtil.nz(txt_From2TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_From2TKCODEEDA.OutValue, 0))
        nTokuiCodeTo = CInt(clsUtil.nz(txt_To2TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_To2TKCODEEDA.OutValue, 0))

        If (nTokuiCodeFrom > 0 And nTokuiCodeTo > 0) Then
            If (nTokuiCodeFrom > nTokuiCodeTo) Then
                MessageManager.ErrorMsg("範囲指定が不正です")
                SetErrorFocus(txt_From2TKCODE)
                Return False
            End If
        End If

        nTokuiCodeFrom = CInt(clsUtil.nz(txt_From3TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_From3TKCODEEDA.OutValue, 0))
        nTokuiCodeTo = CInt(clsUtil.nz(txt_To3TKCODE.OutValue, 0)) * 100 + CInt(clsUtil.nz(txt_To3TKCODEEDA.OutValue, 0))

        If (nTokuiCodeFrom > 0 And nTokuiCodeTo > 0) Then
            If (nTokuiCodeFrom > nTokuiCodeTo) Then
                MessageManager.ErrorMsg("範囲指定が不正です")
                SetErrorFocus(txt_From3TKCODE)
                Return False
            End If
        End If

        Return True

    End Function

    '******************************
    '*　機能：印刷処理
    '*　戻値：True : 印刷
    '*　引数：PrintType : 印刷タイプ(直接印刷、印刷設定画面有り)
    '*　処理：リスト印刷
    '******************************
    Protected Overrides Function ProcessPrint(ByVal printType As CommonForm.BaseForm.PrintType) As Boolean

        ' SetPrintValue fills repCtrl. When it returns False (no data, a user stop or an
        ' exception), nothing reaches the viewer and False is passed back to the caller.
        If SetPrintValue(printType) = True Then

            Select Case printType

                Case CommonForm.BaseForm.PrintType.Print

                    ' The wait cursor, Refresh and DoEvents let the window repaint before the
                    ' document is transferred to the viewer.
                    Me.Cursor = Cursors.WaitCursor
                    Me.Refresh()
                    Windows.Forms.Application.DoEvents()

                    ' The filled sheet is loaded into the shared viewer, and PrintOut then prints
                    ' it under the report's file name.
                    Me.Vi.GetDocument(Me.repCtrl.GetDocument(frmPrint_901._REPORTSHEET), frmPrint_901._REPORTSHEET, 0, True)
                    Me.Vi.PrintOut(Me.repCtrl.FileName)
                    Me.Cursor = Cursors.Default
                    Me.Refresh()

                Case CommonForm.BaseForm.PrintType.Preview
                    Me.Cursor = Cursors.WaitCursor
                    Me.Refresh()
                    Windows.Forms.Application.DoEvents()

                    Me.Vi.GetDocument(Me.repCtrl.GetDocument(frmPrint_901._REPORTSHEET), frmPrint_901._REPORTSHEET, 0, True)
                    ' The cursor is restored before ShowDialog, because the modal viewer keeps
                    ' control until the user closes it.
                    Me.Cursor = Cursors.Default
                    Me.Refresh()
                    Me.Vi.ShowDialog(Me)

            End Select


            Return True

        Else
            Return False
        End If
    End Function

    '******************************
    '*　機能：画面クリア処理(印刷しない)
    '*　戻値：True : クリア
    '*　引数：なし
    '*　処理：なし
    '******************************
    Protected Overrides Function ProcessCancel() As Boolean

        ' Empties all twelve inputs and the six name labels, returning the form to its opening
        ' state; Form_Load runs this for the initial reset.
        txt_From1TKCODE.InValue() = String.Empty
        txt_From2TKCODE.InValue() = String.Empty
        txt_From3TKCODE.InValue() = String.Empty
        txt_To1TKCODE.InValue() = String.Empty
        txt_To2TKCODE.InValue() = String.Empty
        txt_To3TKCODE.InValue() = String.Empty
        txt_From1TKCODEEDA.InValue() = String.Empty
        txt_From2TKCODEEDA.InValue() = String.Empty
        txt_From3TKCODEEDA.InValue() = String.Empty
        txt_To1TKCODEEDA.InValue() = String.Empty
        txt_To2TKCODEEDA.InValue() = String.Empty
        txt_To3TKCODEEDA.InValue() = String.Empty
        lbl_TKNAME1_From.InValue() = String.Empty
        lbl_TKNAME1_To.InValue() = String.Empty
        lbl_TKNAME2_From.InValue() = String.Empty
        lbl_TKNAME2_To.InValue() = String.Empty
        lbl_TKNAME3_From.InValue() = String.Empty
        lbl_TKNAME3_To.InValue() = String.Empty

        '進捗状況バーを非表示にする
        Hide_ProgressBar()

        'ヘッダーフォーカスセット
        SetFocus(txt_From1TKCODE)

        ' Always True, so CancelClick reports success whenever the user confirmed.
        Return True

    End Function

    '*****************************
    '*　機能：フォーム終了処理
    '*****************************
    Protected Overrides Function ProcessClose() As Boolean

        ' No cleanup is done before closing, so this never blocks the form from closing.
        Return True

    End Function

#Region " 印刷値の設定 "

    '******************************
    '*　機能：印刷処理
    '*　戻値：True : 印刷，False:印刷なし
    '*　引数：PrintType : 印刷タイプ(プレビュー画面で印刷の場合)
    '*　機能：帳票に印刷する値をセットする。
    '********************************************************************************************
    Private Function SetPrintValue(ByVal printType As CommonForm.BaseForm.PrintType) As Boolean

        ' Works in three stages: build the WHERE text from the ranges, run the query and stop
        ' early on zero rows, then fill the template record by record, checking for a stop before
        ' each one. The Finally block hides the progress bar, restores the cursor and re-enables
        ' all four keys on every exit, including the early returns.
        Try

            '--------------------------------------------------
            '印刷情報取得開始
            '--------------------------------------------------
            Dim page As Integer = 1
            Dim dt As DataTable
            Dim row As Integer = 0
            Dim setvalue As String = String.Empty
            ' The progress bar starts at 0; the real total is set once the row count is known.
            Show_ProgressBar(0, False)

            Dim Shimebi As Integer = 0
            ' Despite its name, rowcnt holds each combined customer code in turn, not a count of
            ' rows.
            Dim rowcnt As Decimal = 0

            Dim sqlwhere As New List(Of String)
            Dim Orderby As New List(Of String)
            Dim TARGETSEISEKI_W1 As String = String.Empty
            Dim TARGETSEISEKI_W2 As String = String.Empty
            Dim TARGETSEISEKI_W3 As String = String.Empty
            Dim TARGETSEISEKI_W5 As String = String.Empty
            Dim PageJyouken As String = String.Empty
            Dim tmpTerms As String = String.Empty

            '--------------------------------------------------
            ' 抽出条件、ページ条件かを設定
            '--------------------------------------------------

            '得意先コード(From)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_From1TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_From1TKCODEEDA.OutValue, 0))
            ' A zero code means that side of the range was left open, so no condition is added for
            ' it; a From of 100-00 alone yields " M.得意先コード >= 10000".
            If rowcnt <> 0 Then
                If String.IsNullOrEmpty(TARGETSEISEKI_W1) Then
                Else
                    TARGETSEISEKI_W1 += " AND "
                End If
                TARGETSEISEKI_W1 += " M.得意先コード >= " & rowcnt
            End If

            '得意先コード(To)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_To1TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_To1TKCODEEDA.OutValue, 0))
            If rowcnt <> 0 Then
                If String.IsNullOrEmpty(TARGETSEISEKI_W1) Then
                Else
                    TARGETSEISEKI_W1 += " AND "
                End If
                TARGETSEISEKI_W1 += " M.得意先コード <= " & rowcnt
            End If

            ' The heading for each used range shows the typed code followed by the branch padded
            ' to two digits; for example, code "10" with branch "5" gives "1005".
            If TARGETSEISEKI_W1 = "" Then
            Else
                PageJyouken += "[ "
                PageJyouken += txt_From1TKCODE.Text & txt_From1TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ～ "
                PageJyouken += txt_To1TKCODE.Text & txt_To1TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ]"
            End If

            '得意先コード(From)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_From2TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_From2TKCODEEDA.OutValue, 0))
            If rowcnt <> 0 Then
                If String.IsNullOrEmpty(TARGETSEISEKI_W2) Then
                Else
                    TARGETSEISEKI_W2 += " AND "
                End If
                TARGETSEISEKI_W2 += " M.得意先コード >= " & rowcnt
            End If

            '得意先コード(To)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_To2TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_To2TKCODEEDA.OutValue, 0))
            If rowcnt <> 0 Then
                If String.IsNullOrEmpty(TARGETSEISEKI_W2) Then
                Else
                    TARGETSEISEKI_W2 += " AND "
                End If
                TARGETSEISEKI_W2 += " M.得意先コード <= " & rowcnt
            End If

            If String.IsNullOrEmpty(TARGETSEISEKI_W2) Then
            Else
                PageJyouken += "[ "
                PageJyouken += txt_From2TKCODE.Text & txt_From2TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ～ "
                PageJyouken += txt_To2TKCODE.Text & txt_To2TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ]"
            End If

            '得意先コード(From)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_From3TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_From3TKCODEEDA.OutValue, 0))
            If rowcnt <> 0 Then

                If String.IsNullOrEmpty(TARGETSEISEKI_W3) Then
                Else
                    TARGETSEISEKI_W3 += " AND "
                End If
                TARGETSEISEKI_W3 += " M.得意先コード >= " & rowcnt
            End If

            '得意先コード(To)が入力されていれば条件に追加
            rowcnt = CDec(clsUtil.nz(txt_To3TKCODE.OutValue, 0) * 100 + clsUtil.nz(txt_To3TKCODEEDA.OutValue, 0))
            If rowcnt <> 0 Then
                If String.IsNullOrEmpty(TARGETSEISEKI_W3) Then
                Else
                    TARGETSEISEKI_W3 += " AND "
                End If
                TARGETSEISEKI_W3 += " M.得意先コード <= " & rowcnt
            End If

            If String.IsNullOrEmpty(TARGETSEISEKI_W3) Then
            Else
                PageJyouken += "[ "
                PageJyouken += txt_From3TKCODE.Text & txt_From3TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ～ "
                PageJyouken += txt_To3TKCODE.Text & txt_To3TKCODEEDA.Text.ToString.PadLeft(2, "0"c)
                PageJyouken += " ]"
            End If

            ' When no range was used, the heading reads 全件 and the query keeps only the deletion
            ' filter.
            If String.IsNullOrEmpty(PageJyouken) Then
                PageJyouken = "全件"
            End If

            '--------------------------------------------------
            ' 抽出条件作成
            '--------------------------------------------------
            TARGETSEISEKI_W5 = String.Empty

            ' Ranges are joined with OR, so a customer in any range is listed. Each range keeps
            ' its own parentheses, giving for example "( R1 ) OR ( R3 )" when range 2 is blank.
            If String.IsNullOrEmpty(TARGETSEISEKI_W1) Then
            Else
                If String.IsNullOrEmpty(TARGETSEISEKI_W5) Then
                Else
                    TARGETSEISEKI_W5 += " OR "
                End If
                TARGETSEISEKI_W5 += " ( " & TARGETSEISEKI_W1 & " ) "
            End If

            If String.IsNullOrEmpty(TARGETSEISEKI_W2) Then
            Else
                If String.IsNullOrEmpty(TARGETSEISEKI_W5) Then
                Else
                    TARGETSEISEKI_W5 += " OR "
                End If
                TARGETSEISEKI_W5 += " ( " & TARGETSEISEKI_W2 & " ) "
            End If

            If String.IsNullOrEmpty(TARGETSEISEKI_W3) Then
            Else
                If String.IsNullOrEmpty(TARGETSEISEKI_W5) Then
                Else
                    TARGETSEISEKI_W5 += " OR "
                End If
                TARGETSEISEKI_W5 += " ( " & TARGETSEISEKI_W3 & " ) "
            End If

            ' Deleted rows are always excluded, and COALESCE treats a null 削除区分 as 0, so rows
            ' without the flag are kept.
            sqlwhere.Add("COALESCE(M.削除区分,0) = " & 0)

            If String.IsNullOrEmpty(TARGETSEISEKI_W5) Then
            Else
                sqlwhere.Add(" ( " & TARGETSEISEKI_W5 & " ) ")
            End If

            If String.IsNullOrEmpty(tmpTerms) Then
            Else
                sqlwhere.Add(" " & tmpTerms & " ")
            End If

            '----------------------------------------------------------------
            '' 並び順を作成
            '----------------------------------------------------------------
            Orderby.Add("得意先コード")

            '--------------------------------------------------
            'SELECT文作成
            '--------------------------------------------------
            Dim sqlSelect As New StringBuilder

            sqlSelect.Append(" SELECT ")
            sqlSelect.Append("     M.得意先親コード, ")
            sqlSelect.Append("     M.得意先枝番, ")
            sqlSelect.Append("     M.正式名称１, ")
            sqlSelect.Append("     M.正式名称２, ")
            sqlSelect.Append("     M.社内用略称, ")
            sqlSelect.Append("     M.郵便番号,")
            sqlSelect.Append("     M.住所１,")
            sqlSelect.Append("     M.住所２,")
            sqlSelect.Append("     M.電話番号,")
            sqlSelect.Append("     M.ＦＡＸ,")
            sqlSelect.Append("     M.請求先親コード,")
            sqlSelect.Append("     M.請求先枝番,")
            sqlSelect.Append("     M.締日コード,")
            sqlSelect.Append("     M.バンカーサ請求区分,")
            ' Each of the three 区分 flags is selected twice: as the raw value, and as text that
            ' reads 対象 for 1 and 対象外 for any other value, including null. The text column is the
            ' one printed.
            sqlSelect.Append("     CASE WHEN M.バンカーサ請求区分 = 1 THEN '対象' ")
            sqlSelect.Append("          ELSE '対象外' ")
            sqlSelect.Append("     END バンカーサ区分, ")
            sqlSelect.Append("     M.グロス請求区分,")
            sqlSelect.Append("     CASE WHEN M.グロス請求区分 = 1 THEN '対象' ")
            sqlSelect.Append("          ELSE '対象外' ")
            sqlSelect.Append("     END グロス区分, ")
            sqlSelect.Append("     M.集計請求区分,")
            sqlSelect.Append("     CASE WHEN M.集計請求区分 = 1 THEN '対象' ")
            sqlSelect.Append("          ELSE '対象外' ")
            sqlSelect.Append("     END 集計区分, ")
            sqlSelect.Append("     M.備考,")
            sqlSelect.Append("     A.社員名称 ")
            sqlSelect.Append(" FROM ")
            ' The LEFT JOIN keeps customers whose 営業担当者 matches no employee; their 社員名称 is null
            ' and prints as an empty string.
            sqlSelect.Append("     M_TOKUI M LEFT JOIN M_SYAIN A      ON M.営業担当者 = A.社員コード ")

            ' The first condition is prefixed with Where and each later one with And, producing
            ' "Where deletion filter And ( ranges )".
            For i As Integer = 0 To sqlwhere.Count - 1
                If i = 0 Then
                    sqlSelect.Append("Where ")
                    sqlSelect.Append(" " & sqlwhere(i) & " ")
                Else
                    sqlSelect.Append("And ")
                    sqlSelect.Append(" " & sqlwhere(i) & " ")
                End If
            Next
            ' ORDER BY follows the same pattern, with the first item after Order By and later ones
            ' after commas; only 得意先コード is added, so rows print in code order.
            For i As Integer = 0 To Orderby.Count - 1
                If i = 0 Then
                    sqlSelect.Append("Order By ")
                    sqlSelect.Append(" " & Orderby(i) & " ")
                Else
                    sqlSelect.Append(" ," & Orderby(i) & " ")
                End If
            Next
            ' SQL文の実行
            dt = MySqlDB.SqlDB.SqlSelect(sqlSelect.ToString)

            '検索データ件数チェック
            If dt.Rows.Count = 0 Then
                ' With no rows the report is not built and False is returned; the Finally block
                ' still re-enables the keys and hides the progress bar.
                MyMessage.MessageManager.ErrorMsg("該当データが存在しません。")
                Return False
            End If

            ' A new XlsxReport is created for each run, so nothing from an earlier preview or
            ' print carries over.
            Me.repCtrl = New AdvanceSoftware.VBReport7.Xlsx.XlsxReport
            Me.repCtrl.FileName = System.Windows.Forms.Application.StartupPath & _REPORTPATH

            '前に使った帳票を全て削除
            Me.repCtrl.Report.Start(_REPORTSHEET)
            ' Every Cell write below happens between this Page.Start and the Page.End and
            ' Report.End calls that close the run, whether it completes or is stopped.
            Me.repCtrl.Report.File()
            Me.repCtrl.Page.Start(_REPORTSHEET, "1")

            row = (page - 1) * _ROWRANGE

            ' The keys are disabled while the sheet is filled, so no other function can start
            ' during the run; Finally turns them back on.
            Me.Cursor = Cursors.WaitCursor
            'ボタン群Disable
            Me.FuncPrviewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = False
            Me.FuncCloseEnabled = False
            Me.Refresh()

            ' 進捗状況に表示する件数をセット
            Show_ProgressBar(dt.Rows.Count(), True)
            Dim PageFlg As Boolean
            '--------------------------------------------------
            'Loopデータを引数とした処理(帳票出力)
            '--------------------------------------------------
            For i As Integer = 0 To dt.Rows.Count - 1

                ' A stop is checked before each record. On a stop, the open page and report are
                ' closed and False makes the caller show the stop message.
                If Me.IsCansel Then
                    '中止ボタンが押されたとき、処理を中止する。
                    Me.repCtrl.Page.End()
                    Me.repCtrl.Report.End()
                    Return False
                End If

                ' Despite its name, page counts records on the current sheet page, starting at 1.
                ' Tracing it: i = 0 gives row 0, and i = 9 gives page 10 and row 27. At i = 10,
                ' page is 11, so Page.Next starts a new sheet page and page and row reset to 1 and
                ' 0.
                row = (page - 1) * _ROWRANGE

                ' ページが変わるタイミングでページの固定項目印字

                If page > _MAXDETAIL Then
                    '10件で改頁する
                    Me.repCtrl.Page.Next(True)
                    PageFlg = True
                    page = 1
                    row = 0
                Else
                    PageFlg = False
                End If

                ' The condition heading is written on the first page and on each new page, after
                ' Page.Repeat(1).
                If PageFlg Or i = 0 Then
                    Me.repCtrl.Page.Repeat(1)
                    Me.repCtrl.Cell("**条件", 0, 0).Value = PageJyouken
                End If

                ' Codes print as a three-digit parent and a two-digit branch joined by a hyphen:
                ' parent 7 with branch 3 prints as 007-03, and nulls print as 000-00.
                Me.repCtrl.Cell("**得意先コード", 0, row).Value = clsUtil.nz(dt(i).Item("得意先親コード"), 0).ToString.PadLeft(3, "0"c) + "-" + clsUtil.nz(dt(i).Item("得意先枝番"), 0).ToString.PadLeft(2, "0"c)
                Me.repCtrl.Cell("**得意先正式名称１", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("正式名称１").ToString())
                Me.repCtrl.Cell("**得意先正式名称２", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("正式名称２").ToString())
                Me.repCtrl.Cell("**得意先社内略称", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("社内用略称").ToString())
                ' The postal code is left-padded with spaces to seven characters before the shared
                ' left-space formatter is applied.
                Me.repCtrl.Cell("**郵便番号", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("郵便番号").ToString().PadLeft(7, " "c))
                Me.repCtrl.Cell("**得意先住所１", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("住所１").ToString())
                Me.repCtrl.Cell("**得意先住所２", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("住所２").ToString())
                Me.repCtrl.Cell("**電話番号", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("電話番号").ToString())
                Me.repCtrl.Cell("**FAX", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("ＦＡＸ").ToString())
                Me.repCtrl.Cell("**請求先コード", 0, row).Value = clsUtil.nz(dt(i).Item("請求先親コード"), 0).ToString.PadLeft(3, "0"c) + "-" + clsUtil.nz(dt(i).Item("請求先枝番"), 0).ToString.PadLeft(2, "0"c)

                setvalue = String.Empty
                ' A null 締日コード counts as 0.
                Shimebi = CInt(clsUtil.nz(dt(i).Item("締日コード"), 0))

                ' 99 prints as 末締 and 0 as blank; any other value prints as that day, so 20
                ' becomes 20日締.
                Select Case Shimebi
                    Case 99
                        setvalue = "末締"
                    Case 0
                        setvalue = ""
                    Case Else
                        setvalue = CStr(Shimebi) & "日締"
                End Select

                Me.repCtrl.Cell("**締日", 0, row).Value = setvalue
                Me.repCtrl.Cell("**バンカーサ区分", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("バンカーサ区分").ToString())
                Me.repCtrl.Cell("**グロス区分", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("グロス区分").ToString())
                Me.repCtrl.Cell("**集計区分", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("集計区分").ToString())
                Me.repCtrl.Cell("**営業担当", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("社員名称").ToString())
                Me.repCtrl.Cell("**備考１", 0, row).Value = MyUtility.Str.PrintOutToStringLeftSpace(dt(i).Item("備考").ToString())

                ' Increasing page after the writes moves the next record three rows down on the
                ' sheet.
                page += 1

                ' Progress advances by one per record, up to the total set above.
                Me.Update_ProgressBar(1)
            Next
            '--------------------------------------------------
            '印刷情報終了
            '--------------------------------------------------
            Me.repCtrl.Page.End()
            ' Reached only after every row is written; the progress bar is hidden here and again
            ' in Finally.
            Me.repCtrl.Report.End()
            '進捗状況バーを非表示にする
            Hide_ProgressBar()
            Return True

        Catch ex As Exception
            ' The exception's message is shown and the function ends without a Return, so it
            ' returns False and nothing is printed.
            MessageBox.Show(ex.Message)

        Finally
            '進捗状況バーを非表示にする
            Hide_ProgressBar()
            ' Runs on every exit path, so the disabled keys and the wait cursor are always reset
            ' after success, no data, a stop or a failure.
            Me.Cursor = Cursors.Default

            'ボタン群の解除
            Me.FuncPrviewEnabled = True
            Me.FuncPrintEnabled = True
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True

        End Try

    End Function

#End Region

#End Region

End Class
