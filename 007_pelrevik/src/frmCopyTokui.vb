' A dialog for picking the customer code to copy from. A code is typed or chosen through the
' search dialog, then looked up in the customer master to show its name. The Copy button looks the
' code up again and closes with OK only when a name was found, leaving the code in CopyCode for
' the caller. Otherwise the caller sees Cancel.
Imports MyInfo.InfoManager
Imports MyUtility.OraDB
Imports MyUtility.ExcelCtrl
Imports MySearch.SearchManager
Imports MyUtility.OraReader
Imports MyMessage.MessageManager
Imports FormLauncher.Launcher

Public Class frmCopyTokui
    ''' <summary>
    ''' Set only when Copy succeeds, so it is Nothing after Cancel or a failed check.
    ''' </summary>
    Private _copyCode As String

#Region "プロパティ"
    ''' <summary>
    ''' 複写コード（得意先コード）
    ''' </summary>
    Public ReadOnly Property CopyCode() As String
        Get
            Return Me._copyCode
        End Get
    End Property
#End Region

#Region "イベント"
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' フォーム関連処理
    '------------------------------------------------------------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' フォームKeyDownイベント
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F3
                'F3:複写
                With btnCopy
                    ' The handlers are called with Nothing because they never read sender or e.
                    ' The Visible and Enabled check keeps a function key from doing what the
                    ' hidden or disabled button could not.
                    If .Visible AndAlso .Enabled Then btnCopy_Click(Nothing, Nothing)
                End With

            Case Keys.F9
                'F9:戻る
                With btnClose
                    If .Visible AndAlso .Enabled Then btnClose_Click(Nothing, Nothing)
                End With

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' フォームLoadイベント
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'カラー設定情報
            Me.ColorInfo = FormLauncher.Launcher.ColorInfo

            InitializeForm()
        Catch ex As Exception
            ExceptionMsg(ex)
        End Try

        ' Runs even when InitializeForm throws, because it sits outside the Try.
        Me.Clear()

        'テキストボックスフォーマット設定
        CommonControl.Format.SetTextFormat(txt_CODE, 5, CommonControl.Format.TextType.CODE, True)
        Me.txt_CODE.ContentAlignment = ContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' 表示情報クリア
    ''' </summary>
    Private Sub Clear()

        Me.lbl_NAME.InValue = String.Empty

    End Sub

    ''' <summary>
    ''' ボタン押下処理（戻る）
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' ボタン押下処理（複写）
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        ' Look the current code up again so the name matches what is in the code box now.
        Call txt_CODE_EnterKeyDown(Nothing)

        'チェック
        If Me.lbl_NAME.OutValue.Length = 0 Then
            'コード未入力
            ErrorMsg("コードが未登録です。")
            ' The name is blank only when the last lookup found no master row, because Clear runs
            ' before every lookup.
            Me.txt_CODE.Focus()
            Exit Sub
        End If

        '複写コード取得
        Me._copyCode = Me.txt_CODE.Text

        'OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' コード入力部 - Enter押下処理
    ''' </summary>
    Private Sub txt_CODE_EnterKeyDown(ByVal e As CommonControl.CustomKeyEventArgs) Handles txt_CODE.EnterKeyDown

        ' Blanking the name first stops a stale name from a previous code surviving a failed
        ' lookup, which the Copy check depends on.
        Call Clear()
        Dim DT As DataTable
        Dim LWhere As New List(Of String)

        ' Quotes are doubled so the code can sit inside a quoted SQL literal, for example A'1
        ' becomes A''1.
        LWhere.Add("得意先コード = '" & Replace(CStr(txt_CODE.OutValue), "'", "''") & "'")
        DT = MySqlDB.SqlGet.得意先マスタ(LWhere, Nothing)
        If DT.Rows.Count > 0 Then
            ' Only the first matching row is used.
            lbl_NAME.InValue = DT.Rows(0).Item("得意先名").ToString
        End If

    End Sub

    ''' <summary>
    ''' 得意先検索ボタン押下処理
    ''' </summary>
    Private Sub btnSearch_Tokui_Click(sender As Object, e As EventArgs) Handles btnSearch_Tokui.Click
        Dim sForm As New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchTokui)

        ' Blank category and condition with single selection make the search list all customers
        ' and return one code.
        sForm.ParamCategory = String.Empty
        sForm.ParamIsMultiple = False
        sForm.ParamCondition = String.Empty
        sForm.ShowForm(Nothing)

        'メニューにフォーカスを戻す
        Me.Activate()

        If sForm.IsSelect Then
            ' The chosen code is looked up at once so its name shows without pressing Enter.
            Me.txt_CODE.InValue = sForm.ReturnValue(0).ToString
            Me.txt_CODE_EnterKeyDown(Nothing)
        Else
            Me.txt_CODE.Focus()
        End If
    End Sub
#End Region

End Class
