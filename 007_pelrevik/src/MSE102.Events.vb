' Sets up a search screen and drives it from the keyboard and radio buttons. On load it configures
' the function keys, input formats and result sheet, defaults the start date to today, then calls
' ProcessCancel. One pair of radio buttons switches the criterion between a start date and an
' item-code box. The other buttons switch the item-code box between two input formats. Pressing
' Enter in the active criterion calls CallDisplay, and focus moves to the result list only when
' that returns True.
Imports CommonForm
Imports CommonControl
Imports CommonControl.Options
Imports CommonControl.MasterMap
Imports MySqlDB
Imports MyMessage

Partial Public Class MSE102
    Inherits CommonForm.MasterForm

    Private Sub MSE102_KeyDown(ByVal sender As Object,
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F6
            Case Keys.F7

        End Select

    End Sub

    'フォームオープン
    Private Sub Form_Load(ByVal sender As Object,
                          ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' _Initializing stays True while every setup step below runs and is cleared only at
            ' the end of the Try block.
            _Initializing = True '画面制御初期処理
            SetFuncKeyProperty() ' ファンクションキー初期化
            InitializeControl() ' コントロール初期化
            ChangeFuncKeyEnabled() ' ファンクションキー表示制御
            InitializeForm() ' 入力項目初期化
            ' The start date is stored as an eight-digit year-month-day string built from the
            ' current local time.
            dte_SyoriYmdStart.InValue = Now.ToString("yyyyMMdd")

            Call ProcessCancel()

            ' rdb2 is hidden, but rdb0_CheckedChanged still gives it the same format as rdb0.
            rdb2.Visible = False ''20180302
            _Initializing = False '画面制御初期処理
        Catch ex As Exception

            'エラーメッセージ
            MessageManager.ExceptionMsg(ex)


        Finally

        End Try

    End Sub

    ''' <summary>
    ''' ファンクションキー初期化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetFuncKeyProperty()

        ' Only View, Cancel and Close are visible, and ChangeFuncKeyEnabled then decides which of
        ' them respond.
        FuncBackVisible = False
        FuncNextVisible = False
        FuncSaveVisible = False
        FuncDeleteVisible = False
        FuncViewVisible = True
        FuncPrintVisible = False
        FuncCancelVisible = True
        FuncCloseVisible = True

    End Sub

    ''' <summary>
    ''' コントロール初期化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitializeControl()

        ' コントロール書式設定
        SetControlFormat()

        ' スプレッドシート設定
        SetSpreadSheet()

        ' コンボアイテム設定
        SetComboItem()

    End Sub

    ''' <summary>
    ''' コントロール書式設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetControlFormat()

        ' 日付（＜）
        Format.SetDateFormat(dte_SyoriYmdStart, MyBase.MySystem.Daykbn, False)
        Format.SetDateFormat(dte_SyoriYmdEnd, MyBase.MySystem.Daykbn, False)
        Format.SetTextFormat(txt_Hinban, 20, Format.TextType.AlphaNumeric, False)
        txt_Hinban.ContentAlignment = ContentAlignment.MiddleLeft

    End Sub

    ''' <summary>
    ''' スプレッドシート設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()

        'IMEを無効にする。
        spdList.ImeMode = ImeMode.Disable

        ' Apart from EdaNo, columns are hidden by numeric position, so these indexes must be
        ' updated if the sheet's column order changes.
        spdSheet.Columns(SpdCol.EdaNo).Visible = False
        spdSheet.Columns(93).Visible = False
        spdSheet.Columns(95).Visible = False
        spdSheet.Columns(94).Visible = False
        spdSheet.Columns(98).Visible = False
        spdSheet.Columns(97).Visible = False
        spdSheet.Columns(96).Visible = False
        spdSheet.Columns(111).Visible = False
        spdSheet.Columns(112).Visible = False
        spdSheet.Columns(114).Visible = False

        ' ヘッダー固定
        spdSheet.FrozenColumnCount = 4

        ' Users cannot drag column widths or row heights.
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False

    End Sub

    ''' <summary>
    ''' コンボアイテム設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()

        ' ***** コンボボックスの値リスト作成 *****

    End Sub

    ''' <summary>
    ''' Functionキー制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        ' In Display status Save, Cancel and Close are enabled and View is off; in any other
        ' status only View and Close respond.
        If MyBase.FormDisplayStatus = DisplayStatus.Display Then

            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = True
            If MyBase.EditMode = EditModeType.NewDataAppend Then
                FuncDeleteEnabled = False
            Else
                FuncDeleteEnabled = False
            End If

            FuncViewEnabled = False
            FuncPrintEnabled = False
            FuncCancelEnabled = True
            FuncCloseEnabled = True

        Else

            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = False
            FuncDeleteEnabled = False

            FuncViewEnabled = True
            FuncPrintEnabled = False
            FuncCancelEnabled = False
            FuncCloseEnabled = True

        End If

    End Sub


    Private Sub MSE102_Shown(ByVal sender As Object,
                             ByVal e As System.EventArgs) Handles Me.Shown

        ' Focus is set here rather than in Form_Load because a control cannot take focus until the
        ' form is visible.
        rdb0.Focus()


    End Sub


    Private Sub dte_SyoriYmdStart_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles dte_SyoriYmdStart.EnterKeyDown
        ' This check and the one in dte_SyoriYmdEnd_EnterKeyDown are opposites, so only one of the
        ' two date fields starts the search at a time.
        If dte_SyoriYmdEnd.Visible = False Then
            If CallDisplay() Then
                ' When CallDisplay succeeds, the normal move to the next control is cancelled and
                ' focus jumps to the result list; when it fails, the usual Enter handling goes
                ' ahead.
                e.MoveCancel = True
                spdList.Focus()
            End If

        End If

    End Sub


    Private Sub dte_SyoriYmdEnd_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles dte_SyoriYmdEnd.EnterKeyDown
        If dte_SyoriYmdEnd.Visible Then
            If CallDisplay() Then
                e.MoveCancel = True
                spdList.Focus()
            End If
        End If

    End Sub


    Private Sub txt_Hinban_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles txt_Hinban.EnterKeyDown
        If CallDisplay() Then
            e.MoveCancel = True
            spdList.Focus()
        End If

    End Sub


    ''' <summary>
    ''' All three buttons share this handler, and CheckedChanged fires for both the button being
    ''' cleared and the one being set, so one click runs it twice; the second run decides the final
    ''' format.
    ''' </summary>
    Private Sub rdb0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb0.CheckedChanged, rdb1.CheckedChanged, rdb2.CheckedChanged
        If rdb0.Checked Or rdb2.Checked Then
            Call Me_SpreadCellVisible()
            ExLabel2.Text = "ItemC"
            ' For rdb0 or rdb2 the box takes up to 9 characters of digits and hyphens, aligned
            ' right; the other branch restores the 20-character alphanumeric, left-aligned format
            ' from SetControlFormat.
            Format.SetTextFormat(txt_Hinban, 9, Format.TextType.NumAndHyphen, False)
            txt_Hinban.ContentAlignment = ContentAlignment.MiddleRight
        Else
            Call Me_SpreadCellVisible()
            ExLabel2.Text = "品　番"
            Format.SetTextFormat(txt_Hinban, 20, Format.TextType.AlphaNumeric, False)
            txt_Hinban.ContentAlignment = ContentAlignment.MiddleLeft
        End If
    End Sub

    Private Sub rdbWhere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbWhere0.CheckedChanged, rdbWhere1.CheckedChanged
        ' rdbWhere0 shows only the start date and rdbWhere1 shows only the item-code box; the end
        ' date and its label stay hidden in both cases.
        If rdbWhere0.Checked Then
            ExLabel2.Visible = False
            txt_Hinban.Visible = False
            ExLabel5.Visible = True
            dte_SyoriYmdStart.Visible = True
            ExLabel12.Visible = False
            dte_SyoriYmdEnd.Visible = False
        Else
            ExLabel2.Visible = True
            txt_Hinban.Visible = True
            ExLabel5.Visible = False
            dte_SyoriYmdStart.Visible = False
            ExLabel12.Visible = False
            dte_SyoriYmdEnd.Visible = False

        End If


    End Sub


End Class
