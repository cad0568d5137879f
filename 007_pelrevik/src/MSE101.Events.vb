' Event handlers and checks for a form that imports an Excel workbook. On load it reads the source
' workbook path, a folder for imported files, a multiplier rate and a rounding mode from
' MSE101.ini beside the executable. Function-key clicks inherited from MasterForm pass through
' confirmation dialogs and validation (IsDisplay, IsSavable) before calling the Process* methods.
' Display opens the workbook through Excel COM to check a header cell whose column depends on the
' selected radio button. After a successful save the workbook is moved into the imported-files
' folder under a timestamped name, and the rate and rounding settings are written back to the ini.
Imports CommonForm
Imports CommonForm.BaseForm
Imports CommonControl
Imports CommonControl.IExKeyEvent
Imports FarPoint.Win.Spread
Imports System.IO
Imports MyMessage
Imports MyMessage.MessageManager
Imports FormLauncher
Imports MyPrintMaster
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlSheetVisibility

Partial Public Class MSE101
    Inherits CommonForm.MasterForm

    Private Sub MSE101_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
            Case Keys.F7
        End Select
    End Sub

    ''' <summary>
    ''' Setup runs in a fixed order: the combo items must be added by InitializeControl before
    ''' cbxHasu receives its ini value below, and ProcessCancel resets the form before the ini
    ''' values are filled in.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _Initializing = True
            SetFuncKeyProperty()
            InitializeControl()
            ChangeFuncKeyEnabled()
            InitializeForm()
            ProcessCancel()

            '初期値設定
            Dim iniPath As String = Application.StartupPath & "\MSE101.ini"
            txt_CsvFileName.InValue = MyUtility.Ini.GetIniString(iniPath, "PATH", "EXCELPATH", False)
            lbl_DONE.InValue = MyUtility.Ini.GetIniString(iniPath, "PATH", "EXCELDONE", False)
            ' A missing RITSU key becomes 0 through nz, so it falls back to 1, as does any value
            ' outside 1–999.999: 0 or 1000 become 1, while 2.5 is kept. A non-numeric value makes
            ' CDec throw, and the Catch shows it.
            Dim ritu_cal As Decimal = CDec(MyUtility.clsUtil.nz(MyUtility.Ini.GetIniString(iniPath, "VALUE", "RITSU", False), 0))
            If (ritu_cal >= 1 And ritu_cal <= 999.999) Then
                num_KeisanRitsu.InValue = ritu_cal
            Else
                num_KeisanRitsu.InValue = 1
            End If

            ' ROUND holds one of the codes 0, 1 or 2 that SetComboItem adds. A missing key yields
            ' 0, the round-half option.
            cbxHasu.InValue = CInt(MyUtility.clsUtil.nz(MyUtility.Ini.GetIniString(iniPath, "VALUE", "ROUND", False), 0))
            ' rdb2 is hidden but is still used: IsDisplay reads column 51 when neither other
            ' button is checked, and Save and Cancel fall back to focusing it.
            rdb2.Visible = False
            _Initializing = False
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    Protected Overrides Sub SetFuncKeyProperty()
        FuncBackVisible = False
        FuncNextVisible = False
        FuncSaveVisible = True
        FuncDeleteVisible = False
        FuncViewVisible = True
        FuncPrintVisible = True
        FuncCancelVisible = True
        FuncCloseVisible = True
    End Sub

    Protected Overrides Sub InitializeControl()
        SetControlFormat()
        SetSpreadSheet()
        SetComboItem()
    End Sub

    Protected Overrides Sub SetControlFormat()
        '------------------------------------------------------------------
        'テキスト
        Format.SetTextFormat(txt_CsvFileName, 200, Format.TextType.All, False)
        txt_CsvFileName.ContentAlignment = ContentAlignment.MiddleLeft

        ' The 999.999 and 1 bounds match the range Form_Load accepts from the ini.
        Format.SetNumberFormat(num_KeisanRitsu, 999.999D, Decimal.One, 3)

    End Sub

    Protected Overrides Sub SetSpreadSheet()
        spdList.ImeMode = System.Windows.Forms.ImeMode.Disable
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False
    End Sub

    Protected Overrides Sub SetComboItem()
        cbxHasu.ClearValue()
        ' The keys added here are the values saved to and restored from the ini ROUND entry.
        cbxHasu.AddValue("0", "0:四捨五入")
        cbxHasu.AddValue("1", "1:切捨")
        cbxHasu.AddValue("2", "2:切上")
    End Sub

    '変更可能なファンクションキーを設定する処理
    Protected Overrides Sub ChangeFuncKeyEnabled()
        ' In the Display state only Save, Cancel and Close are enabled. Otherwise only View and
        ' Close are, so a file must be displayed before it can be saved.
        If FormDisplayStatus = DisplayStatus.Display Then
            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = True
            If EditMode = EditModeType.NewDataAppend Then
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

    Private Sub MSE101_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '「ファイルから読込」にフォーカスを合わせる
        rdb0.Focus()
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons. CheckedChanged fires for both the button being
    ''' cleared and the one being set, so each switch runs Me_SpreadCellVisible twice.
    ''' </summary>
    Private Sub rdb0_CheckedChanged(sender As Object, e As EventArgs) Handles _
        rdb0.CheckedChanged, rdb1.CheckedChanged, rdb2.CheckedChanged


        If rdb0.Checked = True Or rdb2.Checked = True Then
            Me_SpreadCellVisible()
        Else
            Me_SpreadCellVisible()
        End If
    End Sub

    ''' <summary>
    ''' The row being left goes back to the default colour first, so only one row is highlighted. A
    ''' negative NewRow means focus is leaving the grid, and no row is painted.
    ''' </summary>
    Private Sub spdList_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles spdList.LeaveCell
        Dim enableCol As Integer = 0
        Me_SpreadColor(e.Row, Launcher.ColorInfo.InputDefaultColor)

        If e.NewRow >= 0 Then
            Me_SpreadColor(e.NewRow, Launcher.ColorInfo.InputFocusColor)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' The active row is painted directly and through Me_SpreadColor. Any error is ignored, so
    ''' entering the grid never raises a message.
    ''' </summary>
    Private Sub spdList_Enter(sender As Object, e As EventArgs) Handles spdList.Enter
        Try
            spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = Launcher.ColorInfo.InputFocusColor   '背景色変更()
            Me_SpreadColor(spdSheet.ActiveRowIndex, Launcher.ColorInfo.InputFocusColor)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Every row is reset, so no highlight stays after focus leaves the grid.
    ''' </summary>
    Private Sub spdList_Leave(sender As Object, e As EventArgs) Handles spdList.Leave
        Try
            Dim cntRow As Integer
            Dim rowCount As Integer
            rowCount = spdSheet.RowCount - 1
            For cntRow = 0 To rowCount
                Me_SpreadColor(cntRow, Launcher.ColorInfo.InputDefaultColor)
            Next
        Catch ex As Exception
        End Try
    End Sub

#Region "初期設定"
    ''' <summary>
    ''' Enter in the path box runs the display immediately. Only on success is the normal focus move
    ''' cancelled, and focus jumps to the grid.
    ''' </summary>
    Private Sub txt_CsvFileName_EnterKeyDown(e As CustomKeyEventArgs) Handles txt_CsvFileName.EnterKeyDown


        If CallDisplay() Then
            e.MoveCancel = True
            spdList.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The dialog opens at the current path. The chosen path is written to EXCELPATH at once, so
    ''' the next Form_Load prefills it.
    ''' </summary>
    Private Sub btnSearch_Folder_Click(sender As Object, e As EventArgs) Handles btnSearch_Folder.Click
        Dim fd As New OpenFileDialog

        fd.FileName = txt_CsvFileName.OutValue
        fd.Title = "エクセルファイル"
        fd.Filter = "*.xls;*.xlsx|*.xls;*.xlsx"

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_CsvFileName.InValue = fd.FileName
            Dim iniPath As String = Application.StartupPath & "\MSE101.ini"
            MyUtility.Ini.PutIniString(iniPath, "PATH", "EXCELPATH", txt_CsvFileName.OutValue)
        End If
    End Sub

#End Region

#Region "共通処理"

    ''' <summary>
    ''' The page-move result is returned as is. On an exception the message is shown and True is
    ''' returned.
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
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

    ''' <summary>
    ''' The order is: validate, confirm, ProcessSave, move the workbook, persist settings, reset. If
    ''' ProcessSave returns False, nothing is moved or written.
    ''' </summary>
    Protected Overrides Function SaveClick() As Boolean
        Try
            If Not IsSavable() Then Return False
            If ComfirmeMsg(MsgType.SAVE) = DialogResult.Yes Then
                '保存処理を行う
                If ProcessSave() Then
                    '取込済ファイル名変更
                    Dim FName As String = txt_CsvFileName.OutValue
                    ' The new name is a 14-digit timestamp, an underscore and the original file
                    ' name, e.g. data.xlsx becomes <timestamp>_data.xlsx in the folder given by
                    ' EXCELDONE.
                    Dim FName_CHG As String = CStr(Now.ToString("yyyyMMddHHmmss") & "_" & Path.GetFileName(txt_CsvFileName.OutValue))
                    Dim SavePath As String = lbl_DONE.OutValue
                    System.IO.File.Move(FName, Path.Combine(SavePath, FName_CHG))

                    '計算設定値 iniファイルへ書込み
                    Dim iniPath As String = Application.StartupPath & "\MSE101.ini"
                    ' The rate and rounding mode are stored only after a successful save.
                    ' Form_Load re-reads them and clamps the rate again.
                    MyUtility.Ini.PutIniString(iniPath, "VALUE", "RITSU", CDec(MyUtility.clsUtil.nz(num_KeisanRitsu.OutValue, 0)).ToString)
                    MyUtility.Ini.PutIniString(iniPath, "VALUE", "ROUND", CInt(MyUtility.clsUtil.nz(cbxHasu.OutValue, 0)).ToString)
                    ' After the reset, focus returns to whichever radio button is checked, so the
                    ' import type chosen by the user stays in place.
                    ProcessCancel()
                    If rdb0.Checked Then
                        SetFocus(rdb0)
                    ElseIf rdb1.Checked Then
                        SetFocus(rdb1)
                    Else
                        SetFocus(rdb2)
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try

        Return True
    End Function

    ''' <summary>
    ''' IsDeletable in this class always returns True, so the confirmation dialog is the only gate
    ''' before ProcessDelete.
    ''' </summary>
    Protected Overrides Function DeleteClick() As Boolean
        Try
            If Not IsDeletable() Then Return False
            If ComfirmeMsg(MsgType.DEL) = DialogResult.Yes Then
                '削除処理を行う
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
            Return ProcessView()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Try
            '一覧出力のみ使用
            If Not IsPrintable() Then Return False
            ' Once the print form has been shown, this form is activated again so focus comes back
            ' here.
            Launcher.ShowPrintForm(Of frmPrint_901, MSE101)(New frmPrint_901(), Me, True, True)
            Me.Activate()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function CancelClick() As Boolean

        Try
            ' Button2 makes No the default, so pressing Enter on the dialog does not discard
            ' input.
            If ComfirmeMsg(MsgType.CANCEL, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                '取消処理を行う
                ProcessCancel()
                If rdb0.Checked Then
                    SetFocus(rdb0)
                ElseIf rdb1.Checked Then
                    SetFocus(rdb1)
                Else
                    SetFocus(rdb2)
                End If
            Else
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
            If ComfirmeMsg(MsgType.CLOSE) = DialogResult.Yes Then
                '閉じる処理を行う
                _bIsChanged = False
                Return ProcessClose()
            Else
                Return False
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region "処理用ロジック"

    ''' <summary>
    ''' Validation runs first. ProcessDisplay is called only if the file, the folder and the header
    ''' check all pass.
    ''' </summary>
    Protected Overrides Function Display() As Boolean
        Try
            If Not IsDisplay() Then Return False
            Return ProcessDisplay()
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
        End Try
        Return True
    End Function

    Protected Overrides Function IsDisplay() As Boolean
        ' The workbook path is checked first and focus goes to its box. The imported-files folder
        ' comes only from the ini EXCELDONE key, so its message names the ini file.
        If (Not File.Exists(txt_CsvFileName.OutValue)) Then
            ErrorMsg("対象エクセルファイルが存在しません。")
            SetErrorFocus(txt_CsvFileName)
            Return False
        End If
        If (Not Directory.Exists(lbl_DONE.OutValue)) Then
            ErrorMsg("取込済みエクセルの格納フォルダが存在しません。(iniファイル)")
            Return False
        End If

        Dim excelObj As Excel.Application = New Excel.ApplicationClass()
        Dim WorkBook As Excel.Workbook = Nothing, sheet As Excel.Worksheet = Nothing
        Dim tgt_Col As Integer = 0, tgt_ColHead As String = String.Empty, Res_Chk As Boolean
        Dim ExcelStr_Head As String

        ' Each import type expects a known header text in row 1 of a fixed column: rdb0 uses
        ' column 45, rdb1 uses column 32, and the remaining case uses column 51. This is how a
        ' workbook of the wrong layout is rejected.
        If (rdb0.Checked = True) Then
            tgt_Col = 45 : tgt_ColHead = "入り数"
        ElseIf (rdb1.Checked = True) Then
            tgt_Col = 32 : tgt_ColHead = "西松屋修正日"
        Else
            tgt_Col = 51 : tgt_ColHead = "入り数"
        End If

        Res_Chk = False : ExcelStr_Head = String.Empty
        Try
            WorkBook = excelObj.Workbooks.Open(txt_CsvFileName.OutValue)
            sheet = WorkBook.Sheets(1)
            ' nz turns an empty cell into an empty string, so a blank header fails the comparison
            ' below instead of throwing. The comparison is exact, including spaces.
            ExcelStr_Head = MyUtility.clsUtil.nz(CType(sheet.Cells(1, tgt_Col), Excel.Range).Value, "").ToString()

            If (ExcelStr_Head = tgt_ColHead) Then
            Else
                Res_Chk = True : ErrorMsg("このファイルは列数が不正です。")
            End If

        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        Finally
            ' COM objects are released innermost first: sheet, then workbook after Close, then the
            ' application after Quit. DisplayAlerts is turned off before Quit so Excel shows no
            ' prompt. GC.Collect lets the runtime wrappers finalize, so the Excel process can
            ' exit.
            If sheet IsNot Nothing Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(sheet)
            sheet = Nothing
            If WorkBook IsNot Nothing Then
                WorkBook.Close()
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(WorkBook)
            End If
            WorkBook = Nothing
            excelObj.DisplayAlerts = False
            excelObj.Quit()
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(excelObj)
            excelObj = Nothing

            GC.Collect()
        End Try

        ' The header result is held in Res_Chk so that the Finally cleanup always runs before
        ' returning.
        If (Res_Chk = True) Then Return False

        Return True
    End Function

    Protected Overrides Function IsSavable() As Boolean
        ' A zero or empty rate is refused. A rate of 2 or more asks for confirmation, with No as
        ' the default: 1.5 passes silently, while 2 prompts and a No answer returns focus to the
        ' rate box.
        If CDec(MyUtility.clsUtil.nz(num_KeisanRitsu.OutValue, 0)) = Decimal.Zero Then
            ErrorMsg("倍率ゼロは指定できません。")
            SetErrorFocus(num_KeisanRitsu)
            Return False
        ElseIf CDec(MyUtility.clsUtil.nz(num_KeisanRitsu.OutValue, 0)) >= 2 Then
            If CustomMsg("倍率が２以上のため、計算数量が倍以上になります。" & Environment.NewLine &
                         "処理を続けても問題ないですか　？", "確認",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Else
                SetErrorFocus(num_KeisanRitsu)
                Return False
            End If
        End If
        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        ' Deletion has no precondition on this form.
        Return True
    End Function




#End Region

End Class
