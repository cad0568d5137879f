''' <summary>
''' Maintains an employee list in a spreadsheet grid, where each row holds a code, name, login ID,
''' password, menu type and delete flag read from M_SYAIN. Loading goes through ProcessCancel and
''' ProcessDisplay, which pad the sheet to at least DEFAULT_ROWS and then reapply the cell types for
''' the password column (index 3) and the menu-code column (index 4). SetSpreadSheet must run before
''' any load, because it sets _MenuCodeMaxValue, the upper bound that Me_SpreadCodeLength gives
''' every menu-code cell. Saving first checks the rows in IsSavable, then truncates M_SYAIN and
''' inserts every non-blank row again in one command batch. Menu codes are shown as small numbers
''' and stored offset by 40400000.
''' </summary>
Public Class MSE994
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' Minimum number of rows the sheet shows, so blank rows stay available for new entries; rows
    ''' that are still blank are skipped by IsSavable and ProcessSave.
    ''' </summary>
    Private Const DEFAULT_ROWS As Integer = 25

    ''' <summary>
    ''' Parallel lists for combo cells: the entry at each index of a value list is the item data for
    ''' the text at the same index of its name list.
    ''' </summary>
    Private valueList As New List(Of String)
    Private nameList As New List(Of String)
    ''' <summary>
    ''' Delete-flag combo pairs, filled in Me_SpreadComboValue with the two allowed values 0 and 9.
    ''' </summary>
    Private valueList2 As New List(Of String)
    Private nameList2 As New List(Of String)
    ''' <summary>
    ''' Menu-type combo pairs, built from the active M_MEISYO rows of category 404 and ordered by
    ''' 区分コード.
    ''' </summary>
    Private valueList3 As New List(Of String)
    Private nameList3 As New List(Of String)
    ''' <summary>
    ''' Largest menu code a cell in column 4 accepts. It is derived from the コード桁数 setting and stays
    ''' 0 when that setting is missing or not between 1 and 5, so only 0 can then be entered.
    ''' </summary>
    Private _MenuCodeMaxValue As Integer

    ''' <summary>
    ''' Column indexes of spdSheet. Several methods use the bare numbers 3, 4, 7, 9 and 10, which
    ''' must stay in step with these values.
    ''' </summary>
    Public Enum SpdCol
        CODE = 0                'コード
        NAME = 1                '社員名称
        LOGIN_ID = 2            'ログインID
        LOGIN_PASS = 3          'パスワード
        MENU_CODE = 4           'メニュー種類
        MENU_BTN = 5            'メニュー種類ボタン
        MENU_NAME = 6           'メニュー名称
        DEL_KBN = 7
        DEL_NAME = 8            '有効名称
        KOSHIN_PCNAME = 9
        KOSHIN_DATETIME = 10
    End Enum

#Region "フォームイベント"

    ''' <summary>
    ''' The order is significant. InitializeControl sets the menu-code limit before ProcessCancel
    ''' loads the data, and the button states are set only after the load. An exception is shown as
    ''' a message instead of being thrown, so the form still opens.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' ファンクションキーの設定
            SetFuncKeyProperty()

            ' コントロールの初期化
            InitializeControl()

            ' 共通ロジック呼出
            ProcessCancel()

            ' ファンクションキーのEnable設定
            ChangeFuncKeyEnabled()

            ' 初期表示処理
            Me.InitializeForm()

            ' Applied again after InitializeForm so that every row ends up with the masked
            ' password cell and the bounded menu-code cell. With zero rows the range 0 to -1 is
            ' empty and nothing changes.
            Me_SpreadPassWord()
            Me_SpreadCodeLength(0, spdSheet.RowCount - 1)

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try


    End Sub

    ''' <summary>
    ''' The active row is coloured before the active cell moves to (0,0), so the colour lands on
    ''' whichever row was active when the form was shown.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '初期表示行の背景色を設定
        spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = Me.ColorInfo.InputFocusColor
        spdSheet.SetActiveCell(0, 0)
        spdList.Focus()
    End Sub

    ''' <summary>
    ''' ファンクションキーの設定
    ''' </summary>
    ''' <remarks>自フォームの設定によって、各キーの有効、無効を設定する</remarks>
    Protected Overrides Sub SetFuncKeyProperty()
        ' All eight function keys are made visible here; whether each one is enabled is decided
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
    ''' コントロールの初期化設定
    ''' </summary>
    ''' <remarks>コンボボックス、日付をクリアする</remarks>
    Protected Overrides Sub InitializeControl()
        ' コントロールの書式を設定する
        SetControlFormat()

        ' スプレッドを設定する
        SetSpreadSheet()

        ' コンボボックスアイテムを設定する
        SetComboItem()

    End Sub

    ''' <summary>
    ''' コントロールの書式設定
    ''' </summary>
    ''' <remarks>コンボボックスなどの特殊コントロールを設定する</remarks>
    Protected Overrides Sub SetControlFormat()

    End Sub

    ''' <summary>
    ''' スプレッドの設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()
        ' Reads the code-digit count for category 404 from 名称設定マスタ and turns it into
        ' _MenuCodeMaxValue. It then gives the rows that exist at this point a whole-number cell
        ' type limited to that range. Rows added later get the same limit from
        ' Me_SpreadCodeLength.
        Dim tmpdt As DataTable
        Dim whereColumnNames As New List(Of String)
        Dim whereColumnValues As New List(Of String)

        'メニューコードの初期化
        whereColumnNames.Clear()
        whereColumnValues.Clear()
        Me._MenuCodeMaxValue = 0
        ' The condition goes in as a ready-made expression string, and the list of column names
        ' stays empty.
        whereColumnValues.Add("区分ＩＤ = " & 404L)

        tmpdt = MySqlDB.SqlGet.名称設定マスタ(whereColumnValues, whereColumnNames)

        ' If no setting row is found, _MenuCodeMaxValue keeps the 0 it was given above.
        If tmpdt.Rows.Count = 0 Then
        Else
            ' Worked example: コード桁数 3 gives 3 - 1 = 2, which selects 999. A value of 0, null, or
            ' more than 5 matches no case and leaves the limit at 0.
            Select Case CType(MyUtility.clsUtil.nz(tmpdt.Rows(0)("コード桁数"), 0), Integer) - 1
                Case 0
                    Me._MenuCodeMaxValue = 9
                Case 1
                    Me._MenuCodeMaxValue = 99
                Case 2
                    Me._MenuCodeMaxValue = 999
                Case 3
                    Me._MenuCodeMaxValue = 9999
                Case 4
                    Me._MenuCodeMaxValue = 99999
            End Select
        End If


        tmpdt.Clear()

        Dim c0 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim c3 As New FarPoint.Win.Spread.CellType.NumberCellType
        c3.DecimalPlaces = 0
        c3.MinimumValue = 0
        ' A single cell-type instance is shared by every row in this loop, so all of these rows
        ' get the same bounds.
        c3.MaximumValue = Me._MenuCodeMaxValue
        For i As Integer = 0 To spdSheet.RowCount - 1
            'メニュー
            spdSheet.Cells(i, 4).CellType = c3
        Next

        '非表示列
        spdSheet.ColumnHeader.Columns(9).Visible = False
        ' Columns 9 and 10 (update terminal and update time) are hidden, but ProcessDisplay still
        ' fills them.
        spdSheet.ColumnHeader.Columns(10).Visible = False
    End Sub

    ''' <summary>
    ''' コンボボックスアイテムの設定
    ''' </summary>
    ''' <remarks>コンボボックスに表示する値の設定を行う</remarks>
    Protected Overrides Sub SetComboItem()

    End Sub

    ''' <summary>
    ''' Both branches set the same states: only Save, Cancel and Close are enabled, and paging,
    ''' Delete, View and Print are disabled.
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' 新規登録モード
        If Me.FormDisplayStatus = DisplayStatus.Display Then
            ' 前ページは無効
            FuncBackEnabled = False
            ' 次ページは無効
            FuncNextEnabled = False

            ' 登録は有効
            FuncSaveEnabled = True

            ' 削除は無効
            FuncDeleteEnabled = False

            ' 照会は無効
            FuncViewEnabled = False

            ' 印刷は無効
            FuncPrintEnabled = False

            ' 取消は有効
            FuncCancelEnabled = True

            ' 閉じるは有効
            FuncCloseEnabled = True

            ' 編集モード、もしくは起動モードの時
        Else
            ' 前ページは無効
            FuncBackEnabled = False

            ' 次ページは無効
            FuncNextEnabled = False

            ' 登録は有効
            FuncSaveEnabled = True

            ' 削除は無効
            FuncDeleteEnabled = False

            ' 照会は無効
            FuncViewEnabled = False

            ' 印刷は無効
            FuncPrintEnabled = False

            ' 取消は有効
            FuncCancelEnabled = True

            ' 閉じるは有効
            FuncCloseEnabled = True

        End If

    End Sub
#End Region

    ''' <summary>
    ''' The button caption is the only record of the toggle state. Me_SpreadPassWord(0) compares
    ''' against the same literal text, so the two strings must change together.
    ''' </summary>
    Private Sub btnPassWord_Click(sender As Object, e As EventArgs) Handles btnPassWord.Click

        If Me.btnPassWord.Text = "パスワード表示" Then
            ' Argument 1 removes the mask character from every password cell, and 2 puts it back.
            Me_SpreadPassWord(1)
            btnPassWord.Text = "パスワードを隠す"
            spdList.Focus()
        Else
            Me_SpreadPassWord(2)
            btnPassWord.Text = "パスワード表示"
            spdList.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Inserts a blank row above the current one. AddRows at ActiveRowIndex pushes the current row
    ''' down, so the active index now points at the new row.
    ''' </summary>
    Private Sub btn_InsRoww_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_InsRow.Click
        Try
            '行追加
            spdList.SuspendLayout()

            With spdList.ActiveSheet
                .AddRows(.ActiveRowIndex, 1)
                .SetActiveCell(.ActiveRowIndex, 0)
            End With
            '表示行以降追加データに対して
            Call Me_SpreadPassWord()
            ' The password cell type is rebuilt for all rows, but the menu-code limit is set only
            ' on the single new row. Here the start and end index are both the active row.
            Me_SpreadCodeLength(spdList.ActiveSheet.ActiveRowIndex, spdList.ActiveSheet.ActiveRowIndex)
            spdList.ResumeLayout()
            spdList.Focus()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The sheet always keeps at least one row: with one row left, the click only returns focus to
    ''' the grid.
    ''' </summary>
    Private Sub btnDeleteRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_DeleteRow.Click
        If spdSheet.RowCount > 1 Then
            Me.spdSheet.Rows(Me.spdSheet.ActiveRowIndex).Remove()
        End If
        spdList.Focus()
    End Sub

    ''' <summary>
    ''' Inserts a blank row below the current one and moves to it. For example, with row 4 active
    ''' the new row is created at index 5 and the active cell becomes (5,0).
    ''' </summary>
    Private Sub btn_AddRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_AddRow.Click
        Try
            '行追加
            spdList.SuspendLayout()

            With spdList.ActiveSheet
                .AddRows(.ActiveRowIndex + 1, 1)
                .SetActiveCell(.ActiveRowIndex + 1, 0)
            End With
            '表示行以降追加データに対して
            Call Me_SpreadPassWord()
            ' ActiveRowIndex already points at the new row because of the SetActiveCell call
            ' above.
            Me_SpreadCodeLength(spdList.ActiveSheet.ActiveRowIndex, spdList.ActiveSheet.ActiveRowIndex)
            spdList.ResumeLayout()
            spdList.Focus()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    Private Sub spdList_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spdList.Advance

    End Sub

    ''' <summary>
    ''' Only the menu-type button column reacts. It opens the name search for category 404 with a
    ''' single selection and copies the chosen code and name into the same row.
    ''' </summary>
    Private Sub spdList_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spdList.ButtonClicked
        Select Case e.Column
            Case SpdCol.MENU_BTN
                Dim search As New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchMeisyo)
                search.ParamCategory = 404L.ToString
                search.ParamIsMultiple = False
                search.ParamCondition = String.Empty
                search.ShowForm(Nothing)
                ' Brings this form back to the front after the search form has been shown.
                Me.Activate()
                If search.IsSelect Then
                    ' Only index 0 is read because ParamIsMultiple is False. If nothing is
                    ' selected, the row keeps its current values.
                    spdSheet.Cells(e.Row, SpdCol.MENU_CODE).Value = search.ReturnValue(0).ToString()
                    spdSheet.Cells(e.Row, SpdCol.MENU_NAME).Value = search.ReturnName(0).ToString()
                End If
                ' Focus goes back to the menu-code cell whether or not a selection was made.
                spdSheet.SetActiveCell(e.Row, SpdCol.MENU_CODE)
                spdList.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Fills in the display name when the user leaves the menu-code cell or the delete-flag cell,
    ''' so the name columns follow whatever was typed.
    ''' </summary>
    Private Sub spdList_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spdList.LeaveCell
        Dim iRow As Integer
        Dim conditions As List(Of String)
        Dim dt As DataTable
        Dim iVal As Integer

        iRow = e.Row

        If e.Column = SpdCol.MENU_CODE Then             'メニュー種類を入力時に自動でメニュー種類名を取得
            conditions = New List(Of String)

            conditions.Add("削除区分 = " & 0)
            conditions.Add("区分ＩＤ = " & 404L.ToString)
            ' An empty cell counts as 0, so the lookup searches for 区分コード 0 in category 404.
            iVal = MyUtility.clsUtil.nz(spdSheet.Cells(e.Row, SpdCol.MENU_CODE).Value, 0)
            conditions.Add("区分コード = " & iVal.ToString)

            dt = MySqlDB.SqlGet.名称マスタ(conditions, Nothing)

            ' When no active row matches, the name is cleared instead of keeping an old value.
            If dt.Rows.Count = 0 Then
                spdSheet.Cells(e.Row, SpdCol.MENU_NAME).Value = String.Empty
            Else
                spdSheet.Cells(e.Row, SpdCol.MENU_NAME).Value = MyUtility.clsUtil.nz(dt.Rows(0)("区分名称"), "").ToString
            End If

        End If

        If e.Column = SpdCol.DEL_KBN Then

            iVal = MyUtility.clsUtil.nz(spdSheet.Cells(e.Row, SpdCol.DEL_KBN).Value, 0)

            ' Any value other than 9 is rewritten to "0" (valid). For example, typing 5 leaves the
            ' row showing 0 and 有効, so after a cell is left the column holds only 0 or 9.
            If iVal = 9 Then
                spdSheet.Cells(e.Row, SpdCol.DEL_NAME).Value = "削除"
            Else
                spdSheet.Cells(e.Row, SpdCol.DEL_KBN).Value = 0.ToString
                spdSheet.Cells(e.Row, SpdCol.DEL_NAME).Value = "有効"
            End If

        End If

    End Sub


    ''' <summary>
    ''' スプレッドのコンボボックス初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Me_SpreadComboValue()
        ' Rebuilds the three pairs of combo lists. Delete flags are fixed entries, and menu
        ' entries come from M_MEISYO rows of category 404 that are not deleted.
        Dim dt As DataTable
        Dim sqlstr As New System.Text.StringBuilder
        Dim StrCode As Integer

        valueList.Clear()
        nameList.Clear()

        valueList2.Clear()
        nameList2.Clear()

        valueList3.Clear()
        nameList3.Clear()

        '削除区分の設定(0=有効)
        valueList2.Add("0")
        nameList2.Add("0:有効")
        valueList2.Add("9")
        nameList2.Add("9:削除")

        sqlstr.Length = 0
        sqlstr.Append(" SELECT")
        sqlstr.Append("      A.区分ＩＤコード")
        sqlstr.Append("     ,A.区分コード")
        sqlstr.Append("     ,A.区分名称")
        sqlstr.Append("     ,B.コード桁数")
        sqlstr.Append("     ,B.名称桁数")
        sqlstr.Append(" FROM")
        sqlstr.Append("     M_MEISYO A")
        ' LEFT JOIN, so a name row with no matching setting row still appears, with a null コード桁数.
        sqlstr.Append("          LEFT JOIN M_SETTING B ON A.区分ＩＤ = B.区分ＩＤ")
        sqlstr.Append(" WHERE 1 = 1")
        sqlstr.Append(" AND   A.削除区分 = " & 0)
        sqlstr.Append(" AND   A.区分ＩＤ = " & 404L)
        sqlstr.Append(" ORDER BY ")
        sqlstr.Append("    区分コード ")

        dt = MySqlDB.SqlDB.SqlSelect(sqlstr.ToString)

        If dt.Rows.Count > 0 Then
            ' The digit count is taken from the first row only and used for every entry. A null
            ' count gives 0, which means no padding.
            StrCode = MyUtility.clsUtil.nz(dt.Rows(0)("コード桁数"), 0)
            For i As Integer = 0 To dt.Rows.Count - 1
                valueList3.Add(MyUtility.clsUtil.nz(dt.Rows(i)("区分ＩＤコード"), 0).ToString)
                ' Display text is the zero-padded code, a colon and the name. For example, code 7
                ' with a digit count of 3 becomes "007:" followed by the name, while the item data
                ' is the full 区分ＩＤコード.
                nameList3.Add(MyUtility.clsUtil.nz(dt.Rows(i)("区分コード"), 0).ToString.PadLeft(StrCode, "0"c) _
                             & ":" & MyUtility.clsUtil.nz(dt.Rows(i)("区分名称"), "").ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' スプレッドのコンボボックス設定
    ''' </summary>
    ''' <param name="targetRow"></param>
    ''' <remarks></remarks>
    Private Sub Me_SpreadCombo(Optional targetRow As Integer = -1)
        ' Puts combo cell types on column 7 (delete flag) and column 4 (menu type). A new instance
        ' is built for each cell. Column 4 also gets a number cell type from Me_SpreadCodeLength,
        ' and whichever is applied last decides how the cell is edited.
        Dim cellCombo As FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' A negative targetRow, including the default of -1, means every row; otherwise only that
        ' row is changed.
        If targetRow < 0 Then
            For i As Integer = 0 To spdSheet.RowCount - 1

                cellCombo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                cellCombo.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
                cellCombo.AutoSearch = FarPoint.Win.AutoSearch.None
                cellCombo.ButtonAlign = FarPoint.Win.ButtonAlign.Right
                cellCombo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                cellCombo.MaxDrop = 2
                cellCombo.ItemData = valueList2.ToArray
                cellCombo.Items = nameList2.ToArray
                spdSheet.Cells.Get(i, 7).CellType = cellCombo
            Next
            For i As Integer = 0 To spdSheet.RowCount - 1

                cellCombo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                cellCombo.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
                cellCombo.AutoSearch = FarPoint.Win.AutoSearch.None
                cellCombo.ButtonAlign = FarPoint.Win.ButtonAlign.Right
                cellCombo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                cellCombo.MaxDrop = 10
                cellCombo.ItemData = valueList3.ToArray
                cellCombo.Items = nameList3.ToArray
                spdSheet.Cells.Get(i, 4).CellType = cellCombo
            Next
        Else
            cellCombo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cellCombo.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            cellCombo.AutoSearch = FarPoint.Win.AutoSearch.None
            cellCombo.ButtonAlign = FarPoint.Win.ButtonAlign.Right
            cellCombo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            cellCombo.MaxDrop = 15
            cellCombo.ItemData = valueList.ToArray
            cellCombo.Items = nameList.ToArray

            cellCombo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cellCombo.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            cellCombo.AutoSearch = FarPoint.Win.AutoSearch.None
            cellCombo.ButtonAlign = FarPoint.Win.ButtonAlign.Right
            cellCombo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            cellCombo.MaxDrop = 2
            cellCombo.ItemData = valueList2.ToArray
            cellCombo.Items = nameList2.ToArray
            spdSheet.Cells.Get(targetRow, 7).CellType = cellCombo

            cellCombo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cellCombo.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            cellCombo.AutoSearch = FarPoint.Win.AutoSearch.None
            cellCombo.ButtonAlign = FarPoint.Win.ButtonAlign.Right
            cellCombo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            cellCombo.MaxDrop = 10
            cellCombo.ItemData = valueList3.ToArray
            cellCombo.Items = nameList3.ToArray
            spdSheet.Cells.Get(targetRow, 4).CellType = cellCombo
        End If
    End Sub

    ''' <summary>
    ''' iShow 0 follows the button caption, 1 shows the passwords and 2 masks them with "*". Any
    ''' other value leaves showC empty, which shows the passwords.
    ''' </summary>
    Private Sub Me_SpreadPassWord(Optional ByVal iShow As Integer = 0)

        Dim showC As String = String.Empty

        Select Case iShow
            Case 0
                'ボタンの状態に合わせて表示非表示
                If Me.btnPassWord.Text = "パスワード表示" Then
                    showC = "*"
                Else
                    showC = ""
                End If
            Case 1
                '表示
                showC = ""
            Case 2
                '非表示
                showC = "*"
        End Select

        ' Each row gets its own text cell type limited to 50 characters. Because the whole column
        ' is rebuilt, this is called after any change to the row count.
        For i As Integer = 0 To spdSheet.RowCount - 1
            Dim cellText As New FarPoint.Win.Spread.CellType.TextCellType
            cellText.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            cellText.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllBMP
            cellText.MaxLength = 50
            cellText.PasswordChar = showC
            spdSheet.Cells.Get(i, 3).CellType = cellText
        Next

    End Sub

    ''' <summary>
    ''' Applies the menu-code limit to the inclusive row range from targetRow to targetRow2. If
    ''' targetRow2 is smaller, nothing happens. The limit is read from _MenuCodeMaxValue at the
    ''' moment of the call.
    ''' </summary>
    Private Sub Me_SpreadCodeLength(ByVal targetRow As Integer _
                                   , ByVal targetRow2 As Integer)

        Dim c3 As New FarPoint.Win.Spread.CellType.NumberCellType
        c3.DecimalPlaces = 0
        c3.MinimumValue = 0
        c3.MaximumValue = Me._MenuCodeMaxValue
        For i As Integer = targetRow To targetRow2
            'メニュー
            spdSheet.Cells(i, 4).CellType = c3
        Next

    End Sub

#Region "ファンクションキー処理"

    ''' <summary>
    ''' 前ページ処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function BackPageClick() As Boolean
        ' Passes on the result of ProcessMovePage. When an exception is caught, the message is
        ' shown and the method falls through to return True.
        Try

            Return ProcessMovePage(PageMoveType.BackPage)

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 次ページ処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function NextPageClick() As Boolean
        Try

            Return ProcessMovePage(PageMoveType.NextPage)

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 登録処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function SaveClick() As Boolean
        ' Validation runs first and can stop the save before the confirmation dialog appears.
        ' After a confirmed save this returns True, whatever ProcessSave returns.
        Try
            If Not IsSavable() Then
                Return False
            End If

            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Regist) = DialogResult.Yes Then
                ProcessSave()
            Else
                Return False
            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function DeleteClick() As Boolean
        ' IsDeletable always allows the delete, so the result comes from the confirmation and
        ' ProcessDelete.
        Try
            If Not IsDeletable() Then
                Return False
            End If
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Delete) = DialogResult.Yes Then
                Return ProcessDelete()
            Else
                Return False
            End If

        Catch ex As Exception

            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function PrintClick() As Boolean
        Try
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 取消処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function CancelClick() As Boolean
        Try
            ' Button2 is the default, so pressing Enter picks the second button and the reload is
            ' not run.
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Cancel, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Return ProcessCancel()
            Else
                Return False
            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 閉じる処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function CloseClick() As Boolean
        Try
            ' The result comes from ProcessClose only when the user confirms; declining returns
            ' False.
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Close_Form) = DialogResult.Yes Then
                Return ProcessClose()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 表示処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function Display() As Boolean
        ' IsDisplay always passes, so this returns whatever ProcessDisplay returns.
        Try

            If Not IsDisplay() Then
                Return False
            End If

            Return ProcessDisplay()

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

#End Region

#Region "Validation,必須チェック,日付范囲チェック"
    ''' <summary>
    ''' 表示判定処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsDisplay() As Boolean

        Return True
    End Function
    ''' <summary>
    ''' 登録判定処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsSavable() As Boolean
        ' Checks each row from top to bottom and stops at the first error, moving the active cell
        ' to the column at fault. Fully blank rows are skipped, matching the skip in ProcessSave.
        Dim ListCheck As New List(Of String)
        Me.SetFocus(spdList, 0, 0)
        For i As Integer = 0 To spdSheet.RowCount - 1

            Dim iCode As String = spdSheet.Cells(i, SpdCol.CODE).Text
            Dim iName As String = spdSheet.Cells(i, SpdCol.NAME).Text

            If iCode.Length = 0 And iName.Length = 0 Then
                '空行は無視
                Continue For
            End If

            If iCode.Length > 0 Then
                '名称のみチェック
                If iName.Length = 0 Then
                    MyMessage.MessageManager.ErrorMsg("名称が入力されていません。")
                    spdSheet.SetActiveCell(i, SpdCol.NAME)
                    Return False
                End If
            End If

            If iName.Length > 0 Then
                'コードのみチェック
                If iCode.Length = 0 Then
                    MyMessage.MessageManager.ErrorMsg("コードが入力されていません。")
                    spdSheet.SetActiveCell(i, SpdCol.CODE)
                    Return False
                End If
            End If
            ' When the login ID is empty, no menu type is required; a non-empty login ID needs a
            ' menu code other than 0.
            If MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.LOGIN_ID).Text, "").ToString.Length = 0 Then
            Else
                If CType(MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.MENU_CODE).Value, 0), Integer) = 0 Then
                    MyMessage.MessageManager.ErrorMsg("ログインIDを設定した場合、メニュー種類は必須です。")
                    spdSheet.SetActiveCell(i, SpdCol.MENU_CODE)
                    Return False
                End If
            End If
            ' An empty delete flag counts as 0, so it passes; any value other than 0 or 9 is
            ' rejected.
            If CType(MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.DEL_KBN).Value, 0), Integer) = 0 Or
                CType(MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.DEL_KBN).Value, 0), Integer) = 9 Then
            Else
                MyMessage.MessageManager.ErrorMsg("有効欄の値が不正です。")
                spdSheet.SetActiveCell(i, SpdCol.DEL_KBN)
                Return False
            End If

            ' Codes are compared by their displayed text. Here the code is never empty, because a
            ' row with an empty code and a name was already rejected and fully blank rows were
            ' skipped. For example, two rows with code "12" fail on the second one.
            If ListCheck.Contains(iCode) Then
                MyMessage.MessageManager.ErrorMsg("コードが重複しています。")
                spdSheet.SetActiveCell(i, SpdCol.CODE)
                Return False
            Else
                ListCheck.Add(iCode)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' 削除判定処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsDeletable() As Boolean

        Return True
    End Function
    ''' <summary>
    ''' 印刷判定処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function IsPrintable() As Boolean


        Return True
    End Function

#End Region

#Region "各処理(表示,前ページ,次ページ,登録,削除,印刷,閉じる)"

    ''' <summary>
    ''' 表示処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessDisplay() As Boolean

        ' Clears the sheet, reads all employees ordered by code, and sizes the sheet to the larger
        ' of the record count and DEFAULT_ROWS. For example, 30 records give 30 rows, and 10
        ' records give 25 rows with 15 blank.
        Dim dt As DataTable
        Dim sqlstr As New System.Text.StringBuilder
        Dim rowPosition As Integer

        spdSheet.RowCount = 0

        sqlstr.Length = 0
        sqlstr.Append(" SELECT ")
        sqlstr.Append("     M.社員コード ")
        sqlstr.Append("    ,M.社員名称 ")
        sqlstr.Append("    ,M.ログインＩＤ ")
        sqlstr.Append("    ,M.パスワード ")
        sqlstr.Append("    ,M.メニュー種類 ")
        sqlstr.Append("    ,M.削除区分 ")
        sqlstr.Append("    ,M.更新端末 ")
        sqlstr.Append("    ,M.更新日時 ")
        sqlstr.Append("    ,L.区分名称 AS メニュー種類名")
        sqlstr.Append(" FROM M_SYAIN AS M ")
        ' The join matches on 区分ＩＤコード, the full stored value that already includes the 40400000
        ' offset.
        sqlstr.Append("      LEFT JOIN M_MEISYO AS L ON M.メニュー種類 = L.区分ＩＤコード")
        sqlstr.Append(" ORDER BY ")
        sqlstr.Append("     M.社員コード ")

        dt = MySqlDB.SqlDB.SqlSelect(sqlstr.ToString)

        ' With no records, 25 blank rows are prepared with their cell types, and the method
        ' returns early.
        If dt.Rows.Count = 0 Then
            spdSheet.RowCount = DEFAULT_ROWS
            Call Me_SpreadPassWord()   ' 属性追加
            Me_SpreadCodeLength(0, spdSheet.RowCount - 1)
            Me.SetFocus(spdList, 0, 0)
            Return True
        End If

        spdList.SuspendLayout()

        With spdSheet
            If dt.Rows.Count > DEFAULT_ROWS Then
                .RowCount = dt.Rows.Count
            Else
                .RowCount = DEFAULT_ROWS
            End If
            ' Cell types are reapplied after RowCount changes so that every row, including the
            ' blank padding, is covered.
            Call Me_SpreadPassWord()     ' 属性追加
            Me_SpreadCodeLength(0, spdSheet.RowCount - 1)

            For rowPosition = 0 To dt.Rows.Count - 1
                .Cells(rowPosition, SpdCol.CODE).Value = dt.Rows(rowPosition)("社員コード")
                .Cells(rowPosition, SpdCol.NAME).Text = MyUtility.clsUtil.nz(dt.Rows(rowPosition)("社員名称"), "").ToString
                .Cells(rowPosition, SpdCol.LOGIN_ID).Text = MyUtility.clsUtil.nz(dt.Rows(rowPosition)("ログインＩＤ"), "").ToString
                .Cells(rowPosition, SpdCol.LOGIN_PASS).Text = MyUtility.clsUtil.nz(dt.Rows(rowPosition)("パスワード"), "").ToString
                ' A null delete flag is shown as "0". The name column is filled only for 0 and 9;
                ' other values leave it blank.
                .Cells(rowPosition, SpdCol.DEL_KBN).Value = CType(MyUtility.clsUtil.nz(dt.Rows(rowPosition)("削除区分"), 0), Integer).ToString
                If CType(MyUtility.clsUtil.nz(dt.Rows(rowPosition)("削除区分"), 0), Integer) = 0 Then
                    .Cells(rowPosition, SpdCol.DEL_NAME).Value = "有効"
                ElseIf CType(MyUtility.clsUtil.nz(dt.Rows(rowPosition)("削除区分"), 0), Integer) = 9 Then
                    .Cells(rowPosition, SpdCol.DEL_NAME).Value = "削除"
                End If
                ' The stored menu value is shown without its offset, and 0 or null stays 0. For
                ' example, a stored value of 40400003 is shown as 3.
                .Cells(rowPosition, SpdCol.MENU_CODE).Value = If(CType(MyUtility.clsUtil.nz(dt.Rows(rowPosition)("メニュー種類"), 0), Integer) = 0, 0, CType(MyUtility.clsUtil.nz(dt.Rows(rowPosition)("メニュー種類"), 0), Integer) - 40400000)
                .Cells(rowPosition, SpdCol.MENU_NAME).Value = dt.Rows(rowPosition)("メニュー種類名")
                .Cells(rowPosition, SpdCol.KOSHIN_PCNAME).Value = dt.Rows(rowPosition)("更新端末")
                .Cells(rowPosition, SpdCol.KOSHIN_DATETIME).Value = dt.Rows(rowPosition)("更新日時")

            Next
            .SetActiveCell(0, 0)
        End With
        spdList.ResumeLayout()

        Me.SetFocus(spdList, 0, 0)

        Return True
    End Function


    ''' <summary>
    ''' 表示ページ移動処理
    ''' </summary>
    ''' <param name="move"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessMovePage(ByVal move As CommonForm.BaseForm.PageMoveType) As Boolean
        ' No paging is done; the call always reports success.
        Return True
    End Function

    ''' <summary>
    ''' 登録処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessSave() As Boolean
        ' Queues a TRUNCATE followed by one INSERT per non-blank row, then runs them with a single
        ' Execute. The table therefore ends up holding exactly the rows left in the sheet.
        Dim cmd As MySqlDB.SqlserCommand
        Dim delKbn As Integer
        Dim menuKbn As Integer
        cmd = MySqlDB.SqlDB.GetCommand()
        cmd.AddQuery("TRUNCATE TABLE M_SYAIN")
        For i As Integer = 0 To spdSheet.RowCount - 1
            Dim StrCodej As String = spdSheet.Cells(i, SpdCol.CODE).Text
            Dim StrNamej As String = spdSheet.Cells(i, SpdCol.NAME).Text
            Dim StrLoginid As String = MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.LOGIN_ID).Value, "").ToString
            Dim StrLoginpass As String = MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.LOGIN_PASS).Value, "").ToString
            delKbn = MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.DEL_KBN).Value, 0)
            ' The offset is added back before saving. For example, menu code 3 is stored as
            ' 40400003, and an empty cell gives 40400000, which ProcessDisplay shows as 0 again.
            menuKbn = 40400000 + CType(MyUtility.clsUtil.nz(spdSheet.Cells(i, SpdCol.MENU_CODE).Value, 0), Integer)

            ' The blank-row test uses the code and name text, as in IsSavable; other columns
            ' filled in on a blank row are dropped.
            If StrCodej.Length = 0 And StrNamej.Length = 0 Then
                '空行は無視
                Continue For
            End If
            Dim Sqlj As New System.Text.StringBuilder
            Sqlj.Append(" INSERT INTO M_SYAIN (")
            Sqlj.Append("    削除区分")
            Sqlj.Append("  , 更新端末")
            Sqlj.Append("  , 更新日時")
            Sqlj.Append("  , 社員コード")
            Sqlj.Append("  , 社員名称")
            Sqlj.Append("  , ログインＩＤ")
            Sqlj.Append("  , パスワード")
            Sqlj.Append("  , メニュー種類")
            Sqlj.Append(" ) VALUES (")
            Sqlj.Append("   " + delKbn.ToString)
            ' Text values pass through IwantDbString and are wrapped in single quotes. The update
            ' time is the local clock as 14 digits.
            Sqlj.Append(" ,'" + MyUtility.Str.IwantDbString(UserInfo.SvMyName) + "'")
            Sqlj.Append(" ,'" + Now.ToString("yyyyMMddHHmmss") + "'")
            ' The code is appended without quotes, so the cell text is used as a numeric literal.
            Sqlj.Append(" ," + StrCodej)
            Sqlj.Append(" ,'" + MyUtility.Str.IwantDbString(StrNamej) + "'")
            Sqlj.Append(" ,'" + MyUtility.Str.IwantDbString(StrLoginid) + "'")
            Sqlj.Append(" ,'" + MyUtility.Str.IwantDbString(StrLoginpass) + "'")
            Sqlj.Append(" ," + menuKbn.ToString)
            Sqlj.Append(" )")
            cmd.AddQuery(Sqlj.ToString)
        Next

        ' Only the lock status is checked. Any other result falls through to the success message.
        If cmd.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MyMessage.MessageManager.LockMsg()
            Return False
        End If
        MyMessage.MessageManager.CustomMsg("登録しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Return True

    End Function

    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessPrint() As Boolean
        Return True

    End Function

    ''' <summary>
    ''' 取消処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCancel() As Boolean
        ' Reloads the grid through CallDisplay. This is also the first load path, because
        ' Form_Load calls it directly. It then moves the active cell to the top-left and
        ' highlights that row.
        CallDisplay()
        spdList.ActiveSheet.SetActiveCell(0, 0)
        spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = Me.ColorInfo.InputFocusColor
        spdList.Focus()
        Return True
    End Function

    ''' <summary>
    ''' 閉じる処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessClose() As Boolean
        ' Brings the main menu form to the front and reports success.
        My.Forms.frmMainMenu.Activate()
        Return True
    End Function


#End Region


End Class
