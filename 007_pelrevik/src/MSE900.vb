''' <summary>
''' Maintains the company master record (会社コード 1) in M_SYSTEM and the consumption-tax rate periods
''' in M_TAX through one edit screen built on CommonForm.MasterForm. On load and on cancel the form
''' clears every control. It then reads the company row and all tax rows sorted by 適用開始日, and fills
''' the text boxes and the spdTax grid. Saving queues an optional INSERT, one UPDATE of M_SYSTEM, a
''' TRUNCATE of M_TAX and one INSERT per grid row with a nonzero rate on a single command and runs
''' it. It then re-reads the company row and hands it to MyInfo.MySystem. _kihonData links the two
''' paths: ProcessSave decides whether to insert from the row count that ProcessDisplay left there.
''' </summary>
Public Class MSE900
    Inherits CommonForm.MasterForm

    Private _kihonData As DataTable
    Private _taxData As DataTable
    Private _yomiConv As MyUtility.ImeComposition.ImeYomiConversion

    ''' <summary>
    ''' Order matters here: controls get their formats before ProcessCancel clears _kihonData and
    ''' calls CallDisplay, and key enablement is set only afterwards. Any exception in the sequence
    ''' is reported through MessageManager instead of escaping the Load event.
    ''' </summary>
    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try

            SetFuncKeyProperty()
            InitializeControl()
            ProcessCancel()
            ChangeFuncKeyEnabled()
            InitializeForm()

            ' The yomi converter pairs the company name box with the kana box and is created only
            ' after the first fill of the controls.
            _yomiConv = New MyUtility.ImeComposition.ImeYomiConversion(txt_KAISYA_NAME, txt_KAISYA_KANA)
            _yomiConv.Enabled = True
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
    End Sub

#Region "初期化処理"

    ''' <summary>
    ''' Column indexes of the spdTax grid, shared by the fill in ProcessDisplay and the read-back in
    ''' ProcessSave, so reordering grid columns means changing these values.
    ''' </summary>
    Public Enum SpdTaxCol As Integer
        STARTYMD = 0
        ENDYMD = 1
        RITSU = 2
    End Enum

    ''' <summary>
    ''' Back and Next are hidden and the other five keys are shown, though ChangeFuncKeyEnabled then
    ''' leaves only Save and Close enabled.
    ''' </summary>
    Protected Overrides Sub SetFuncKeyProperty()

        Me.FuncBackVisible = False
        Me.FuncNextVisible = False
        Me.FuncSaveVisible = True
        Me.FuncDeleteVisible = True
        Me.FuncPrintVisible = True
        Me.FuncCancelVisible = True
        Me.FuncCloseVisible = True

    End Sub

    Protected Overrides Sub InitializeControl()

        SetControlFormat()
        SetSpreadSheet()
        SetComboItem()

    End Sub

    ''' <summary>
    ''' Each call fixes a control's maximum length and input type. Company name, kana and both
    ''' address lines allow 40 characters, the short name and the representative 20, phone and fax
    ''' 15, 年度開始月日 4 digits and 自社月締日 2 digits.
    ''' </summary>
    Protected Overrides Sub SetControlFormat()

        ' 会社情報

        CommonControl.Format.SetTextFormat(txt_KAISYA_NAME, 40, CommonControl.Format.TextType.FULL, False)
        CommonControl.Format.SetTextFormat(txt_KAISYA_KANA, 40, CommonControl.Format.TextType.KANA, False)
        CommonControl.Format.SetTextFormat(txt_KAISYA_RYAKU, 20, CommonControl.Format.TextType.FULL, False)
        CommonControl.Format.SetTextFormat(txt_POST, 10, CommonControl.Format.TextType.POSTCODE, False)
        CommonControl.Format.SetTextFormat(txt_ADR1, 40, CommonControl.Format.TextType.FULL, False)
        CommonControl.Format.SetTextFormat(txt_ADR2, 40, CommonControl.Format.TextType.FULL, False)
        CommonControl.Format.SetTextFormat(txt_TEL, 15, CommonControl.Format.TextType.TEL, False)
        CommonControl.Format.SetTextFormat(txt_FAX, 15, CommonControl.Format.TextType.TEL, False)
        CommonControl.Format.SetTextFormat(txt_DAIHYOSYA, 20, CommonControl.Format.TextType.FULL, False)
        CommonControl.Format.SetDateFormat(dte_SETSURITSU_BI, MySystem.Daykbn, False)
        CommonControl.Format.SetTextFormat(txt_KISHU_BI, 4, CommonControl.Format.TextType.NUMBER, True)
        CommonControl.Format.SetTextFormat(txt_TUKI_SHIME, 2, CommonControl.Format.TextType.NUMBER, True)

    End Sub

    ''' <summary>
    ''' Overrides with no body, so these base-class hooks do nothing for this form.
    ''' </summary>
    Protected Overrides Sub SetSpreadSheet()
    End Sub

    Protected Overrides Sub SetComboItem()
    End Sub

#End Region

#Region "画面モード制御処理"

    ''' <summary>
    ''' Both display states give the same result: Save and Close enabled and everything else
    ''' disabled, with Delete off in either edit mode.
    ''' </summary>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        If FormDisplayStatus = DisplayStatus.Display Then

            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            If (Me.EditMode = EditModeType.DataEdit) Then
                Me.FuncDeleteEnabled = False
            Else
                Me.FuncDeleteEnabled = False
            End If
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = False
            Me.FuncCloseEnabled = True
        Else
            Me.FuncBackEnabled = False
            Me.FuncNextEnabled = False
            Me.FuncSaveEnabled = True
            Me.FuncDeleteEnabled = False
            Me.FuncViewEnabled = False
            Me.FuncPrintEnabled = False
            Me.FuncCancelEnabled = False
            Me.FuncCloseEnabled = True

        End If

    End Sub

    ''' <summary>
    ''' The click handlers share one return convention. They return False when a check fails or the
    ''' user answers No, otherwise the Process result, and True once an exception has been shown.
    ''' </summary>
    Protected Overrides Function BackPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.BackPage)
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function NextPageClick() As Boolean
        Try
            Return ProcessMovePage(PageMoveType.NextPage)
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' A successful save closes the form. If ProcessSave returns False, for example on a lock, the
    ''' form stays open with its input intact.
    ''' </summary>
    Protected Overrides Function SaveClick() As Boolean
        Try
            If Not IsSavable() Then Return False

            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Save) = DialogResult.Yes Then
                If Not ProcessSave() Then Return False
                Me.Close()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function DeleteClick() As Boolean
        Try
            If Not IsDeletable() Then Return False

            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Delete) = DialogResult.Yes Then
                Return ProcessDelete()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function PrintClick() As Boolean
        Try
            If Not IsPrintable() Then Return False

            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Print) = DialogResult.Yes Then
                Return ProcessPrint()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function CancelClick() As Boolean
        Try
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Cancel) = DialogResult.Yes Then
                Return ProcessCancel()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True

    End Function

    Protected Overrides Function CloseClick() As Boolean
        Try
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.Close) = DialogResult.Yes Then
                Return ProcessClose()
            Else
                Return False
            End If
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

#End Region

#Region "ProcessControl"

    ''' <summary>
    ''' IsDisplay always passes, so this reduces to ProcessDisplay wrapped in the exception handler.
    ''' </summary>
    Protected Overrides Function Display() As Boolean
        Try
            If Not IsDisplay() Then Return False

            Return ProcessDisplay()
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function IsDisplay() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Company name is the only required field; focus moves to it before the message so the user
    ''' lands on the box to fix.
    ''' </summary>
    Protected Overrides Function IsSavable() As Boolean

        If txt_KAISYA_NAME.IsEmpty Then
            Me.SetErrorFocus(txt_KAISYA_NAME)
            MyMessage.MessageManager.ErrorMsg("会社名称を入力してください。")
            Return False
        End If

        Return True
    End Function

    Protected Overrides Function IsDeletable() As Boolean
        Return True
    End Function

    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every control is cleared first, so values from an earlier display never survive when the
    ''' tables return no rows; the rounding panel starts at 1.
    ''' </summary>
    Protected Overrides Function ProcessDisplay() As Boolean
        ' 初期化
        txt_KAISYA_NAME.InValue = String.Empty
        txt_KAISYA_KANA.InValue = String.Empty
        txt_KAISYA_RYAKU.InValue = String.Empty
        txt_POST.InValue = String.Empty
        txt_ADR1.InValue = String.Empty
        txt_ADR2.InValue = String.Empty
        txt_TEL.InValue = String.Empty
        txt_FAX.InValue = String.Empty
        txt_DAIHYOSYA.InValue = String.Empty
        dte_SETSURITSU_BI.InValue = String.Empty
        pnl_TAX_RND_KBN.InValue = 1
        txt_KISHU_BI.InValue = String.Empty
        txt_TUKI_SHIME.InValue = String.Empty

        ' Every grid row is blanked, not just those about to be filled, so a shorter tax list
        ' leaves no stale periods below it.
        For i As Integer = 0 To spdTax_Sheet1.RowCount - 1
            spdTax_Sheet1.Cells(i, SpdTaxCol.STARTYMD).Text = String.Empty
            spdTax_Sheet1.Cells(i, SpdTaxCol.ENDYMD).Text = String.Empty
            spdTax_Sheet1.Cells(i, SpdTaxCol.RITSU).Text = String.Empty
        Next
        '====================================================================
        ' データが存在すれば画面に反映する
        '====================================================================
        Dim param As New List(Of String)
        Dim sort As New List(Of String)

        ' 会社基本情報の取得
        param.Add("会社コード = 1")
        ' Only the row with 会社コード 1 is requested; the same filter list is then cleared so the tax
        ' query reads all of M_TAX, ordered by 適用開始日.
        _kihonData = MySqlDB.SqlGet.会社基本マスタ(param, sort)

        ' Sort条件の設定
        param.Clear()
        sort.Clear()
        sort.Add("適用開始日")

        ' 消費税情報の取得
        _taxData = MySqlDB.SqlGet.消費税マスタ(param, sort)

        ' Only the first returned row is shown. Text fields go through nz with an empty-string
        ' fallback, while the date and rounding fields use 0.
        If _kihonData.Rows.Count > 0 Then
            ' 会社基本情報
            txt_KAISYA_NAME.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("会社名称"), "").ToString
            txt_KAISYA_KANA.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("会社名カナ"), "").ToString
            txt_KAISYA_RYAKU.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("会社略名"), "").ToString
            txt_POST.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("郵便番号"), "").ToString
            txt_ADR1.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("住所１"), "").ToString
            txt_ADR2.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("住所２"), "").ToString
            txt_TEL.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("電話番号"), "").ToString
            txt_FAX.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("ファックス番号"), "").ToString
            txt_DAIHYOSYA.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("代表者名"), "").ToString
            dte_SETSURITSU_BI.InValue = MyUtility.MyDateTime.DisplayValue(MyUtility.clsUtil.nz(_kihonData.Rows(0)("設立日"), 0))
            pnl_TAX_RND_KBN.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("消費税端数区分"), 0)
            txt_KISHU_BI.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("年度開始月日"), "").ToString
            txt_TUKI_SHIME.InValue = MyUtility.clsUtil.nz(_kihonData.Rows(0)("自社月締日"), "").ToString

        End If

        If _taxData.Rows.Count > 0 Then
            For i As Integer = 0 To _taxData.Rows.Count - 1
                ' Grid row i mirrors data row i in start-date order. Rates are shown as
                ' percentages: a stored 0.08 displays as 8, and ProcessSave divides by 100 to
                ' reverse it.
                spdTax_Sheet1.Cells(i, SpdTaxCol.STARTYMD).Text = MyUtility.MyDateTime.DisplayValueSpread(MyUtility.clsUtil.nz(_taxData.Rows(i)("適用開始日"), 0))
                spdTax_Sheet1.Cells(i, SpdTaxCol.ENDYMD).Text = MyUtility.MyDateTime.DisplayValueSpread(MyUtility.clsUtil.nz(_taxData.Rows(i)("適用終了日"), 0))
                spdTax_Sheet1.Cells(i, SpdTaxCol.RITSU).Value = CDec(MyUtility.clsUtil.nz(_taxData.Rows(i)("消費税率"), 0)) * 100D
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns True without moving, so Back and Next have no effect on this form.
    ''' </summary>
    Protected Overrides Function ProcessMovePage(ByVal move As PageMoveType) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Every statement is queued on one command and sent by Execute in the order added: the
    ''' optional insert, the company update, the tax truncate, then the tax inserts.
    ''' </summary>
    Protected Overrides Function ProcessSave() As Boolean

        '==========================================================================
        ' データの更新
        '==========================================================================

        Dim sqlCommand As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand

        ' _kihonData holds the result of the last display. When no company row existed then, a row
        ' with 会社コード 1 is inserted ahead of the UPDATE so the UPDATE has a row to modify.
        If _kihonData.Rows.Count = 0 Then
            sqlCommand.AddQuery("INSERT INTO M_SYSTEM (会社コード) VALUES (1)")
        End If

        Dim sql As New System.Text.StringBuilder

        ' The UPDATE has no WHERE clause, so it sets every row in M_SYSTEM. Postal code, phone,
        ' fax and representative name double single quotes via Replace; the other text fields go
        ' through IwantDbString before quoting.
        sql.Append("UPDATE M_SYSTEM SET ")
        sql.Append("    削除区分 = " & DeleteKbn.Undelete.ToString)
        sql.Append("  , 更新端末 = '" & UserInfo.SvMyName & "'")
        sql.Append("  , 更新日時 = '" & Now.ToString("yyyyMMddHHmmss") & "'")
        sql.Append("  , 会社名称 = '" & MyUtility.Str.IwantDbString(txt_KAISYA_NAME.OutValue.ToString()) & "'")
        sql.Append("  , 会社名カナ = '" & MyUtility.Str.IwantDbString(txt_KAISYA_KANA.OutValue.ToString()) & "'")
        sql.Append("  , 会社略名 = '" & MyUtility.Str.IwantDbString(txt_KAISYA_RYAKU.OutValue.ToString()) & "'")
        sql.Append("  , 郵便番号 = '" & Replace(CStr(txt_POST.OutValue), "'", "''") & "'")
        sql.Append("  , 住所１ = '" & MyUtility.Str.IwantDbString(txt_ADR1.OutValue.ToString) & "'")
        sql.Append("  , 住所２ = '" & MyUtility.Str.IwantDbString(txt_ADR2.OutValue.ToString()) & "'")
        sql.Append("  , 電話番号 = '" & Replace(CStr(txt_TEL.OutValue), "'", "''") & "'")
        sql.Append("  , ファックス番号 = '" & Replace(CStr(txt_FAX.OutValue), "'", "''") & "'")
        sql.Append("  , 代表者名 = '" & Replace(CStr(txt_DAIHYOSYA.OutValue), "'", "''") & "'")
        sql.Append("  , 設立日 = '" & dte_SETSURITSU_BI.YMDValue & "'")
        ' The rounding choice and the two numeric fields are written unquoted; the numeric ones go
        ' through nz with 0 as the fallback.
        sql.Append("  , 消費税端数区分 = " & pnl_TAX_RND_KBN.OutValue)
        sql.Append("  , 年度開始月日 = " & MyUtility.clsUtil.nz(txt_KISHU_BI.OutValue, 0).ToString)
        sql.Append("  , 自社月締日 = " & MyUtility.clsUtil.nz(txt_TUKI_SHIME.OutValue, 0).ToString)

        sqlCommand.AddQuery(sql.ToString)

        sql.Length = 0
        ' M_TAX is emptied and rebuilt from the grid on every save, so afterwards the grid rows
        ' are the complete set of tax periods.
        sql.Append("TRUNCATE TABLE M_TAX ")
        sqlCommand.AddQuery(sql.ToString)

        Dim buf As Decimal = 0
        For i As Integer = 0 To spdTax_Sheet1.RowCount - 1

            ' The percentage typed in the grid is turned back into a fraction, e.g. 10 becomes
            ' 0.1; the cell value goes through nz with 0 as the fallback.
            buf = CDec(MyUtility.clsUtil.nz(spdTax_Sheet1.Cells(i, CInt(SpdTaxCol.RITSU)).Value, 0)) / 100D

            ' Rows with a zero or empty rate are skipped, which is how unused grid rows are left
            ' out of M_TAX.
            If buf = 0 Then
                Continue For
            End If

            sql.Length = 0
            sql.Append(" INSERT INTO M_TAX (")
            sql.Append("    削除区分")
            sql.Append("  , 更新端末")
            sql.Append("  , 更新日時")
            sql.Append("  , 番号")
            sql.Append("  , 消費税率")
            sql.Append("  , 適用開始日")
            sql.Append("  , 適用終了日")
            sql.Append(" ) VALUES (")
            sql.Append("   " & DeleteKbn.Undelete.ToString)
            sql.Append(" ,'" & UserInfo.SvMyName & "'")
            sql.Append(" ,'" & Now.ToString("yyyyMMddHHmmss") & "'")
            ' 番号 is the grid position plus one, not a running count. Keeping rows 0 and 2 while
            ' skipping row 1 stores 番号 1 and 3.
            sql.Append(" ," & (i + 1).ToString)
            sql.Append(" ," & buf.ToString)
            ' Both period dates are converted by SaveValueSpread and appended unquoted.
            sql.Append(" ," & CStr(MyUtility.MyDateTime.SaveValueSpread(MyUtility.clsUtil.nz(spdTax_Sheet1.Cells(i, SpdTaxCol.STARTYMD).Value, "").ToString)))
            sql.Append(" ," & CStr(MyUtility.MyDateTime.SaveValueSpread(MyUtility.clsUtil.nz(spdTax_Sheet1.Cells(i, SpdTaxCol.ENDYMD).Value, "").ToString)))
            sql.Append(" )")

            sqlCommand.AddQuery(sql.ToString)

        Next

        ' Only the lock status counts as failure; any other status from Execute falls through to
        ' the re-read and returns True.
        If sqlCommand.Execute = MySqlDB.SqlDB.SqlStatus.SqlLock Then
            MyMessage.MessageManager.LockMsg()
            Return False
        End If

        '==========================================================================
        ' 会社基本マスタの再取得
        '==========================================================================
        Dim param As New List(Of String)
        Dim sort As New List(Of String)

        ' The company row is re-read after the write, so _kihonData now holds a row and the next
        ' save updates instead of inserting. MyInfo.MySystem receives the saved values.
        param.Add("会社コード = 1")
        _kihonData = MySqlDB.SqlGet.会社基本マスタ(param, sort)

        MyInfo.MySystem.SetData(_kihonData)

        Return True
    End Function

    ''' <summary>
    ''' Delete and print perform no work and simply report success.
    ''' </summary>
    Protected Overrides Function ProcessDelete() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessPrint() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Discards the loaded company data and redisplays. ProcessSave reads _kihonData's row count,
    ''' so it relies on the display having refilled the field.
    ''' </summary>
    Protected Overrides Function ProcessCancel() As Boolean
        ' 取得データのクリア
        _kihonData = Nothing
        ' 画面の再表示
        CallDisplay()
        Me.SetFocus(txt_KAISYA_NAME)
        Return True
    End Function

    ''' <summary>
    ''' Brings the main menu form to the front and reports success.
    ''' </summary>
    Protected Overrides Function ProcessClose() As Boolean

        My.Forms.frmMainMenu.Activate()
        Return True
    End Function

#End Region

End Class
