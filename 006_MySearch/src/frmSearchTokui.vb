' Runs a customer search dialog over the M_TOKUI table, lists the rows that are not flagged
' deleted in a spreadsheet, and hands the chosen codes and names back through SearchValue,
' SearchName and FixedStatus. Load sets up the function keys, the name filter, the grid and the
' combo. A search (FindClick → ProcessFind) builds the SQL, fills the grid behind a progress bar
' and can be cut short through IsCansel. A selection by F9, double-click or Enter goes through
' ProcessSelect. Param("IsMultiple") = "0" chooses single-row mode, and Param("Condition") adds an
' extra WHERE fragment.
Option Explicit On

Imports CommonControl
Imports CommonForm
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' 得意先検索フォーム
''' </summary>
''' <remarks></remarks>
Partial Public Class frmSearchTokui
    Inherits SearchForm

    ''' <summary>
    ''' The members' ordinal values 0 to 4 are used directly as spreadsheet column indexes, so
    ''' reordering them changes which column each name reads and writes.
    ''' </summary>
    Public Enum SpdCol
        CODE
        NAME
        MAKERNAME
        HIDE_TEL
        HIDE_HONSYACODE
    End Enum

    Private Sub frmSearchTokui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                'ファンクションキー[F5]が押された場合の処理
                'F5以外のキーは親フォームでイベントがある
        End Select
    End Sub

    ''' <summary>
    ''' Runs setup in a fixed order: key properties, then control setup, then key enabling, then the
    ''' base form's InitializeForm. Any exception is shown as a message and does not abort the load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '------------------------------------------------------------
            'ファンクションキーの使用状況を設定する
            '------------------------------------------------------------
            SetFuncKeyProperty()
            '------------------------------------------------------------
            'コントロールの初期化を行う
            '------------------------------------------------------------
            InitializeControl()
            ChangeFuncKeyEnabled()
            InitializeForm()

            ' The phone and head-office code columns are still filled by ProcessFind, but they are
            ' only kept in the grid and never shown.
            spdSheet.Columns(SpdCol.HIDE_TEL).Visible = False
            spdSheet.Columns(SpdCol.HIDE_HONSYACODE).Visible = False

            ' btnDisplay is moved over the progress bar group box and hidden. ProcessFind hides it
            ' again after every search, so it stays invisible.
            btnDisplay.Left = gbx_PgsBar.Left
            btnDisplay.Top = gbx_PgsBar.Top
            btnDisplay.Enabled = True 'ファンクションキー使用可
            btnDisplay.Visible = False
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub
#Region " 起動時処理 "
    ''' <summary>
    ''' ファンクションキーの使用可否を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetFuncKeyProperty()
        ' Select and Find are enabled and Close is shown. ChangeFuncKeyEnabled later adjusts the
        ' Enabled states from FormDisplayStatus.
        FuncSelectEnabled = True
        FuncFindVisible = True    '検索可
        FuncCloseVisible = True
        btnDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' コントロールの初期化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitializeControl()
        ' The order matters. SetComboItem sets SelectedIndex, which fires
        ' cmb_TKKANA_SelectedIndexChanged and may reformat txt_TKKANA after SetControlFormat has
        ' run.
        SetControlFormat()
        SetSpreadSheet()
        SetComboItem()
    End Sub

    ''' <summary>
    ''' コントロールの書式を設定するを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetControlFormat()
        '名称
        Format.SetTextFormat(txt_TKKANA, 40, Format.TextType.NOTHING, False)

        ' The text box starts with a 40-character limit and gets the initial focus.
        SetFocus(txt_TKKANA)
    End Sub
    ''' <summary>
    ''' スプレッドの書式と仕様を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()
        ' The grid starts empty, and column widths and row heights are fixed against user
        ' resizing.
        spdSheet.RowCount = 0
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False
    End Sub

    ''' <summary>
    ''' コンボボックス値セット設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()
        'カナ
        MyUtility.clsUtil.SetComboItem_KANA(cmb_TKKANA)
        ' Index 1 is preselected rather than 0. Its OutValue depends on the items that
        ' SetComboItem_KANA loads.
        cmb_TKKANA.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' 画面項目の状態を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' In Display status every key and btnDisplay are enabled. Any other status disables Select
        ' and btnDisplay, while Find and Close stay enabled.
        Select Case FormDisplayStatus
            Case DisplayStatus.Display
                '------------------------
                '明細表示時
                '------------------------
                FuncSelectEnabled = True
                FuncFindEnabled = True
                FuncCloseEnabled = True
                btnDisplay.Enabled = True
            Case Else
                '------------------------
                '実行中
                '------------------------
                FuncSelectEnabled = False
                FuncFindEnabled = True
                FuncCloseEnabled = True
                btnDisplay.Enabled = False
        End Select
    End Sub
#End Region


    ' ''' <summary>
    ' ''' 名称ドロップダウンリスト選択後処理
    ' ''' </summary>
    ' ''' <param name="sender"></param>
    ' ''' <param name="e"></param>
    ' ''' <remarks></remarks>
    Private Sub cmb_TKKANA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_TKKANA.SelectedIndexChanged
        ' Mode "0" hides and clears the text, so ProcessFind sees an empty value and adds no name
        ' condition. Mode "4" clears the box and limits it to one character. The other modes
        ' restore the 40-character limit and keep the typed text.
        If cmb_TKKANA.OutValue = "0" Then
            txt_TKKANA.Visible = False
            txt_TKKANA.InValue = String.Empty
        Else
            txt_TKKANA.Visible = True
            If cmb_TKKANA.OutValue = "4" Then
                txt_TKKANA.InValue = String.Empty
                Format.SetTextFormat(txt_TKKANA, 1, Format.TextType.NOTHING, False)
            Else
                Format.SetTextFormat(txt_TKKANA, 40, Format.TextType.NOTHING, False)
            End If
            txt_TKKANA.Focus()
        End If
    End Sub
    ''' <summary>
    ''' In single mode this reads the CODE tag of the active row. In multi mode the grid must have
    ''' exactly one selection range; no range or more than one range produces an error message and
    ''' an early exit.
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Dim strResult As String = String.Empty
        With spdSheet
            If Me.Param("IsMultiple").ToString = "0" Then
                'Single Click
                If .RowCount = 0 Then
                    System.Windows.Forms.MessageBox.Show("行が選択されていません。", "エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                Else
                    strResult = .Cells(.ActiveRowIndex, SpdCol.CODE).Tag.ToString
                End If
            Else
                'Multiple Click
                Dim ranges As FarPoint.Win.Spread.Model.CellRange() = .GetSelections
                If ranges.Count <= 0 Then
                    System.Windows.Forms.MessageBox.Show("行が選択されていません。", "エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                ElseIf ranges.Count > 1 Then
                    System.Windows.Forms.MessageBox.Show("行が複数、選択されています。", "エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                Else
                    ' The loop body runs exactly once here, because this branch is only reached
                    ' when the selection has a single range.
                    For index As Integer = 0 To ranges.Count - 1
                        strResult = .Cells(ranges(index).Row, SpdCol.CODE).Tag.ToString
                    Next
                End If
            End If
        End With
        Me.spdList.Focus()
    End Sub
    ''' <summary>
    ''' Acts only in single mode. The form closes only when ProcessSelect returns True, and it
    ''' returns False when the grid has no rows.
    ''' </summary>
    Private Sub spd_Ichiran_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spdList.CellDoubleClick
        Try
            If Me.Param("IsMultiple").ToString = "0" Then
                If ProcessSelect() Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Enter follows the same single-mode select-and-close path as a double-click.
    ''' </summary>
    Private Sub spd_Ichiran_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles spdList.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Me.Param("IsMultiple").ToString = "0" Then
                    If ProcessSelect() Then
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub
#Region "ファンクション処理"
    ''' <summary>
    ''' 選択(F9)処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function SelectClick() As Boolean
        ' Returns ProcessSelect's result. If an exception occurs, the message is shown and True is
        ' still returned.
        Try
            Return ProcessSelect()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 検索(F5)処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function FindClick() As Boolean
        ' A False from ProcessFind means either a user cancel or zero rows. IsCansel tells the two
        ' apart, and it is reset so the next search starts clean. An exception inside ProcessFind
        ' is caught there and yields True, so no not-found message follows it.
        Try
            If Not ProcessFind() Then
                If IsCansel Then
                    MyMessage.MessageManager.ErrorMsg("ユーザーにより中止されました")
                    IsCansel = False
                Else
                    MyMessage.MessageManager.NotFoundMsg()

                End If
                Return False

            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function


    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function CloseClick() As Boolean
        Try
            ' Closing needs a Yes on the confirmation. ProcessClose then decides the return value.
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.CLOSE) = Windows.Forms.DialogResult.Yes Then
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
    ''' 選択ボタンクリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessSelect() As Boolean
        ' In single mode SearchValue gets three entries: the code tag, the code divided by 100,
        ' and the code mod 100. For example, tag "12345" gives "12345", 123 and 45. A non-numeric
        ' tag makes CInt throw. In multi mode only the tag is added for every row of every
        ' selected range, so the list layout differs between the two modes.
        Dim SearchValues As New ArrayList
        Dim SearchNames As New ArrayList
        With spdSheet
            If Me.Param("IsMultiple").ToString = "0" Then
                'Single Click
                If .RowCount = 0 Then
                    ' With no rows, nothing is published and False is returned, so the
                    ' double-click and Enter handlers leave the form open.
                    Return False
                Else
                    SearchValues.Add(.Cells(.ActiveRowIndex, SpdCol.CODE).Tag)
                    SearchValues.Add(CInt(.Cells(.ActiveRowIndex, SpdCol.CODE).Tag) \ 100)
                    SearchValues.Add(CInt(.Cells(.ActiveRowIndex, SpdCol.CODE).Tag) Mod 100)
                    SearchNames.Add(.Cells(.ActiveRowIndex, SpdCol.NAME).Text)
                End If
            Else

                'Multiple Click
                Dim ranges As FarPoint.Win.Spread.Model.CellRange() = .GetSelections
                If ranges.Count <= 0 Then
                    Return False
                Else
                    For index As Integer = 0 To ranges.Count - 1
                        For r As Integer = ranges(index).Row To ranges(index).Row + ranges(index).RowCount - 1
                            SearchValues.Add(.Cells(r, SpdCol.CODE).Tag)
                            SearchNames.Add(.Cells(r, SpdCol.NAME).Text)
                        Next
                    Next
                End If
            End If
        End With

        ' The results and the Fixed status are set only after all values have been collected, so
        ' an exception inside the With block leaves them untouched.
        Me.IsSelect = True
        Me.SearchValue = SearchValues
        Me.SearchName = SearchNames
        Me.FixedStatus = FixedType.Fixed

        Return True
    End Function


    ''' <summary>
    ''' 検索ボタンクリック処理
    ''' </summary>
    ''' <remarks>取得したレコードをスプレッドに表示する</remarks>
    Protected Overrides Function ProcessFind() As Boolean


        ' Controls are disabled and the layout is suspended for the whole fill. The Finally block
        ' restores both on every exit path.
        Try
            Call Set_ControlEnabled(False) 'コントロールの使用可否の設定
            Me.spdList.SuspendLayout()
            'カーソルの変更
            Me.Cursor = Cursors.WaitCursor

            Call Show_ProgressBar(0, False)
            'SQL処理
            Dim strSql As New System.Text.StringBuilder
            strSql.Append(" SELECT")
            strSql.Append("      得意先コード")
            strSql.Append("     ,得意先名")
            strSql.Append("     ,本社用得意先コード")
            strSql.Append("     ,電話番号")
            strSql.Append("     ,アソート用メーカー名")
            strSql.Append(" FROM")
            strSql.Append("     M_TOKUI")
            strSql.Append(" WHERE 1 = 1")
            ' A NULL deletion flag is treated as 0, so such rows are included.
            strSql.Append(" AND   COALESCE(削除区分,0) = " & 0)
            If txt_TKKANA.OutValue.Length > 0 Then
                '会社名
                Dim strKana As String = txt_TKKANA.OutValue.Replace("'", "''")

                ' "1" adds a contains match, "2" a starts-with match and "3" an ends-with match.
                ' Any other mode adds no name condition even when text is present.
                Select Case cmb_TKKANA.OutValue
                    Case "1"    '含む
                        strSql.Append(" AND 得意先名 LIKE '%" & strKana & "%'")
                    Case "2"    '始まる
                        strSql.Append(" AND 得意先名 LIKE '" & strKana & "%'")
                    Case "3"    '終わる
                        strSql.Append(" AND 得意先名 LIKE '%" & strKana & "'")
                End Select

            End If
            ' The caller's condition is appended verbatim after AND, so it must be a complete SQL
            ' predicate over M_TOKUI columns.
            If Me.Param("Condition").ToString.Length > 0 Then
                strSql.Append(" AND " & Me.Param("Condition").ToString)
            End If
            strSql.Append(" ORDER BY")
            strSql.Append("     得意先コード")

            'データの取得
            Dim dsList As DataTable = MySqlDB.SqlDB.SqlSelect(strSql.ToString)

            With spdSheet
                .SetActiveCell(0, 0)
                ' All rows are allocated before filling, so the grid size matches the result set
                ' before the loop writes cells by index.
                .RowCount = dsList.Rows.Count
                If dsList.Rows.Count > 0 Then
                    Call Show_ProgressBar(dsList.Rows.Count, True)
                    btnDisplay.Visible = False
                    For i As Integer = 0 To dsList.Rows.Count - 1
                        ' Checked once per row. A cancel empties the grid and returns False, and
                        ' the Finally block still runs.
                        If IsCansel Then
                            .RowCount = 0
                            Return False
                        End If
                        .Rows(i).Height = 25.0!
                        .Cells(i, SpdCol.CODE).Text = dsList(i)("得意先コード").ToString
                        ' The Tag keeps the code that ProcessSelect and btnDisplay_Click read
                        ' back. The Text is only the displayed copy.
                        .Cells(i, SpdCol.CODE).Tag = dsList(i)("得意先コード").ToString
                        .Cells(i, SpdCol.NAME).Text = dsList(i)("得意先名").ToString
                        .Cells(i, SpdCol.MAKERNAME).Text = dsList(i)("アソート用メーカー名").ToString
                        .Cells(i, SpdCol.HIDE_TEL).Text = dsList(i)("電話番号").ToString
                        .Cells(i, SpdCol.HIDE_HONSYACODE).Text = dsList(i)("本社用得意先コード").ToString
                        Call Update_ProgressBar(1)
                    Next
                Else
                    ' An empty result returns False, which FindClick reports as not found.
                    Return False
                End If
            End With

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
            ' Runs on every exit, including the early returns and after an exception. It hides the
            ' progress bar, resets the cursor, re-enables the controls and puts focus on the first
            ' cell.
            Call Hide_ProgressBar()
            btnDisplay.Visible = False
            'カーソルを元に戻す
            Me.Cursor = Cursors.Default
            Call Set_ControlEnabled(True) 'コントロールの使用可否の設定
            Me.spdList.ResumeLayout()
            spdList.Focus()
            spdSheet.SetActiveCell(0, 0)
        End Try
        ' Also reached after a caught exception, so callers see True in that case.
        Return True

    End Function


    ''' <summary>
    ''' 戻る処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessClose() As Boolean

        ' Closing needs no cleanup here and always reports success to CloseClick.
        Return True
    End Function

#End Region

    ''' <summary>
    ''' コントロールの使用可否設定
    ''' </summary>
    ''' <param name="bEnabled"></param>
    ''' <remarks></remarks>
    Private Sub Set_ControlEnabled(ByVal bEnabled As Boolean)
        ' Toggles the input box, combo, grid, function keys and btnDisplay together. ProcessFind
        ' calls it with False before a search and with True in its Finally block.
        txt_TKKANA.Enabled = bEnabled
        cmb_TKKANA.Enabled = bEnabled
        spdList.Enabled = bEnabled

        FuncSelectEnabled = bEnabled
        FuncFindEnabled = bEnabled
        FuncCloseEnabled = bEnabled

        btnDisplay.Enabled = bEnabled
    End Sub

End Class
