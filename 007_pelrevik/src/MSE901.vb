' Lets the user view and edit the size master table M_SIZE in a four-column spreadsheet grid,
' spdSheet, hosted in the spdList control. ProcessCancel loads the grid: it empties the grid and
' calls the base-form member CallDisplay, while ProcessDisplay fills the grid from SqlGet.サイズマスタ
' sorted by サイズコード. Saving runs in this order: IsSavable checks every row, the user confirms,
' ProcessSave replaces the table's contents with the grid's non-blank rows, and ProcessCancel
' reloads the grid. The grid is the only working copy of the data between a load and a save.
' Delete, print and page moves are overrides that return True without doing anything.
Imports MyUtility
Imports MyInfo
Imports MyMessage
Imports MySqlDB
Imports CommonForm

''' <summary>
''' Supplies the hook methods the base form calls through Overrides. The function keys, the
''' confirmation dialogs and the exception handling all go through base-form properties and
''' MessageManager.
''' </summary>
Public Class MSE901

    'Listの列
    Enum SpdCol
        ''' <summary>
        ''' These values are the column indexes in the grid. ProcessDisplay uses them to write
        ''' cells, and IsSavable and ProcessSave use them to read cells back, so any change to the
        ''' grid's column order must be made here as well.
        ''' </summary>
        CODE = 0                'コード
        ASOTONAME = 1           'アソート用サイズ名称
        NEFUDANAME = 2          '値札用サイズ名称
        NARABIJUN = 3           '並び順
    End Enum
    'Listの初期行数
    Const DEFAULT_ROWS As Integer = 30

#Region "FORMイベント"

    ''' <summary>
    ''' The order of these calls matters. Visibility is set before enabling, and the grid holds data
    ''' from ProcessCancel before the keys are enabled. Any exception is shown through
    ''' MessageManager.ExceptionMsg, and the form still opens.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            'ファンクションキープロパティ設定
            SetFuncKeyProperty()

            'コントロール初期化処理
            InitializeControl()

            '画面クリア処理
            ProcessCancel()

            'ファンクションキーEnable設定
            ChangeFuncKeyEnabled()

            'ボディ部の基本処理
            MyBase.InitializeForm()

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load, so the grid already holds the rows that ProcessCancel loaded. The color is
    ''' applied to the row that is active at that moment, and only then does the cursor move to the
    ''' top-left cell.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '-- 初期選択行の色は、黄色とする。
        Me.spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = ColorInfo.InputFocusColor
        '-- spreadシートの初期表示フォーカス
        spdSheet.SetActiveCell(0, 0)
        ' The focus goes to the hosting control spdList, not to the sheet object, so that typing
        ' starts in cell (0,0).
        spdList.Focus()
    End Sub

#End Region

#Region "コントロール初期化処理"
    ''' <summary>
    ''' Every key is made visible here. Whether a key can be pressed is decided separately in
    ''' ChangeFuncKeyEnabled.
    ''' </summary>
    Protected Overrides Sub SetFuncKeyProperty()
        Me.FuncBackVisible = True
        Me.FuncNextVisible = True
        Me.FuncSaveVisible = True
        Me.FuncDeleteVisible = True
        Me.FuncViewVisible = True
        Me.FuncPrintVisible = True
        Me.FuncCancelVisible = True
        Me.FuncCloseVisible = True
    End Sub

    ''' <summary>
    ''' コントロールの初期設定
    ''' </summary>
    Protected Overrides Sub InitializeControl()
        '-- コントロール表示設定
        SetControlFormat()
        '-- SpreadSheet初期設定
        SetSpreadSheet()
        '-- COMBO選択値初期設定
        SetComboItem()
    End Sub

    ''' <summary>
    ''' コントロールの初期設定
    ''' </summary>
    Protected Overrides Sub SetControlFormat()
    End Sub

    ''' <summary>
    ''' SpreadSheet初期設定
    ''' </summary>
    Protected Overrides Sub SetSpreadSheet()
    End Sub
    ''' <summary>
    ''' SetControlFormat, SetSpreadSheet and SetComboItem are empty overrides, so InitializeControl
    ''' currently changes nothing on the form.
    ''' </summary>
    Protected Overrides Sub SetComboItem()
    End Sub
    ''' <summary>
    ''' 各ファンクションキー選択可否設定
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        '-- ファンクション制御
        If Me.FormDisplayStatus = CommonForm.BaseForm.DisplayStatus.Display Then
            '○ 登録制御
            Me.FuncBackEnabled = False
            ' Both branches of the FormDisplayStatus test set the same state: only Save, Cancel
            ' and Close are enabled. Back, Next, Delete, View and Print stay disabled in either
            ' status.
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True

        Else
            '○ 更新制御
            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shared by two buttons. It inserts one empty row directly below the active row and then puts
    ''' the cursor on that row's CODE column. For example, with row 4 active, the new row becomes
    ''' row 5 and the cursor lands on (5, 0). The new row stays blank in the database until it is
    ''' saved.
    ''' </summary>
    Private Sub btnAddRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_AddRow.Click, ExCustomButton1.Click
        '行追加を行う
        Me.spdSheet.AddRows(Me.spdSheet.ActiveRowIndex + 1, 1)

        '追加した行の先頭にフォーカスを設定
        spdSheet.SetActiveCell(Me.spdSheet.ActiveRowIndex + 1, 0)
        spdList.Focus()       'アクティブにする
    End Sub

    ''' <summary>
    ''' The RowCount test stops the last remaining row from being removed, so the grid never becomes
    ''' empty. Only the grid changes here. The removed row disappears from M_SIZE on the next save,
    ''' because ProcessSave rewrites the whole table.
    ''' </summary>
    Private Sub btnDeleteRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_DeleteRow.Click
        '行削除処理を行う、1行目は削除しない
        If spdSheet.RowCount > 1 Then
            Me.spdSheet.Rows(spdSheet.ActiveRowIndex).Remove()
        End If

        spdList.Focus()       'アクティブにする
    End Sub

#End Region

#Region "ボディクリック処理"
    ''' ***************************************************************************
    ''' <summary>
    ''' 前ページボタンクリック時処理.
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function BackPageClick() As Boolean

        Try
            '前ページ処理
            If Not Me.ProcessMovePage(BaseForm.PageMoveType.BackPage) Then
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True

    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 次ページボタンクリック時処理.
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function NextPageClick() As Boolean

        Try
            '次ページ処理
            If Not Me.ProcessMovePage(BaseForm.PageMoveType.NextPage) Then
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 登録処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function SaveClick() As Boolean

        Try
            Dim result As DialogResult

            '入力データのチェック処理
            If (Not IsSavable()) Then
                Return False
            End If

            result = MessageManager.ComfirmeMsg(MessageManager.MsgType.Save)

            'はい：登録処理実行
            If result = DialogResult.Yes Then
                '登録処理実施
                If Not Me.ProcessSave() Then Return False
                ' The grid is reloaded once the save has gone through.
                Call Me.ProcessCancel()
            Else
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function DeleteClick() As Boolean

        Try
            Dim result As DialogResult

            '削除ができる状態かチェック
            If (Not Me.IsDeletable()) Then
                Return False
            End If

            '処理実施確認
            result = MessageManager.ComfirmeMsg(MessageManager.MsgType.Delete)

            'はい：削除処理実行
            If result = DialogResult.Yes Then
                'DB登録処理実行
                '画面消去処理実施
                If Not Me.ProcessDelete() Then
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function PrintClick() As Boolean

        Try
            '印刷可能かチェック
            If Not Me.IsPrintable() Then
                Return False
            End If

            '****************************************************************
            ' ボディ部処理
            '****************************************************************
            Me.Activate()

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' キャンセル処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function CancelClick() As Boolean

        Try

            Dim result As DialogResult

            ' Unlike the other confirmations here, this one passes Button2 as the default button.
            ' On Yes, ProcessCancel reloads from the database, and any unsaved grid edits are
            ' lost.
            result = MessageManager.ComfirmeMsg(MessageManager.MsgType.Undo, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                Return Me.ProcessCancel()
            Else
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 終了ボタンクリック処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function CloseClick() As Boolean

        Try
            '-- 終了確認
            Dim result As DialogResult
            ' On Yes, ProcessClose only activates the main menu form. Nothing in this class closes
            ' or hides this form.
            result = MessageManager.ComfirmeMsg(MessageManager.MsgType.Exit)

            'はい：前画面へ
            If result = DialogResult.Yes Then
                Return Me.ProcessClose()
            Else
                Return False
            End If

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function


    ''' ***************************************************************************
    ''' <summary>
    ''' 検索ボタンクリック時処理.
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function Display() As Boolean

        Try

            '検索可能かチェック
            If Not Me.IsDisplay() Then
                Return False
            End If

            '検索処理
            Return Me.ProcessDisplay()

        Catch ex As Exception
            Call MessageManager.ExceptionMsg(ex)
        End Try

        Return True
    End Function

#End Region

#Region "入力チェック処理"

    ''' *****************************************************************************
    ''' <summary>
    ''' 検索可能なチェック処理
    ''' </summary>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    ''' *****************************************************************************
    Protected Overrides Function IsDisplay() As Boolean

        Return True

    End Function

    ''' *****************************************************************************
    ''' <summary>
    ''' 登録時の入力チェック処理
    ''' </summary>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    ''' *****************************************************************************
    Protected Overrides Function IsSavable() As Boolean

        ' Holds the codes of earlier non-blank rows. Codes are compared as the cell's Text
        ' strings, not as numbers.
        Dim dupCheck As New List(Of String)

        '# 項目チェック
        SetFocus(Me.spdList, SpdCol.CODE, 0)

        'Listの全行チェック
        For Index As Integer = 0 To spdSheet.RowCount - 1
            'タグ、文字列、文字列をセット
            Dim code As String
            Dim asortName As String
            Dim nefudaName As String
            Dim narabijun As Integer

            code = spdSheet.Cells(Index, SpdCol.CODE).Text                                    'コード
            asortName = spdSheet.Cells(Index, SpdCol.ASOTONAME).Text                          'アソート用サイズ名称
            nefudaName = spdSheet.Cells(Index, SpdCol.NEFUDANAME).Text                        '値札用サイズ名称
            narabijun = CInt(MyUtility.clsUtil.nz(spdSheet.Cells(Index, SpdCol.NARABIJUN).Text, 0)) '並び順

            ' A row counts as blank only when CODE, ASOTONAME and NEFUDANAME are all empty, and a
            ' value in NARABIJUN alone does not change this. ProcessSave skips rows by the same
            ' rule, so the rows validated here are exactly the rows that get inserted.
            If code.Length = 0 And asortName.Length = 0 And nefudaName.Length = 0 Then
                Continue For
            End If

            ' A code requires both names, and either name requires a code. For example, a row with
            ' CODE "5", ASOTONAME "S" and an empty NEFUDANAME fails at the NEFUDANAME message,
            ' with the cursor on (row, NEFUDANAME).
            If code.Length > 0 Then
                '-- アソートサイズ名称、値札サイズ名称
                If asortName.Length = 0 Then
                    MessageManager.ErrorMsg("アソートサイズ名称が入力されていません。")
                    Me.spdSheet.SetActiveCell(Index, SpdCol.ASOTONAME)
                    Return False
                End If
                If nefudaName.Length = 0 Then
                    MessageManager.ErrorMsg("値札サイズ名称が入力されていません。")
                    Me.spdSheet.SetActiveCell(Index, SpdCol.NEFUDANAME)
                    Return False
                End If
            End If

            If asortName.Length > 0 Then
                If code.Length = 0 Then
                    MessageManager.ErrorMsg("サイズコードが入力されていません。")
                    Me.spdSheet.SetActiveCell(Index, SpdCol.CODE)
                    Return False
                End If
            End If

            If nefudaName.Length > 0 Then
                If code.Length = 0 Then
                    MessageManager.ErrorMsg("サイズコードが入力されていません。")
                    Me.spdSheet.SetActiveCell(Index, SpdCol.CODE)
                    Return False
                End If
            End If

            ' The limit of 20 is tested against the value from Str.GetByteCount, not
            ' String.Length. Each name column is checked on its own.
            If Str.GetByteCount(asortName) > 20 Then
                MessageManager.ErrorMsg("アソートサイズ名称の入力文字数が制限を超えています。")
                Me.spdSheet.SetActiveCell(Index, SpdCol.ASOTONAME)
                Return False
            End If
            If Str.GetByteCount(nefudaName) > 20 Then
                MessageManager.ErrorMsg("値札サイズ名称の入力文字数が制限を超えています。")
                Me.spdSheet.SetActiveCell(Index, SpdCol.NEFUDANAME)
                Return False
            End If

            ' The duplicate test runs last for each row, so it is reached only by rows that passed
            ' every other check. For example, with codes 1, 2 and 1 in rows 0, 1 and 2, the error
            ' is raised at row 2, with the cursor on its CODE cell.
            If (dupCheck.Contains(code)) Then
                MessageManager.ErrorMsg("サイズコードが重複しています。")
                Me.spdSheet.SetActiveCell(Index, SpdCol.CODE)
                Return False
            End If
            dupCheck.Add(code)
        Next

        Return True
    End Function

    ''' *****************************************************************************
    ''' <summary>
    ''' 削除可能かチェック処理
    ''' </summary>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    ''' *****************************************************************************
    Protected Overrides Function IsDeletable() As Boolean

        Return True

    End Function

    ''' *****************************************************************************
    ''' <summary>
    ''' 印刷可能かチェック処理
    ''' </summary>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    ''' *****************************************************************************
    Protected Overrides Function IsPrintable() As Boolean

        Return True

    End Function

#End Region

#Region "明細画面クリック処理"

    ''' ***************************************************************************
    ''' <summary>
    ''' 検索処理
    ''' </summary>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessDisplay() As Boolean

        'Listの行数を初期化する
        spdSheet.RowCount = 20

        ' The row count of 20 set above is always replaced below, either by DEFAULT_ROWS or by the
        ' number of rows returned.
        Dim dt As DataTable

        ' searchValue stays empty, so no condition is passed and the whole master is requested.
        ' The only sort key is サイズコード.
        Dim searchValue As List(Of String) = New List(Of String)                                 '検索画面からの検索条件入力格納リスト、
        Dim orderList As List(Of String) = New List(Of String)                                   'order by 指定

        'order by
        orderList.Add("サイズコード")
        'マスター検索
        dt = SqlGet.サイズマスタ(searchValue, orderList)

        '検索結果が0件の時
        If (dt.Rows.Count = 0) Then
            'サイズマスターリスト初期セット
            spdSheet.RowCount = DEFAULT_ROWS
            ' When nothing is found, the grid gets DEFAULT_ROWS blank rows for new entries, and
            ' the method returns before layout is suspended.
            Me.SetFocus(Me.spdList, SpdCol.CODE, 0)   'コードにフォーカス
            Return True
        End If

        '描画抑止+++++++++++++++++++++++++++++++++++
        spdList.SuspendLayout()                     '+
        '++++++++++++++++++++++++++++++++++++++++++++

        Dim ss As FarPoint.Win.Spread.SheetView = spdSheet
        ' The row count becomes the larger of the result count and DEFAULT_ROWS. For example, 12
        ' results give 30 rows, 18 of them blank, while 45 results give exactly 45 rows with no
        ' blank rows, so the user must add rows with the add-row button.
        If dt.Rows.Count > DEFAULT_ROWS Then
            ss.RowCount = dt.Rows.Count
        Else
            ss.RowCount = DEFAULT_ROWS                      'Listの初期行数セットを行う
        End If

        'Listに検索結果を描画
        For index As Integer = 0 To dt.Rows.Count - 1

            ' CODE and NARABIJUN are written as Integer values and the names as strings. IsSavable
            ' and ProcessSave later read all four back through the cells' Text property.
            ss.Cells(index, SpdCol.CODE).Value = CInt(MyUtility.clsUtil.nz(dt.Rows(index)("サイズコード"), 0))
            ss.Cells(index, SpdCol.ASOTONAME).Value = MyUtility.clsUtil.nz(dt.Rows(index)("アソート用サイズ名称"), "").ToString()
            ss.Cells(index, SpdCol.NEFUDANAME).Value = MyUtility.clsUtil.nz(dt.Rows(index)("値札用サイズ名称"), "").ToString()
            ss.Cells(index, SpdCol.NARABIJUN).Value = CInt(MyUtility.clsUtil.nz(dt.Rows(index)("並び順"), 0))

        Next

        '描画開始+++++++++++++++++++++++++++++++++
        ss.SetActiveCell(0, 0)
        ' Clearing ss releases only this local reference. The sheet it pointed to is still
        ' spdSheet.
        ss = Nothing
        spdList.ResumeLayout()                   '+
        '++++++++++++++++++++++++++++++++++++++++++++

        'フォーカス移動 ※最初にフォーカスを取得するコントロールを指定する。
        Me.SetFocus(Me.spdList, SpdCol.CODE, 0)   'コードにフォーカス

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' ページ遷移処理
    ''' </summary>
    ''' <returns>チェック結果</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessMovePage(ByVal move As BaseForm.PageMoveType) As Boolean

        Return True

    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 登録処理
    ''' </summary>
    ''' <returns>登録データがある場合True、その他はFalse</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessSave() As Boolean

        ' All statements are queued on one command object: first a DELETE of every row in M_SIZE,
        ' then one INSERT for each non-blank grid row. A single Execute call runs them, so after
        ' success the table holds exactly what the grid held.
        Dim MainSql As SqlserCommand = SqlDB.GetCommand()                            'メインのクエリーです。
        MainSql.AddQuery("DELETE FROM M_SIZE")

        'Spreadの全行分実行する
        For index As Integer = 0 To spdSheet.RowCount - 1

            Dim code As String
            Dim asortName As String
            Dim nefudaName As String
            Dim narabijun As Integer

            code = spdSheet.Cells(index, SpdCol.CODE).Text                                    'コード
            asortName = spdSheet.Cells(index, SpdCol.ASOTONAME).Text                          'アソート用サイズ名称
            nefudaName = spdSheet.Cells(index, SpdCol.NEFUDANAME).Text                        '値札用サイズ名称
            narabijun = CInt(MyUtility.clsUtil.nz(spdSheet.Cells(index, SpdCol.NARABIJUN).Text, 0)) '並び順

            'コード、アソート用サイズ名称、値札用サイズ名称の全てが空の時はコミットしない
            If code.Length = 0 And asortName.Length = 0 And nefudaName.Length = 0 Then
                Continue For
            End If

            'Sql文
            Dim sbInsertSizeSql As New System.Text.StringBuilder

            sbInsertSizeSql.Append(" INSERT INTO M_SIZE (")
            sbInsertSizeSql.Append("    削除区分")
            sbInsertSizeSql.Append("  , 更新端末")
            sbInsertSizeSql.Append("  , 更新日時")
            sbInsertSizeSql.Append("  , サイズコード")
            sbInsertSizeSql.Append("  , アソート用サイズ名称")
            sbInsertSizeSql.Append("  , 値札用サイズ名称")
            sbInsertSizeSql.Append("  , 並び順")
            sbInsertSizeSql.Append(" ) VALUES (")
            ' 削除区分 is always inserted as 0. 更新端末 takes UserInfo.SvMyName. 更新日時 is the current time
            ' formatted as a 14-digit yyyyMMddHHmmss string. All inserted rows get the time at
            ' which their own statement was built.
            sbInsertSizeSql.Append("   " & (0).ToString())
            sbInsertSizeSql.Append(" ,'" & Str.IwantDbString(UserInfo.SvMyName) & "'")
            sbInsertSizeSql.Append(" ,'" & Now.ToString("yyyyMMddHHmmss") & "'")
            ' The code text and narabijun are appended without quotes, as numeric literals. Both
            ' names are quoted after passing through Str.IwantDbString.
            sbInsertSizeSql.Append(" ," & code)
            sbInsertSizeSql.Append(" ,'" & Str.IwantDbString(asortName) & "'")
            sbInsertSizeSql.Append(" ,'" & Str.IwantDbString(nefudaName) & "'")
            sbInsertSizeSql.Append(" ," & narabijun.ToString())
            sbInsertSizeSql.Append(" )")

            MainSql.AddQuery(sbInsertSizeSql.ToString())
        Next

        ' Only the SqlLock status is handled as a failure here. It shows the lock message and
        ' returns False, so SaveClick skips the reload. Any other status goes on to the success
        ' message.
        If MainSql.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MessageManager.LockMsg()
            Return False
        End If

        ' This message announces the reload, but the reload itself happens in SaveClick, which
        ' calls ProcessCancel after this returns True.
        MessageManager.CustomMsg("登録しました。" & Environment.NewLine & "再読込みします。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessDelete() As Boolean


        Return True

    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 特に処理なし
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessPrint() As Boolean

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' clearボタンクリック時処理.
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessCancel() As Boolean

        ' SpreadSheetのデータをクリアする
        Me.spdList.ActiveSheet.RowCount = 0

        ' The rows are emptied before CallDisplay, so no stale rows remain if the reload fills
        ' fewer rows. This method is used by Form_Load, by CancelClick and after a successful
        ' save, so any change here affects all three.
        Me.CallDisplay()

        Me.spdList.ActiveSheet.SetActiveCell(0, 0)

        '-- 初期選択行の色は、黄色とする。
        Me.spdSheet.Rows.Get(spdSheet.ActiveRowIndex).BackColor = ColorInfo.InputFocusColor

        ' The highlight above is applied to whichever row is active after SetActiveCell(0, 0), and
        ' then the grid takes the keyboard focus.
        Me.spdList.Focus()       'アクティブにする

        Return True
    End Function

    ''' ***************************************************************************
    ''' <summary>
    ''' 閉じる処理
    ''' </summary>
    ''' <returns>終了コード</returns>
    ''' <remarks></remarks>
    ''' ***************************************************************************
    Protected Overrides Function ProcessClose() As Boolean
        'メインメニューを開く
        My.Forms.frmMainMenu.Activate()

        ' Activates the main menu through its My.Forms default instance and reports success. This
        ' form itself is not closed here.
        Return True

    End Function
#End Region

End Class
