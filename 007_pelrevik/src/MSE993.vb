' Maintains the information master: every row of M_INFO is loaded into a grid ordered by row
' number, the user edits, inserts or removes rows, and saving rebuilds the whole table from the
' grid. Form_Load sets up the function keys and the grid, then ProcessCancel clears the rows and
' triggers the display that fills them. Saving runs through SaveClick, then IsSavable, then a
' confirmation, then ProcessSave, which truncates the table and inserts one row per filled grid
' line in one command. Line breaks in the text are stored as the "{}" marker and turned back into
' CR LF when shown, by the ReplaceLF and ReplaceCHR13 pair.
Imports CommonForm
Imports MyMessage
Imports MyMessage.MessageManager
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports MySqlDB
Imports MySqlDB.SqlDB
Imports MySqlDB.SqlserCommand
Imports MySqlDB.SqlserCalc
Imports MySqlDB.SqlSel
Imports MySqlDB.SqlGet
Imports MyPrintMaster.Pivot
Imports MyUtility

''' <summary>
''' Overrides the MasterForm hooks for function keys, validation and processing; several hooks just
''' return True and do nothing else.
''' </summary>
Public Class MSE993
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' Values must match the designer's column order.
    ''' </summary>
    Enum SpdCol As Integer
        COLUMN_START_DATE = 0    '適用開始日
        COLUMN_END_DATE          '適用終了日
        COLUMN_INFO_VALUE        'インフォメーション
        ''' <summary>
        ''' Index 3 is hidden by SetSpreadSheet; ProcessDisplay writes "1" here when the stored flag
        ''' is non-zero, and ProcessSave reads the cell back.
        ''' </summary>
        COLUMN_AUTO_KBN          '自動区分
    End Enum

#Region "定数定義"
    ''' <summary>
    ''' The grid is padded to at least this many rows so blank lines are ready for input; rows left
    ''' fully empty are skipped by both validation and save.
    ''' </summary>
    Private Const DEFAULT_ROWS = 50

    Private FMT_DATE As String = "yyyyMMdd"
    ''' <summary>
    ''' Marker that stands in for CR LF in stored text; any "{}" typed into the text is also read
    ''' back as a line break.
    ''' </summary>
    Private inf_vbCrL As String = "{}"
#End Region

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' ChangeFuncKeyEnabled runs after ProcessCancel so the key states reflect the display
        ' status left by the initial load.
        Try
            SetFuncKeyProperty()
            InitializeControl()
            ProcessCancel()
            ChangeFuncKeyEnabled()
            InitializeForm()
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Highlights the active row with the input focus colour before moving the cursor to the
        ' top-left cell.
        Me.spdSheet.Rows(Me.spdSheet.ActiveRowIndex).BackColor = Me.ColorInfo.InputFocusColor
        Me.spdSheet.SetActiveCell(0, 0)
        Me.spdList.Focus()
    End Sub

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

    Protected Overrides Sub InitializeControl()
        MyBase.InitializeControl()
        Call SetControlFormat()
        Call SetSpreadSheet()
        Call SetComboItem()
    End Sub

    Protected Overrides Sub SetControlFormat()
    End Sub

    Protected Overrides Sub SetSpreadSheet()
        ' Hides the auto-flag column and widens the information column to take up its space.
        Me.spdSheet.ColumnHeader.Columns(3).Visible = False
        Me.spdSheet.ColumnHeader.Columns(2).Width = 572
    End Sub

    Protected Overrides Sub SetComboItem()
    End Sub

    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' Both branches set the same states, so only Save, Cancel and Close are enabled whatever
        ' the display status.
        If Me.FormDisplayStatus = BaseForm.DisplayStatus.Display Then
            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = True
            Me.FuncCloseEnabled = True
        Else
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
    Private Sub btn_InsRoww_Click(sender As Object, e As EventArgs) Handles btn_InsRow.Click
        Try
            spdList.SuspendLayout()
            Dim sheet As SheetView = spdList.ActiveSheet
            ' Inserting at the active index pushes the current row down, so with row 4 active a
            ' blank row becomes row 4, the old row moves to 5, and the cursor stays on the new
            ' blank row.
            sheet.AddRows(sheet.ActiveRowIndex, 1)
            sheet.SetActiveCell(sheet.ActiveRowIndex, 0)
            sheet = Nothing

            spdList.ResumeLayout()
            spdList.Focus()
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
    End Sub
    Private Sub btnDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteRow.Click
        ' Keeps at least one row in the grid; with a single row left, the click only returns
        ' focus.
        If spdSheet.RowCount > 1 Then
            spdSheet.Rows(spdSheet.ActiveRowIndex).Remove()
        End If
        spdList.Focus()
    End Sub
    Private Sub btn_AddRow_Click(sender As Object, e As EventArgs) Handles btn_AddRow.Click
        Try
            spdList.SuspendLayout()
            Dim sheet As SheetView = spdList.ActiveSheet
            ' Adds below instead: with row 4 active the blank row becomes row 5 and the cursor
            ' moves onto it.
            sheet.AddRows(sheet.ActiveRowIndex + 1, 1)
            sheet.SetActiveCell(sheet.ActiveRowIndex + 1, 0)
            sheet = Nothing
            spdList.ResumeLayout()
            spdList.Focus()
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
    End Sub
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Call ProcessMovePage(BaseForm.PageMoveType.BackPage)
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean
        Try
            Call ProcessMovePage(BaseForm.PageMoveType.NextPage)
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function SaveClick() As Boolean
        Try
            ' Validation failure or a declined confirmation returns False; an exception is shown
            ' by ExceptionMsg and then falls through to return True.
            If Not IsSavable() Then
                Return False
            End If

            If ComfirmeMsg(MsgType.SAVE) = DialogResult.Yes Then
                Call ProcessSave()
            Else
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function DeleteClick() As Boolean
        Try
            If Not IsDeletable() Then
                Return False
            End If

            If ComfirmeMsg(MsgType.DELETE) = DialogResult.Yes Then
                Return ProcessDelete()
            Else
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Return True
    End Function

    Protected Overrides Function CancelClick() As Boolean
        Try
            ' Button2 makes "No" the default, so pressing Enter on the prompt keeps the edits.
            If ComfirmeMsg(MsgType.MODE_CANCEL, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Return ProcessCancel()
            Else
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function CloseClick() As Boolean
        Try
            If ComfirmeMsg(MsgType.FORM_CLOSE) = DialogResult.Yes Then
                Return ProcessClose()
            Else
                Return False
            End If
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function Display() As Boolean
        Try
            If Not IsDisplay() Then
                Return False
            End If

            Return ProcessDisplay()
        Catch ex As Exception
            ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function IsDisplay() As Boolean
        Return True
    End Function

    Protected Overrides Function IsSavable() As Boolean
        ' Walks every row in order and stops at the first error, showing its message, placing the
        ' cursor on the bad cell and returning False.
        Dim sheet As FarPoint.Win.Spread.SheetView = spdList.ActiveSheet

        For idx As Integer = 0 To sheet.RowCount - 1 Step 1
            Dim idxAllow As Integer = 0

            ' Removes the "/" separators and any "_" characters, so a "yyyy/MM/dd" cell becomes an
            ' 8-digit "yyyyMMdd" string.
            Dim dteSTART_DATE As String = sheet.Cells(idx, SpdCol.COLUMN_START_DATE).Text.Replace("/", "").Replace("_", "")
            Dim dteEND_DATE As String = sheet.Cells(idx, SpdCol.COLUMN_END_DATE).Text.Replace("/", "").Replace("_", "")
            Dim txtINFO_VALUE As String = sheet.Cells(idx, SpdCol.COLUMN_INFO_VALUE).Text

            ' Rows whose start date, end date and text are all empty are skipped; a row with any
            ' one of them filled must pass every check below.
            If Me.EmptyCheck(dteSTART_DATE, dteEND_DATE, txtINFO_VALUE) Then
                Dim num As Integer
                If dteSTART_DATE.Length = 0 Then
                    MessageManager.ErrorMsg("適用開始日が入力されていません。")
                    spdSheet.SetActiveCell(idx, SpdCol.COLUMN_START_DATE)
                    spdList.Focus()
                    Return False
                Else
                    ' Non-numeric text makes CInt throw, which SaveClick's handler reports; digits
                    ' are reformatted as "0000/00/00" so IsDate sees a slash-separated date, e.g.
                    ' 12345 becomes "0001/23/45" and fails.
                    num = CInt(clsUtil.nz(dteSTART_DATE, 0))

                    If Not IsDate(num.ToString("0000/00/00")) Then
                        MessageManager.ErrorMsg("適用開始日が不正です。")
                        spdSheet.SetActiveCell(idx, SpdCol.COLUMN_START_DATE)
                        spdList.Focus()
                        Return False
                    End If
                End If
                If dteEND_DATE.Length = 0 Then
                    MessageManager.ErrorMsg("適用終了日が入力されていません。")
                    spdSheet.SetActiveCell(idx, SpdCol.COLUMN_END_DATE)
                    spdList.Focus()
                    Return False
                Else
                    num = CInt(clsUtil.nz(dteEND_DATE, 0))

                    If Not IsDate(num.ToString("0000/00/00")) Then
                        MessageManager.ErrorMsg("適用終了日が不正です。")
                        spdSheet.SetActiveCell(idx, SpdCol.COLUMN_END_DATE)
                        spdList.Focus()
                        Return False
                    End If
                End If
                ' Both values are 8-digit strings at this point, so comparing them as text orders
                ' them like dates; equal start and end dates are accepted.
                If dteSTART_DATE > dteEND_DATE Then '適用範囲のチェック
                    '適用範囲が不正です。
                    MessageManager.ErrorMsg("適用範囲が不正です。") 'E014 
                    spdSheet.SetActiveCell(idx, SpdCol.COLUMN_START_DATE)
                    spdList.Focus()
                    Return False
                End If

                If txtINFO_VALUE.Length = 0 Then
                    MessageManager.ErrorMsg("インフォメーション内容が入力されていません。")
                    spdSheet.SetActiveCell(idx, SpdCol.COLUMN_INFO_VALUE)
                    spdList.Focus()
                    Return False
                End If

                ' The limit is 200 as counted by Str.GetByteCount, which the message equates to
                ' 100 full-width characters.
                If Str.GetByteCount(txtINFO_VALUE) > 200 Then
                    MessageManager.ErrorMsg("インフォメーションは全角100文字以内で入力してください。")
                    spdSheet.SetActiveCell(idx, SpdCol.COLUMN_INFO_VALUE)
                    spdList.Focus()
                    Return False
                End If
            End If
        Next

        sheet = Nothing
        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessDisplay() As Boolean
        ' An empty condition list reads every record; sorting by row number restores the order in
        ' which ProcessSave numbered them.
        Dim where As New List(Of String)
        Dim orderby As New List(Of String)
        orderby.Add("行番号")
        Dim dt As DataTable = SqlGet.インフォメーションマスタ(where, orderby)

        ' With no records, the grid is just padded to DEFAULT_ROWS blank rows for new input.
        If dt.Rows.Count = 0 Then
            Me.spdSheet.RowCount = DEFAULT_ROWS
            Me.SetFocus(spdList, 0, 0)
            Return True
        End If

        spdList.SuspendLayout()

        Dim sheet As FarPoint.Win.Spread.SheetView = Me.spdSheet
        Dim cnt As Integer
        sheet.RowCount = dt.Rows.Count
        For cnt = 0 To dt.Rows.Count - 1
            Dim strLAST_CODE As String = String.Empty
            Dim strValue As String = String.Empty
            Dim dtmFORMAT_VALUE As DateTime
            strValue = dt.Rows(cnt).Item("適用開始日付").ToString()
            ' Stored dates must be exact "yyyyMMdd" text; any other form throws here, and the
            ' exception ends the load in Display's handler.
            dtmFORMAT_VALUE = DateTime.ParseExact(strValue, FMT_DATE, Nothing)
            sheet.Cells(cnt, SpdCol.COLUMN_START_DATE).Value = dtmFORMAT_VALUE.ToString("yyyy/MM/dd")

            strValue = dt.Rows(cnt).Item("適用終了日付").ToString()
            dtmFORMAT_VALUE = DateTime.ParseExact(strValue, FMT_DATE, Nothing)
            sheet.Cells(cnt, SpdCol.COLUMN_END_DATE).Value = dtmFORMAT_VALUE.ToString("yyyy/MM/dd")

            sheet.Cells(cnt, SpdCol.COLUMN_INFO_VALUE).Value = Me.ReplaceCHR13(dt.Rows(cnt).Item("内容").ToString())
            ' Any non-zero flag shows as "1"; a zero flag leaves the hidden cell empty, which
            ' ProcessSave writes back as 0.
            If CInt(clsUtil.nz(dt.Rows(cnt).Item("自動区分").ToString(), 0)) <> 0 Then
                sheet.Cells(cnt, SpdCol.COLUMN_AUTO_KBN).Value = "1"
            End If
        Next cnt
        ' Pads short result sets, e.g. 12 records give 12 filled rows followed by 38 blank ones.
        If Me.spdSheet.RowCount < DEFAULT_ROWS Then
            Me.spdSheet.RowCount = DEFAULT_ROWS
        End If
        sheet.SetActiveCell(0, 0)

        sheet = Nothing
        spdList.ResumeLayout()
        spdList.Focus()
        Return True
    End Function

    Protected Overrides Function ProcessMovePage(ByVal move As BaseForm.PageMoveType) As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessSave() As Boolean
        ' The truncate and every insert go into one command, run together by Execute below.
        Dim sql As SqlserCommand = GetCommand()
        sql.AddQuery("TRUNCATE TABLE M_INFO")

        Dim sheet As FarPoint.Win.Spread.SheetView = spdList.ActiveSheet

        Dim row As Integer
        ' Row numbers are the grid index plus one, so they follow the grid order including skipped
        ' lines: rows 0 and 2 filled with row 1 empty are stored as 1 and 3.
        For row = 0 To spdSheet.RowCount - 1
            Dim intStartDt As Integer = 0
            Dim intEndDt As Integer = 0
            Dim txtVlu As String = String.Empty

            intStartDt = CInt(clsUtil.nz(spdSheet.Cells(row, SpdCol.COLUMN_START_DATE).Text.Replace("/", "").Replace("_", ""), 0))
            ' 適用開始日・終了日、明細行がない場合は抜ける
            If intStartDt = 0 Then Continue For

            intEndDt = CInt(clsUtil.nz(spdSheet.Cells(row, SpdCol.COLUMN_END_DATE).Text.Replace("/", "").Replace("_", ""), 0))
            ' Relies on IsSavable having rejected filled rows with no text, so the cell holds a
            ' value; CR LF is then encoded as the "{}" marker for storage.
            txtVlu = clsUtil.nz(Me.spdSheet.Cells(row, SpdCol.COLUMN_INFO_VALUE).Value.ToString, "").ToString
            txtVlu = Me.ReplaceLF(txtVlu)

            Dim sb As New Text.StringBuilder
            sb.Append(" INSERT INTO M_INFO (")
            sb.Append("  削除区分")
            sb.Append(", 更新端末")
            sb.Append(", 更新日時")
            sb.Append(", 適用開始日付 ")
            sb.Append(", 適用終了日付 ")
            sb.Append(", 行番号 ")
            sb.Append(", 内容 ")
            sb.Append(", 自動区分 ")
            sb.Append(") VALUES (")
            sb.Append("   " & 0.ToString())
            sb.Append(" ,'" & Str.IwantDbString(UserInfo.SvMyName) & "'")
            ' The timestamp is taken separately for each row, so rows saved in one batch can
            ' differ by a second.
            sb.Append(" ,'" & Now.ToString("yyyyMMddHHmmss") & "'")
            sb.Append(" , " & intStartDt)
            sb.Append(" , " & intEndDt)
            sb.Append(" , " & (row + 1))
            sb.Append(" ,'" & Str.IwantDbString(txtVlu) & "' ")
            ' ProcessDisplay fills this hidden column from the stored flag; a row is saved as 0
            ' unless its cell holds text.
            If spdSheet.Cells(row, SpdCol.COLUMN_AUTO_KBN).Text.Length = 0 Then
                sb.Append(" ,0 ")
            Else
                sb.Append(" ,1 ")
            End If
            sb.Append(" )")
            sql.AddQuery(sb.ToString())
        Next
        sheet = Nothing

        ' A lock result shows the lock message and returns False; any other result goes on to the
        ' success message.
        If sql.Execute() = SqlStatus.SqlLock Then
            MessageManager.LockMsg()
            Return False
        End If
        MessageManager.CustomMsg("登録しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Return True
    End Function

    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessPrint() As Boolean 'Masterで定義されている関数
        Return True
    End Function

    Protected Overrides Function ProcessCancel() As Boolean
        ' Empties the grid before the redisplay so no rows from the earlier edit remain.
        spdList.ActiveSheet.RowCount = 0
        Call CallDisplay()
        Return True
    End Function

    Protected Overrides Function ProcessClose() As Boolean
        ' Brings the main menu form to the front.
        frmMainMenu.Activate()
        Return True
    End Function

    ''' <summary>
    ''' Parses the text with DateValue, removes "/" from its string form and keeps the first 8
    ''' characters, which gives yyyyMMdd only when the culture prints the date as "yyyy/MM/dd";
    ''' empty input returns an empty string.
    ''' </summary>
    Protected Function DateTimeFmtCheck(ByVal COLUMN_START_DATE As String) As String
        Dim strFormatValue As String = String.Empty
        Dim intNum As Integer = Nothing

        strFormatValue = String.Empty
        intNum = Nothing
        '適用開始日・終了日をチェックする
        If COLUMN_START_DATE.Length <> 0 Then
            strFormatValue = DateValue(COLUMN_START_DATE).ToString()
            strFormatValue = Replace(strFormatValue.ToString(), "/", "")
            strFormatValue = Microsoft.VisualBasic.Left(strFormatValue, 8)
            Return strFormatValue
        Else
            Return String.Empty
        End If
    End Function

    Protected Function EmptyCheck(ByVal dteSTART_DATE As String, ByVal dteEND_DATE As String, ByVal txtINFO_VALUE As String) As Boolean
        ' Returns False only when all three values are null or empty, so a row counts as in use as
        ' soon as any one field holds text.
        If String.IsNullOrEmpty(dteSTART_DATE) And String.IsNullOrEmpty(dteEND_DATE) And String.IsNullOrEmpty(txtINFO_VALUE) Then
            Return False
        End If

        Return True
    End Function

    Protected Function ReplaceLF(ByVal txtINFO_VALUE As String) As String
        Dim txtVIEW As String = txtINFO_VALUE
        ' Used before saving: each CR LF pair becomes the "{}" marker, so multi-line text fits in
        ' one stored value.
        txtVIEW = Replace(txtINFO_VALUE, vbCrLf, inf_vbCrL)
        Return txtVIEW
    End Function

    Protected Function ReplaceCHR13(ByVal txtINFO_VALUE As String) As String
        Dim txtVIEW As String = String.Empty
        ' Used when displaying: reverses ReplaceLF by turning each "{}" marker back into CR LF.
        txtVIEW = Replace(txtINFO_VALUE, inf_vbCrL, vbCrLf)
        Return txtVIEW
    End Function

End Class
