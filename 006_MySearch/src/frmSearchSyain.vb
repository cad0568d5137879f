' Shows a grid of M_SYAIN code and name rows and lets the user pick one row or several, handing
' the picked values back through the inherited SearchValue, SearchName and related properties. On
' load the form sets up its function keys and grid, then runs a search at once, so the grid is
' already filled when the user first sees it. ProcessFind builds and runs the query and fills the
' grid row by row, with a progress bar and a cancel check. ProcessSelect reads the chosen rows.
' The IsMultiple parameter decides the mode throughout: "0" means single selection, where
' double-click or Enter picks the row and closes the form, and any other value needs the select
' key.
Imports MySqlDB.SqlDB
Imports FarPoint.Win.Spread
Imports System.Text

Public Class frmSearchSyain
    Inherits CommonForm.SearchForm

    ''' <summary>
    ''' Column indexes of the grid, with CODE as 0 and NAME as 1. Both filling and reading pass them
    ''' straight to Cells as the column argument, so reordering them changes which column holds
    ''' which value.
    ''' </summary>
    Public Enum SpdCol As Integer
        CODE        'コード
        NAME
    End Enum

#Region "抽象メソッド（オーバーライド必須）"

    '----------------------------------------------------
    ' 機能　　：初期表示用処理
    '----------------------------------------------------
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The order matters: the keys and grid are set up before the first search, and FindClick
        ' runs last so the rows it loads land in an already configured, empty grid.
        Try
            'Funcボタンの設定（表示文字, 使用可否）
            SetFuncKeyProperty()
            'コントロールの初期化
            InitializeControl()
            '未使用のキーの制御
            ChangeFuncKeyEnabled()
            'フォームの初期設定
            InitializeForm()
            '検索実行
            FindClick()
            '検索結果にフォーカスセット
            Me.Activate()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    '----------------------------------------------------
    ' 機能　　：Funcボタンの設定（表示文字, 使用可否）
    '----------------------------------------------------
    Protected Overrides Sub SetFuncKeyProperty()
        ' Only marks which function keys exist; whether they respond is set separately in
        ' ChangeFuncKeyEnabled, which runs after control setup.
        FuncSelectEnabled = True
        FuncFindVisible = True
        FuncCloseVisible = True
    End Sub

    '----------------------------------------------------
    ' 機能　　：コントロールの一括設定
    '----------------------------------------------------
    Protected Overrides Sub InitializeControl()
        ' コントロール表示設定
        SetControlFormat()
        ' スプレッド設定
        SetSpreadSheet()
        'コンボアイテムの設定
        SetComboItem()
    End Sub

    '----------------------------------------------------
    ' 機能　　：コントロール初期設定
    '----------------------------------------------------
    Protected Overrides Sub SetControlFormat()
    End Sub

    '----------------------------------------------------
    ' 機能　　：スプレッドの設定
    '----------------------------------------------------
    Protected Overrides Sub SetSpreadSheet()
        '行
        Me.spd_Ichiran_Sheet1.Rows.Count = 0
        '列と行のサイズ変更禁止
        Me.spd_Ichiran_Sheet1.Columns.Default.Resizable = False
        ' Starting at zero rows leaves the grid empty until ProcessFind sets RowCount from the
        ' query result; fixed sizes keep the row height of 25 that ProcessFind sets.
        Me.spd_Ichiran_Sheet1.Rows.Default.Resizable = False
    End Sub

    '----------------------------------------------------
    ' 機能　　：コンボアイテムの登録設定
    '----------------------------------------------------
    Protected Overrides Sub SetComboItem()
    End Sub

    '----------------------------------------------------
    ' 機能　　：未使用のキーの制御
    ' 機能説明：初期表示時の未使用キーの使用制御を行う。
    '----------------------------------------------------
    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' Set_ControlEnabled later switches these same three keys off and on again around each
        ' search.
        FuncSelectEnabled = True
        FuncFindEnabled = True
        FuncCloseEnabled = True
    End Sub

#End Region

#Region "イベント"

    '----------------------------------------------------
    ' 機能：DoubleClickEvent
    '  注：データグリッドのダブルクリック
    '----------------------------------------------------
    Private Sub spd_Ichiran_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spd_Ichiran.CellDoubleClick
        ' Double-click picks a row only in single mode; in multi mode it does nothing, so a range
        ' can be built without closing the form. The form closes only when ProcessSelect returns
        ' True, that is, when a row was active.
        Try
            'シングル選択
            If Param("IsMultiple").ToString() = "0" Then
                If ProcessSelect() Then
                    'フォームを閉じる
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    '----------------------------------------------------
    ' 機能：KeyDownEvent
    '  注：データグリッドでEnterキー押下
    '----------------------------------------------------
    Private Sub spd_Ichiran_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles spd_Ichiran.KeyDown
        Try
            ' Enter acts like double-click: in single mode it picks the active row and closes the
            ' form, and all other keys pass through untouched.
            If e.KeyCode = Keys.Enter Then
                'シングル選択
                If Param("IsMultiple").ToString() = "0" Then
                    If ProcessSelect() Then
                        'フォームを閉じる
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub


    '------------------------------------------------
    ' 選択処理（オーバーライド）
    '------------------------------------------------
    Protected Overrides Function SelectClick() As Boolean
        Try
            ' The result of ProcessSelect is passed straight back; if it throws, the message is
            ' shown and the Return True after the handler runs instead.
            Return ProcessSelect()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    '------------------------------------------------
    ' 検索処理
    '------------------------------------------------
    Protected Overrides Function FindClick() As Boolean
        Try
            ' ProcessFind returns False only when the user cancels while rows are loading; an
            ' empty result or an error still yields True. Clearing IsCansel here lets the next
            ' search run without stopping at once.
            If ProcessFind() = False Then
                Call MyMessage.MessageManager.NotFoundMsg()
                IsCansel = False
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    '----------------------------------------------------
    ' Close
    '----------------------------------------------------
    Protected Overrides Function CloseClick() As Boolean
        Try
            ' Answering Yes returns the value of ProcessClose, which is always True, and answering
            ' No returns False. An exception falls through to True.
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.YESNO1) = Windows.Forms.DialogResult.Yes Then
                Return ProcessClose()
            End If
            Return False
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#End Region

#Region "処理"

    '----------------------------------------------------
    ' 機能：選択処理
    ' 提供：派生クラス
    ' 機能説明：選択ボタン押下時の処理を行う。
    '           ※自動的に呼ばれる
    ' 注：
    '----------------------------------------------------
    Protected Overrides Function ProcessSelect() As Boolean

        ' datavalue holds codes and dataname holds names, in matching order. datavalue2 is never
        ' filled, so SearchValue2 receives an empty list.
        Dim datavalue As New ArrayList
        Dim datavalue2 As New ArrayList
        Dim dataname As New ArrayList

        'スプレッドからデータ取得
        With Me.spd_Ichiran_Sheet1

            'シングル選択
            If Param("IsMultiple").ToString() = "0" Then

                'アクティブ行のインデックスを取得（データ取得）
                If .ActiveRowIndex < 0 Then Return False
                'キー1
                datavalue.Add(.Cells(.ActiveRowIndex, SpdCol.CODE).Value)
                'キー2
                '----------
                '項目２設定
                '----------
                dataname.Add(.Cells(.ActiveRowIndex, SpdCol.NAME).Value)

                'マルチ選択
            Else

                'スプレッドから選択範囲取得（データ取得）
                Dim sel As FarPoint.Win.Spread.Model.CellRange() = .GetSelections()
                '選択範囲が存在しない場合、終了
                If sel.Count <= 0 Then Return False
                ' A range whose Row is below 0 is treated as covering all rows; otherwise the rows
                ' run from Row to Row + RowCount - 1, so Row 3 with RowCount 2 gives rows 3 and 4.
                ' Overlapping ranges add the same row more than once.
                For i As Integer = 0 To sel.Count - 1
                    '選択範囲の行
                    Dim firstRow As Integer = If(sel(i).Row < 0, 0, sel(i).Row)
                    Dim lastRow As Integer = If(sel(i).Row < 0, .RowCount - 1, sel(i).Row + sel(i).RowCount - 1)
                    For rowIndex As Integer = firstRow To lastRow
                        'キー1
                        datavalue.Add(.Cells(rowIndex, SpdCol.CODE).Value)
                        'キー2
                        dataname.Add(.Cells(rowIndex, SpdCol.NAME).Value)
                    Next
                Next
            End If

            '設定（遷移元にデータを渡すため）
            IsSelect = True
            ' These are written only when a selection exists; both early returns leave the
            ' previous values and IsSelect unchanged.
            SearchValue = datavalue
            SearchValue2 = datavalue2
            SearchName = dataname
            ' This is one entry in single mode and one per selected row in multi mode.
            SelectCount = datavalue.Count

            '後処理
            FixedStatus = FixedType.Fixed
        End With
        Return True
    End Function

    '----------------
    '機　能：フィルタ処理
    '----------------
    Protected Overrides Function ProcessFind() As Boolean
        Dim dtResult As DataTable
        Try
            'スプレッドの入力規制
            Set_ControlEnabled(False)

            ' The grid and keys are disabled and layout is suspended for the load; the Finally
            ' block undoes each step, including after a cancel or an error.
            Me.spd_Ichiran.SuspendLayout()

            'カーソルを操作中にする
            Me.Cursor = Cursors.WaitCursor

            'プログレスバー表示
            Show_ProgressBar(0, False)

            ' WHERE 1 = 1 lets every later filter begin with AND, and COALESCE counts rows whose
            ' deletion flag is NULL as not deleted.
            Dim sql As New StringBuilder
            sql.Append(" SELECT")
            sql.Append("      A.社員コード")
            sql.Append("     ,A.社員名称")
            sql.Append(" FROM")
            sql.Append("     M_SYAIN A")
            sql.Append(" WHERE 1 = 1")
            sql.Append(" AND   COALESCE(A.削除区分,0) = " & 0)            '未削除データ

            '独自条件をSQL文に追加
            If Me.Param("Condition").ToString().Length > 0 Then
                ' The caller's Condition string is appended as it stands, as one more AND clause;
                ' an empty string adds nothing.
                sql.Append(" AND " & Me.Param("Condition").ToString())
            End If

            sql.Append(" ORDER BY")
            sql.Append("     社員コード")

            'SQLの実行（データ取得）
            dtResult = MySqlDB.SqlDB.SqlSelect(sql.ToString)

            'スプレッドシートにデータ表示
            With Me.spd_Ichiran_Sheet1
                .SetActiveCell(0, 0)

                'スプレッドシート行数分繰り返し
                .RowCount = dtResult.Rows.Count
                ' RowCount is set to the result size before the loop, so each Cells(i, ...) write
                ' lands on an existing row. With zero rows the grid is simply emptied, and both
                ' the loop and the second progress call are skipped.
                If dtResult.Rows.Count > 0 Then
                    Show_ProgressBar(dtResult.Rows.Count, True)
                    For i As Integer = 0 To dtResult.Rows.Count - 1
                        'キャンセルボタン押下時
                        If Me.IsCansel Then
                            ' On cancel the partly filled grid is cleared and False is returned;
                            ' the Finally block still restores the controls.
                            .RowCount = 0
                            Return False
                        End If

                        'スプレッドシート行の高さ設定
                        .Rows(i).Height = 25

                        'コード
                        .Cells(i, SpdCol.CODE).Text = dtResult(i)("社員コード").ToString

                        '社員名称
                        .Cells(i, SpdCol.NAME).Text = MyUtility.clsUtil.nz(dtResult(i)("社員名称"), "").ToString

                        'プログレスバー更新
                        Update_ProgressBar(1)
                    Next
                End If
            End With
        Catch ex As Exception
            ' Errors are only reported here; execution continues to the final Return True.
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
            'プログレスバーの非表示
            Hide_ProgressBar()

            'カーソルを戻す
            Me.Cursor = Cursors.Default

            'スプレッドの入力規制
            Set_ControlEnabled(True)

            Me.spd_Ichiran.ResumeLayout()

            'スプレッドにフォーカスセット
            Me.spd_Ichiran.Focus()
            ' Focus and the active cell are reset whether or not any rows were loaded.
            Me.spd_Ichiran_Sheet1.SetActiveCell(0, 0)
        End Try
        Return True
    End Function

    '----------
    'クローズ処理
    '----------
    Protected Overrides Function ProcessClose() As Boolean
        ' Nothing is released here, and closing is always allowed.
        Return True
    End Function

    '----------------------------------------------------
    ' 機能　　：コントロールの使用可否制御
    ' 機能説明：
    '----------------------------------------------------
    Private Sub Set_ControlEnabled(ByVal bEnabled As Boolean)

        'スプレッドの入力可否
        spd_Ichiran.Enabled = bEnabled

        'ファンクションキーの使用可否
        FuncSelectEnabled = bEnabled
        ' Keeps the grid and all three function keys in step, so no key can start a select, search
        ' or close while a search is running.
        FuncFindEnabled = bEnabled
        FuncCloseEnabled = bEnabled

    End Sub

#End Region

End Class
