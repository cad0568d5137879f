' Shows one grid row per report from Printer.ini in the program's startup folder, with each
' report's paper size and printer driver, and lets the user change a report's driver. On load, the
' function keys and grid are set up, and ProcessCancel refreshes the grid through CallDisplay,
' which ProcessDisplay fills from the INI file. A row's button opens MSE990_ITEM with that row's
' values. On OK, the chosen driver is written back to the INI file and shown in the row. Save,
' delete, view, print and page moves have no work of their own here and just return True.
Imports MyUtility
Imports MyMessage

Public Class MSE990

    ''' <summary>
    ''' Member order gives the column index used in spdSheet.Cells, so NO is 0 and DRIVER is 3. It
    ''' must match the grid's column layout.
    ''' </summary>
    Public Enum SpdCol
        NO
        RPTNAME
        PAPER
        DRIVER
        BTN
    End Enum

    ''' <summary>
    ''' Built from the startup folder on each run. ProcessDisplay reads this file, and the row
    ''' button handler writes to it.
    ''' </summary>
    Private ReadOnly INI_PATH As String = Application.StartupPath + "\Printer.ini"

    ''' <summary>
    ''' The grid is filled by ProcessCancel before ChangeFuncKeyEnabled runs. Any exception in these
    ''' steps is only reported through ExceptionMsg, so the form still opens.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SetFuncKeyProperty()
            InitializeControl()
            ProcessCancel()
            ChangeFuncKeyEnabled()

            Call InitializeForm()

        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Guarded on RowCount so an empty list never indexes a row. Otherwise the active row is
    ''' highlighted and focus goes to the first cell.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If spdSheet.RowCount > 0 Then
            spdSheet.Rows(spdSheet.ActiveRowIndex).BackColor = ColorInfo.InputFocusColor
            spdSheet.SetActiveCell(0, 0)
            spdList.Focus()
        End If
    End Sub

    Protected Overrides Sub SetFuncKeyProperty()
        FuncBackVisible = True
        FuncNextVisible = True
        FuncSaveVisible = True
        FuncDeleteVisible = True
        FuncViewVisible = True
        FuncPrintVisible = True
        FuncCancelVisible = True
        FuncCloseVisible = True
    End Sub

    Protected Overrides Sub InitializeControl()
        Call SetControlFormat()
        Call SetSpreadSheet()
        Call SetComboItem()
    End Sub

    Protected Overrides Sub SetControlFormat()

    End Sub

    Protected Overrides Sub SetSpreadSheet()
        ' Column設定
        spdSheet.Columns.Default.Resizable = False
        spdSheet.Rows.Default.Resizable = False
    End Sub

    Protected Overrides Sub SetComboItem()

    End Sub

    ''' <summary>
    ''' Both branches set the same values, so only Close is enabled whatever FormDisplayStatus
    ''' holds.
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        If FormDisplayStatus = DisplayStatus.NotDisplay Then
            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = False
            FuncDeleteEnabled = False
            FuncViewEnabled = False
            FuncPrintEnabled = False
            FuncCancelEnabled = False
            FuncCloseEnabled = True
        Else
            FuncBackEnabled = False
            FuncNextEnabled = False
            FuncSaveEnabled = False
            FuncDeleteEnabled = False
            FuncViewEnabled = False
            FuncPrintEnabled = False
            FuncCancelEnabled = False
            FuncCloseEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' After an exception is reported, control falls through to Return True.
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.NextPage)
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the save check fails or the user declines, and focus then goes back to
    ''' the list. After an exception it returns True.
    ''' </summary>
    Protected Overrides Function SaveClick() As Boolean
        Try
            If Not IsSavable() Then
                Return False
            End If

            If ComfirmeMsg(MsgType.SaveConfirm) = Windows.Forms.DialogResult.Yes Then
                Return ProcessSave()
            End If

            spdList.Focus()

            Return False
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function


    Protected Overrides Function DeleteClick() As Boolean
        Try
            If Not IsDeletable() Then
                Return False
            End If

            If ComfirmeMsg(MsgType.DeleteConfirm) = Windows.Forms.DialogResult.Yes Then
                Return ProcessDelete()
            End If

            spdList.Focus()

            Return False
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function


    Protected Overrides Function ViewClick() As Boolean
        Try
            If Not ProcessView() Then
                Return False
            End If
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Try
            If Not IsPrintable() Then
                Return False
            End If

            If Not ProcessPrint() Then
                Return False
            End If
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function


    Protected Overrides Function CancelClick() As Boolean
        Try
            ' Button2 makes No the default answer, so pressing Enter does not reload the grid.
            If ComfirmeMsg(MsgType.CancelConfirm, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                If Not ProcessCancel() Then
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function


    Protected Overrides Function CloseClick() As Boolean
        Try
            If ComfirmeMsg(MsgType.CloseConfirm) = Windows.Forms.DialogResult.Yes Then
                If Not ProcessClose() Then
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

    '基本
    Protected Overrides Function Display() As Boolean
        Try
            If Not IsDisplay() Then
                Return False
            End If

            Return ProcessDisplay()
        Catch ex As Exception
            Call ExceptionMsg(ex)
        Finally

        End Try
        Return True
    End Function

#Region "必須・サイズ・タイプチェック"
    Protected Overrides Function IsDisplay() As Boolean
        Return True

    End Function

    Protected Overrides Function IsSavable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

#End Region

#Region "タスク処理"

    Protected Overrides Function ProcessDisplay() As Boolean
        ' The COUNT key in section 一覧 sets the number of rows. nz is given 0 as its fallback
        ' before CInt converts the value.
        Dim CNT As Integer = CInt(nz(Ini.GetIniString(INI_PATH, "一覧", "COUNT", False), 0))
        Dim RKEY As String
        Dim DRVR As String

        spdSheet.RowCount = CNT
        For I As Integer = 0 To CNT - 1
            spdSheet.Rows(I).Height = 25
            ' Row keys are one-based and zero-padded to two digits, so row 0 reads key "01" and
            ' row 9 reads "10". Past 99 the key simply grows, e.g. "100".
            RKEY = (I + 1).ToString.PadLeft(2, "0"c)
            spdSheet.Cells(I, SpdCol.NO).Value = RKEY
            ' RKEY is reused and now holds the report name read from 一覧. That name is the INI
            ' section for PAPERSIZE and DRIVER below.
            RKEY = Ini.GetIniString(INI_PATH, "一覧", RKEY, False)
            spdSheet.Cells(I, SpdCol.RPTNAME).Value = RKEY
            spdSheet.Cells(I, SpdCol.PAPER).Value = Ini.GetIniString(INI_PATH, RKEY, "PAPERSIZE", False)
            DRVR = Ini.GetIniString(INI_PATH, RKEY, "DRIVER", False)
            ' A blank or all-space driver is shown as the "default printer" label (通常使うプリンタ). The
            ' INI value itself stays blank.
            If DRVR.Trim.Length > 0 Then
                spdSheet.Cells(I, SpdCol.DRIVER).Value = Ini.GetIniString(INI_PATH, RKEY, "DRIVER", False)
            Else
                spdSheet.Cells(I, SpdCol.DRIVER).Value = "通常使うプリンタ"
            End If
        Next
        SetFocus(spdList, 0, 0)
        Return True
    End Function

    Protected Overrides Function ProcessMovePage(move As PageMoveType) As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessSave() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessView() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessPrint() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessCancel() As Boolean
        ' Reloads every row from the INI file, discarding anything shown in the grid. It runs both
        ' on load and after a confirmed Cancel.
        CallDisplay()
        SetFocus(spdList, 0, 0)
        Return True
    End Function

    Protected Overrides Function ProcessClose() As Boolean
        ' Returns True after bringing the main menu form forward.
        My.Forms.frmMainMenu.Activate()
        Return True
    End Function
#End Region

#Region "イベント"

    Private Sub spdList_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spdList.ButtonClicked
        ' Uses the sheet's active row rather than event data. A negative index means no row is
        ' active, and nothing happens.
        Dim RNO As Integer = spdSheet.ActiveRowIndex
        If RNO < 0 Then Return

        ' Using disposes the dialog once it closes, whatever the result.
        Using T As New MSE990_ITEM
            T.RptName = spdSheet.Cells(RNO, SpdCol.RPTNAME).Text
            T.Paper = spdSheet.Cells(RNO, SpdCol.PAPER).Text
            T.Driver = spdSheet.Cells(RNO, SpdCol.DRIVER).Text

            If T.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The driver is saved under the report's own section even when it is blank. A
                ' blank value shows as the default-printer label here and again on the next load.
                ' Cancelling the dialog leaves both the file and the grid unchanged.
                Ini.PutIniString(INI_PATH, spdSheet.Cells(RNO, SpdCol.RPTNAME).Text, "DRIVER", T.TargetDriver)
                If T.TargetDriver.Trim.Length > 0 Then
                    spdSheet.Cells(RNO, SpdCol.DRIVER).Value = T.TargetDriver
                Else
                    spdSheet.Cells(RNO, SpdCol.DRIVER).Value = "通常使うプリンタ"
                End If
            End If

        End Using

    End Sub

#End Region


End Class
