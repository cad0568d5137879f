' Maintains the name master table M_MEISYO for one category ID at a time, picked in cmb_KubunID
' and edited as code/name rows in the spdList grid. Picking a category loads its settings row from
' 名称設定マスタ into cmb_KubunID.Tag; that row supplies the code and name digit limits and the user-edit
' flag. SpredHyouji then fills the grid and unlocks editing. Save checks every row, then queues
' one DELETE of the whole category followed by one INSERT per non-blank row on a single command
' and executes them together. ProcessCancel returns the screen to its locked, category-selection
' state.
Option Strict On
Option Explicit On
Option Infer Off

Imports MyUtility
Imports MyMessage

Partial Public Class MSE992
#Region "Enum"
    ''' <summary>
    ''' Column positions of the grid: CODE is 0 and NAME is 1. Me_SpreadLengthSet indexes cells with
    ''' these; the other methods use the literals 0 and 1 for the same columns.
    ''' </summary>
    Public Enum SpdCol As Integer
        CODE
        NAME
    End Enum

#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' EditChange is wired by hand here, while EditModeOn is wired with Handles, so both events
    ''' drive the same IME logic.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler spdList.EditChange, AddressOf spdList_EditChange
    End Sub
#End Region

#Region "イベント"

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Order matters here. ProcessCancel must run before ChangeFuncKeyEnabled and
        ' Me_SpreadLengthSet, because it leaves exactly one empty row, and that row is what
        ' receives the default limits of 5 code digits and 40 name characters.
        Try
            '------------------------------------------
            'ファンクションキーのプロパティを設定
            SetFuncKeyProperty()

            'コントロール初期化
            InitializeControl()

            'キャンセル処理呼び出し（初期化処理）
            ProcessCancel()

            'ファンクションキーの表示設定
            ChangeFuncKeyEnabled()

            'フォームのステータスバーの表示設定他
            InitializeForm()

            'スプレッドの桁数設定
            Me_SpreadLengthSet(5, 40)

        Catch ex As Exception
            ' Load failures are reported in a plain MsgBox and written to the console, not through
            ' MessageManager as in the other handlers.
            MsgBox(ex.Message)
            Console.WriteLine(ex.ToString())
        Finally

        End Try

    End Sub
#End Region

#Region "初期化・共通関数"

    ''' <summary>
    ''' All eight function keys are made visible once. Whether each key can be used is set
    ''' separately by ChangeFuncKeyEnabled, ProcessCancel and SpredHyouji.
    ''' </summary>
    Protected Overrides Sub SetFuncKeyProperty()
        '戻るキーを表示する
        Me.FuncBackVisible = True
        '次へキーを表示する
        Me.FuncNextVisible = True
        '保存キーを表示する
        Me.FuncSaveVisible = True
        '削除キーを表示する
        Me.FuncDeleteVisible = True
        '照会キーを表示する
        Me.FuncViewVisible = True
        '印刷キーを表示する
        Me.FuncPrintVisible = True
        'クリアキーを表示する
        Me.FuncCancelVisible = True
        'Closeキーを表示する
        Me.FuncCloseVisible = True

    End Sub

    ''' <summary>
    ''' Runs control formatting, grid setup and combo filling in that order. SetComboItem must fill
    ''' cmb_KubunID before ProcessCancel selects its index 0.
    ''' </summary>
    Protected Overrides Sub InitializeControl()
        '------------------------------------------
        'コントロールの書式設定

        SetControlFormat()

        'Spread初期設定
        SetSpreadSheet()

        'Cmobo作成
        SetComboItem()

    End Sub

    ''' <summary>
    ''' Has no body, so the control formats stay as the designer sets them.
    ''' </summary>
    Protected Overrides Sub SetControlFormat()

    End Sub

    ''' <summary>
    ''' Turns IME on for the grid as a whole. FpSpread1_EditModeOn then narrows this per cell
    ''' whenever an editor opens.
    ''' </summary>
    Protected Overrides Sub SetSpreadSheet()

        '------------------------------------------
        'スプレッドの書式設定

        Me.spdList.ImeMode = System.Windows.Forms.ImeMode.On
    End Sub
#End Region

#Region "スプレッドイベント"
    ''' <summary>
    ''' Picks the IME mode of the active editor from the cell under it, so that Japanese input is on
    ''' only where names are typed.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles spdList.EditModeOn
        Dim row As Integer = spdList.ActiveSheet.ActiveRowIndex
        Dim col As Integer = spdList.ActiveSheet.ActiveColumnIndex

        ' Column 1 is the name column. Cells there get IME on only when they hold a TextCellType,
        ' which Me_SpreadLengthSet assigns; any other column, including the numeric code column,
        ' gets NoControl.
        Select Case col
            Case 1
                If TypeOf spdList.ActiveSheet.GetCellType(row, col) Is FarPoint.Win.Spread.CellType.TextCellType Then
                    spdList.EditingControl.ImeMode = Windows.Forms.ImeMode.On
                Else
                    spdList.EditingControl.ImeMode = Windows.Forms.ImeMode.NoControl
                End If
            Case Else
                spdList.EditingControl.ImeMode = Windows.Forms.ImeMode.NoControl
        End Select

    End Sub
    ''' <summary>
    ''' 編集中の入力変更時（入力中も列に合わせた IME の状態を保つ）
    ''' </summary>
    Private Sub spdList_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Reapplies the same rule on each keystroke, so the IME state can't drift away from the
        ' column while editing.
        FpSpread1_EditModeOn(sender, e)
    End Sub
#End Region

#Region "初期処理"
    ''' <summary>
    ''' コンボボックスの表示件数と項目を設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()

        ' Fills the category combo through the shared combo helper. The items' OutValue values
        ' become the category ID used in every query on this form.
        MySqlDB.SqlCombo.SetSettingItem(Me.cmb_KubunID, False)
    End Sub
#End Region

#Region "ファンクションキーの設定"

    ''' <summary>
    ''' 画面状態に応じてファンクションキーの表示を変更する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        ' When the form is in Display status, save, cancel and close are enabled. In every other
        ' status only view, cancel and close are enabled. Back, next and print stay disabled in
        ' both cases.
        If Me.FormDisplayStatus = DisplayStatus.Display Then
            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            If Me.EditMode = EditModeType.NewDataAppend Then
                Me.FuncDeleteEnabled = False
            Else
                Me.FuncDeleteEnabled = True
            End If
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True
        Else
            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = False
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = True
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True
        End If

    End Sub
#End Region

#Region "行挿入"
    ''' <summary>
    ''' 行挿入ボタンをクリックしたらスプレッド上に行を挿入する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_InsRow_Click(sender As Object, e As EventArgs) Handles btn_InsRow.Click

        ' Both digit limits come from the settings row in cmb_KubunID.Tag. The button is enabled
        ' only by SpredHyouji, after Tag has been set, and any failure here ends in ExceptionMsg.
        Try
            Dim CodeLength As Integer
            Dim NameLength As Integer

            '---------------------------------
            'スプレッド上に行挿入
            With Me.spdList
                .SuspendLayout()
                With .ActiveSheet
                    ' Inserts the new row at the active index, pushing the current row down. For
                    ' example, with row 2 active, the new blank row becomes row 2 and the old one
                    ' moves to row 3.
                    .AddRows(.ActiveRowIndex, 1)
                    ' The active index still points at the same position, which now holds the new
                    ' row, so the cursor moves to its code column.
                    .SetActiveCell(.ActiveRowIndex, 0)
                End With
                CodeLength = CInt(CType(cmb_KubunID.Tag, DataRow)("コード桁数"))
                NameLength = CInt(CType(cmb_KubunID.Tag, DataRow)("名称桁数"))
                ' Cell types are assigned per cell, so only the new row needs the current
                ' category's code/name types. The other rows already have theirs.
                Me_SpreadLengthSet(CodeLength, NameLength, .ActiveSheet.ActiveRowIndex)
                Me.spdList.ResumeLayout()
                spdList.Focus()
            End With

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

    End Sub
#End Region

#Region "行追加"
    ''' <summary>
    ''' 行追加ボタンをクリックしたらスプレッド上で行を追加する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_AddRow_Click(sender As Object, e As EventArgs) Handles btn_AddRow.Click

        Try
            Dim CodeLength As Integer
            Dim NameLength As Integer

            '---------------------------------
            'スプレッド上に行追加
            With Me.spdList
                .SuspendLayout()
                With .ActiveSheet
                    ' Inserts below the active row. With row 2 active, the new row is row 3 and
                    ' becomes active on the next line.
                    .AddRows(.ActiveRowIndex + 1, 1)
                    .SetActiveCell(.ActiveRowIndex + 1, 0)
                End With
                CodeLength = CInt(CType(cmb_KubunID.Tag, DataRow)("コード桁数"))
                NameLength = CInt(CType(cmb_KubunID.Tag, DataRow)("名称桁数"))
                Me_SpreadLengthSet(CodeLength, NameLength, .ActiveSheet.ActiveRowIndex)
                Me.spdList.ResumeLayout()
                spdList.Focus()
            End With

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

    End Sub
#End Region

#Region "行削除"

    ''' <summary>
    ''' 行削除ボタンをクリックしたらスプレッド上で選択行を削除する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDeleteRow_Click(sender As Object, e As EventArgs) Handles btn_DeleteRow.Click

        Try
            Dim ActiveRow As Integer

            '---------------------------------
            'アクティブ行を削除
            With Me.spdList
                .SuspendLayout()

                With .ActiveSheet
                    ' A grid with one row is never left with zero rows. That single row is emptied
                    ' by dropping it and creating a fresh one, which then has no cell types.
                    If .RowCount = 1 Then
                        '1行の時はその行をクリア
                        .RowCount = 0
                        .RowCount = 1
                        .SetActiveCell(0, 0)
                    Else
                        'ActiveRowを覚える
                        ActiveRow = .ActiveRowIndex
                        '最終行でアクティブセル移動するとエラーになるので１行目へ
                        .ActiveRowIndex = 0
                        '行削除
                        .Rows.Remove(ActiveRow, 1)
                        ' The old index is restored only if a row still exists there. For example,
                        ' with 3 rows, deleting row 2 leaves RowCount 2, so the cursor stays on
                        ' row 0.
                        If ActiveRow < .RowCount Then
                            'アクティブセルを元に戻す
                            .ActiveRowIndex = ActiveRow
                        End If
                    End If
                End With

                .ResumeLayout()
                spdList.Focus()
            End With

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

    End Sub
#End Region

#Region "ファンクションキーのイベント"

    Protected Overrides Function BackPageClick() As Boolean
        Try
            ' ProcessMovePage always returns True, so back and next do nothing beyond that.
            Return ProcessMovePage(PageMoveType.BackPage)


        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

        ' Reached only after an exception has been shown. The handler still reports True.
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean

        Try
            Return ProcessMovePage(PageMoveType.NextPage)

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)

        Finally

        End Try

        Return True

    End Function

    Protected Overrides Function SaveClick() As Boolean
        Try


            ' Nothing is asked or written when validation fails. After a confirmed save, the
            ' result of ProcessSave is returned as is.
            If Not IsSavable() Then
                Return False
            End If
            ' Declining the confirmation returns False and leaves the grid untouched.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.ReigsterConfirm) = DialogResult.Yes Then
                Return ProcessSave()
            Else
                Return False
            End If

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try


        Return True
    End Function

    Protected Overrides Function DeleteClick() As Boolean
        Try

            If Not IsDeletable() Then
                Return False
            End If
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.DeleteConfirm) = DialogResult.Yes Then
                Return ProcessDelete()
            Else
                Return False
            End If


        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try

        Return True
    End Function

    Protected Overrides Function ViewClick() As Boolean
        Try


            If Not IsDisplay() Then
                Return False
            End If

            Return ProcessDisplay()

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Return True
    End Function

    Protected Overrides Function CancelClick() As Boolean
        Try


            ' Button2 is the default button, so pressing Enter on the dialog does not clear the
            ' screen.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.ClearConfirm, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Return ProcessCancel()
            Else
                ' An enabled combo means no category is loaded yet, so focus goes back to the
                ' combo. Otherwise it returns to the grid being edited.
                If Me.cmb_KubunID.Enabled Then
                    Me.cmb_KubunID.Focus()
                Else
                    Me.spdList.Focus()
                End If

                Return False
            End If



        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)

        Finally
        End Try

        Return True

    End Function

    Protected Overrides Function CloseClick() As Boolean

        Try


            ' Any answer other than Yes falls through and returns False.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.CloseConfirm) = Windows.Forms.DialogResult.Yes Then
                Return ProcessClose()
            End If

            Return False

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)

        Finally

        End Try

        Return True
    End Function


#End Region

#Region "ファンクションキーに対応する処理"

    ''' <summary>
    ''' Same path as ViewClick: IsDisplay, then ProcessDisplay, with exceptions reported and True
    ''' returned.
    ''' </summary>
    Protected Overrides Function Display() As Boolean

        Try


            If Not IsDisplay() Then
                Return False
            End If

            Return ProcessDisplay()


        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

        Return True
    End Function

    Protected Overrides Function IsDisplay() As Boolean

        ' No display preconditions are checked. The result is always True.
        Dim ResultFlag As Boolean

        ResultFlag = True
        Return ResultFlag

    End Function

    Protected Overrides Function IsSavable() As Boolean
        ' Checks rows top to bottom and stops at the first failure: blank code, blank name,
        ' duplicate code, then code and name byte lengths. On each failure it shows a message and
        ' places the cursor on the offending cell.
        Dim CodeList As New List(Of String)
        Dim Code As String
        Dim Name As String
        Dim NumDupRow As Integer = 0
        With Me.spdSheet
            For r As Integer = 0 To spdSheet.RowCount - 1


                Code = spdSheet.Cells(r, 0).Text.Trim
                Name = spdSheet.Cells(r, 1).Text.Trim
                ' Only a grid with exactly one row may have that row fully blank. This lets a
                ' category be saved with no entries. In a larger grid, a blank row fails on its
                ' code.
                If spdSheet.RowCount = 1 Then
                    If Code.Length = 0 AndAlso Name.Length = 0 Then
                        Continue For
                    End If
                End If

                If Code.Length = 0 Then
                    MessageManager.ErrorMsg("コードが未入力です。")
                    Me.spdList.Focus()
                    SetFocus(Me.spdList, r, 0)
                    Return False
                End If

                If Name.Length = 0 Then
                    MessageManager.ErrorMsg("名称が未入力です。")
                    Me.spdList.Focus()
                    SetFocus(Me.spdList, r, 1)
                    Return False
                End If


                ' Every earlier row had a non-blank code or validation would already have
                ' returned. So each row adds one entry, and a CodeList index equals a row index.
                If Me.spdList.ActiveSheet.Cells(r, 0).Text <> String.Empty Then
                    NumDupRow = CodeList.IndexOf(Me.spdList.ActiveSheet.Cells(r, 0).Text)
                    If NumDupRow <> (-1) Then
                        ' Row numbers are shown 1-based. For example, equal codes on rows 0 and 3
                        ' give a message for rows 1 and 4, and the cursor goes to the earlier row.
                        MessageManager.ErrorMsg("" & (NumDupRow + 1).ToString & "行目と、" & (r + 1).ToString & "行目のコードが重複しています")
                        Me.spdList.ActiveSheet.SetActiveCell(NumDupRow, 0)
                        Return False
                    End If
                    CodeList.Add(Me.spdList.ActiveSheet.Cells(r, 0).Text)
                End If


                ' Limits come from コード桁数 and 名称桁数 in the settings row and are compared with the
                ' byte count from Str.GetByteCount, not the character count.
                If Str.GetByteCount(Code) > CInt(CType(cmb_KubunID.Tag, DataRow)("コード桁数")) Then
                    MessageManager.ErrorMsg("コードの入力文字数が制限を超えています。")
                    spdSheet.SetActiveCell(r, 0)
                    Return False
                End If

                If Str.GetByteCount(Name) > CInt(CType(cmb_KubunID.Tag, DataRow)("名称桁数")) Then
                    MessageManager.ErrorMsg("名称の入力文字数が制限を超えています。")
                    spdSheet.SetActiveCell(r, 1)
                    Return False
                End If

            Next
        End With
        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessDisplay() As Boolean

        ' Marks the form as editing existing data, then reloads the settings row and the grid for
        ' the current category.
        Me.EditMode = EditModeType.DataEdit

        '検索条件の作成
        Dim eqList As New List(Of String)
        eqList.Add("区分ＩＤ = " & cmb_KubunID.OutValue)

        ' Rows(0) requires the settings query to return at least one row for the category. An
        ' empty result throws, which is caught in the calling click handler.
        cmb_KubunID.Tag = MySqlDB.SqlGet.名称設定マスタ(eqList, Nothing).Rows(0)
        SpredHyouji()

        Return True
    End Function

    Protected Overrides Function ProcessMovePage(ByVal move As PageMoveType) As Boolean

        Return True
    End Function

    Protected Overrides Function ProcessSave() As Boolean
        Dim sqcomSave As MySqlDB.SqlserCommand
        Dim sqlStr As New System.Text.StringBuilder()
        Dim Code As String
        Dim Name As String
        Dim KubunID As String
        Dim KubunCode As String

        ' Every statement is queued on this one command and runs only at Execute, so the delete
        ' and the inserts go out together.
        sqcomSave = MySqlDB.SqlDB.GetCommand

        sqlStr.Length = 0
        ' The category's existing rows are removed first, and the inserts rebuild the whole set
        ' from the grid. Rows deleted in the grid therefore disappear from the table.
        sqlStr.Append("DELETE FROM M_MEISYO WHERE 区分ＩＤ = " & cmb_KubunID.OutValue)
        sqcomSave.AddQuery(sqlStr.ToString)

        With Me.spdList

            For r As Integer = 0 To spdSheet.RowCount - 1

                Code = spdSheet.Cells(r, 0).Text.Trim
                Name = spdSheet.Cells(r, 1).Text.Trim

                ' Fully blank rows, which only the single-row case lets through validation, add no
                ' INSERT. A lone blank row therefore saves the category as empty.
                If Code.Length = 0 And Name.Length = 0 Then
                    Continue For
                End If

                ' Normalizes the code to plain integer text, dropping leading zeros. For example,
                ' "007" becomes "7". Text that can't be parsed as an integer throws and ends the
                ' save.
                Code = Integer.Parse(Code, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)

                KubunID = cmb_KubunID.OutValue
                KubunCode = Code
                ' The combined key is the category ID followed by the code padded to 5 digits. For
                ' example, category 104 with code 12 gives "10400012".
                KubunCode = cmb_KubunID.OutValue & KubunCode.PadLeft(5, "0"c)

                sqlStr.Length = 0
                sqlStr.Append(" INSERT INTO M_MEISYO (")
                sqlStr.Append("    削除区分")
                sqlStr.Append("  , 更新端末")
                sqlStr.Append("  , 更新日時")
                sqlStr.Append("  , 区分ＩＤ")
                sqlStr.Append("  , 区分コード")
                sqlStr.Append("  , 区分ＩＤコード")
                sqlStr.Append("  , 区分名称")
                sqlStr.Append(" ) VALUES ( ")
                ' The deletion flag is written as 0 on every row, and the update time uses the
                ' local clock in yyyyMMddHHmmss form.
                sqlStr.Append("   " & 0.ToString)
                sqlStr.Append(" ,'" & Me.UserInfo.SvMyName & "'")
                sqlStr.Append(" ,'" & Now.ToString("yyyyMMddHHmmss") & "'")
                sqlStr.Append(" , " & cmb_KubunID.OutValue)
                sqlStr.Append(" , " & Code)
                sqlStr.Append(" , " & KubunCode)
                ' Only the name is quoted as text and passed through Str.IwantDbString. The IDs
                ' and codes are written as numbers.
                sqlStr.Append(" ,'" & Str.IwantDbString(Name) & "'")
                sqlStr.Append(" ) ")
                sqcomSave.AddQuery(sqlStr.ToString)

            Next
        End With


        ' A lock status aborts with the lock message and returns False. Any other status is
        ' reported as saved.
        If sqcomSave.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MessageManager.LockMsg()
            Return False
        End If

        MessageManager.CustomMsg("登録しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Return True
    End Function

    ''' <summary>
    ''' Has no delete logic and always reports success.
    ''' </summary>
    Protected Overrides Function ProcessDelete() As Boolean

        Return True
    End Function

    Protected Overrides Function ProcessPrint() As Boolean

        Return True
    End Function

    Protected Overrides Function ProcessCancel() As Boolean

        ' Selecting index 0 raises SelectedIndexChanged. That handler returns early when the
        ' item's OutValue is empty, and otherwise loads the category.
        cmb_KubunID.SelectedIndex = 0
        ' Dropping to zero rows first clears the old contents and cell types, leaving a single
        ' fresh empty row.
        spdSheet.RowCount = 0
        spdSheet.RowCount = 1
        spdSheet.SetActiveCell(0, 0)

        ' Only the combo stays usable until a category is loaded. SpredHyouji reverses each of
        ' these switches.
        cmb_KubunID.Enabled = True
        spdList.Enabled = False
        btn_InsRow.Enabled = False
        btn_AddRow.Enabled = False
        btn_DeleteRow.Enabled = False

        FuncSaveEnabled = False
        lblMsg.Visible = False
        lbl_Gide.Visible = False

        SetFocus(cmb_KubunID)

        Return True
    End Function

    Protected Overrides Function ProcessClose() As Boolean

        ' Brings the main menu window to the front. The return value tells the caller the close
        ' went ahead.
        frmMainMenu.Activate()

        Return True
    End Function

#End Region

#Region "イベント"
    Private Sub cmb_KubunID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_KubunID.SelectedIndexChanged
        ' An item with no OutValue, such as while the combo is being reset, loads nothing.
        If String.IsNullOrEmpty(Me.cmb_KubunID.OutValue) Then
            Exit Sub
        End If

        Dim eqList As New List(Of String)
        eqList.Add("区分ＩＤ = " & cmb_KubunID.OutValue)

        ' Stores the category's settings row in Tag, where the row buttons, validation and grid
        ' setup read the digit limits and edit flag. Rows(0) throws when no settings row exists.
        cmb_KubunID.Tag = MySqlDB.SqlGet.名称設定マスタ(eqList, Nothing).Rows(0)
        SpredHyouji()

    End Sub

    Private Sub cmb_KubunID_EnterKeyDown(e As CommonControl.CustomKeyEventArgs) Handles cmb_KubunID.EnterKeyDown

        ' Enter on the combo reloads the same category as a selection change would, so the grid
        ' can be refreshed without changing the item.
        If String.IsNullOrEmpty(Me.cmb_KubunID.OutValue) Then
            Exit Sub
        End If

        Dim eqList As New List(Of String)
        eqList.Add("区分ＩＤ = " & cmb_KubunID.OutValue)

        cmb_KubunID.Tag = MySqlDB.SqlGet.名称設定マスタ(eqList, Nothing).Rows(0)
        SpredHyouji()


    End Sub
#End Region

#Region "表示関連"

    Private Sub SpredHyouji()

        Dim sqlCmd As MySqlDB.SqlserCommand
        Dim sqlStr As New System.Text.StringBuilder
        Dim dt As New System.Data.DataTable
        Dim rowcnt As Integer
        Dim codeLength As Integer
        Dim nameLength As Integer


        Try
            ' 照会処理はなし　照会中に編集する場合は区分マスタをつかう

            FuncSaveEnabled = False

            ' The category ID is placed into the SQL text directly, and rows come back sorted by
            ' 区分コード.
            sqlStr.Length = 0
            sqlStr.Append(" SELECT * FROM M_MEISYO A WHERE 区分ＩＤ = " & cmb_KubunID.OutValue & " ORDER BY 区分コード ")

            dt.Clear()
            dt = MySqlDB.SqlDB.SqlSelect(sqlStr.ToString)


            '修正権限があれば
            If CType(cmb_KubunID.Tag, DataRow)("ユーザ編集区分").ToString = "1" Then
                ' Saving is allowed only when the settings flag ユーザ編集区分 is "1". Otherwise lblMsg
                ' is shown and save stays disabled.
                FuncSaveEnabled = True
                lblMsg.Visible = False
            Else
                lblMsg.Visible = True
            End If

            ' Locks the category choice while its rows are in the grid. Only ProcessCancel unlocks
            ' it.
            Me.cmb_KubunID.Enabled = False
            Me.spdList.Enabled = True


            btn_InsRow.Enabled = True
            btn_AddRow.Enabled = True
            btn_DeleteRow.Enabled = True

            ' Resetting to zero before sizing clears the previous category's values and cell
            ' types. An empty result still leaves one blank row to type into.
            Me.spdSheet.RowCount = 0
            Me.spdSheet.RowCount = dt.Rows.Count

            If dt.Rows.Count = 0 Then
                Me.spdSheet.RowCount = 1
            End If

            ' Cell types are applied to every row before the values are written, so the code and
            ' name cells already carry the limits of this category.
            codeLength = CInt(CType(cmb_KubunID.Tag, DataRow)("コード桁数"))
            nameLength = CInt(CType(cmb_KubunID.Tag, DataRow)("名称桁数"))
            Me_SpreadLengthSet(codeLength, nameLength)

            If dt.Rows.Count > 0 Then
                With Me.spdSheet
                    ' Row r of the result fills grid row r. The grid was sized to dt.Rows.Count
                    ' just above, so every index exists.
                    For rowcnt = 0 To dt.Rows.Count - 1
                        .Cells(rowcnt, 0).Value = dt.Rows(rowcnt)("区分コード")
                        .Cells(rowcnt, 1).Value = dt.Rows(rowcnt)("区分名称")
                    Next
                End With
            End If


            ' The cursor always starts on the first code cell, whether data was loaded or not.
            Me.spdSheet.SetActiveCell(0, 0)
            Me.spdList.Focus()
            SetFocus(Me.spdList, 0, 0)

            FuncViewEnabled = False

            ' Category 104 alone shows the lbl_Gide label. CInt throws on a non-numeric OutValue,
            ' which ends in ExceptionMsg.
            If CInt(Me.cmb_KubunID.OutValue) = 104 Then
                lbl_Gide.Visible = True
            End If

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)

        Finally
        End Try

    End Sub

#End Region

#Region "スプレッド変更処理"
    ''' <summary>
    ''' スプレッド列数変更処理
    ''' </summary>
    ''' <param name="CodeLength">コードの桁数</param>
    ''' <param name="NameLength">名称の桁数</param>
    ''' <param name="targetRow">省略可能な行 既定値 = -1　すべての行を設定する場合は-1とする</param>
    ''' <remarks></remarks>
    Private Sub Me_SpreadLengthSet(CodeLength As Integer, NameLength As Integer, Optional targetRow As Integer = (-1))

        ' A negative targetRow, the default, applies the types to every row. Otherwise only that
        ' row is set, and it must exist.
        If targetRow < 0 Then
            'すべての行に設定
            For r As Integer = 0 To spdSheet.RowCount - 1
                Dim CodeCellType As New FarPoint.Win.Spread.CellType.NumberCellType
                Dim NameCellType As New FarPoint.Win.Spread.CellType.TextCellType

                'コード
                CodeCellType.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
                ' Code cells take whole numbers from 0 up to 10^n − 1 for n digits. For example, 3
                ' digits allow 0 to 999. Lengths outside 1–5 leave the maximum unset.
                CodeCellType.MinimumValue = 0
                Select Case CodeLength
                    Case 1
                        CodeCellType.MaximumValue = 9
                    Case 2
                        CodeCellType.MaximumValue = 99
                    Case 3
                        CodeCellType.MaximumValue = 999
                    Case 4
                        CodeCellType.MaximumValue = 9999
                    Case 5
                        CodeCellType.MaximumValue = 99999
                    Case Else
                End Select
                CodeCellType.DecimalPlaces = 0
                spdSheet.Cells.Get(r, SpdCol.CODE).CellType = CodeCellType

                '名称
                NameCellType.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
                NameCellType.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
                ' The name's maximum length is the character limit set in the editor. IsSavable
                ' checks the byte count again on save.
                NameCellType.MaxLength = NameLength
                spdSheet.Cells.Get(r, SpdCol.NAME).CellType = NameCellType
            Next
        Else
            '特定の行のみに設定
            Dim CodeCellType As New FarPoint.Win.Spread.CellType.NumberCellType
            ' Same cell types as the loop above, built once for the single target row.
            Dim NameCellType As New FarPoint.Win.Spread.CellType.TextCellType
            'コード
            CodeCellType.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            CodeCellType.MinimumValue = 0
            ' Same digit-to-maximum mapping as the all-rows branch. For example, 4 digits give
            ' 9999.
            Select Case CodeLength
                Case 1
                    CodeCellType.MaximumValue = 9
                Case 2
                    CodeCellType.MaximumValue = 99
                Case 3
                    CodeCellType.MaximumValue = 999
                Case 4
                    CodeCellType.MaximumValue = 9999
                Case 5
                    CodeCellType.MaximumValue = 99999
                Case Else
            End Select
            CodeCellType.DecimalPlaces = 0
            spdSheet.Cells.Get(targetRow, SpdCol.CODE).CellType = CodeCellType

            '名称
            NameCellType.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
            NameCellType.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
            NameCellType.MaxLength = NameLength
            spdSheet.Cells.Get(targetRow, SpdCol.NAME).CellType = NameCellType
        End If

    End Sub

#End Region
End Class
