' A search form that filters T_HACHU rows by a 発注日 range and a partial ＩＮＤＥＸＮｏ, lists one grid row
' per grouped record, and returns the chosen keys to its caller. Form_Load runs the inherited
' setup hooks and then labels the grid columns. FindClick calls ProcessFind, which builds a SQL
' string from the input controls, fills spdSheet and reports a cancel or an empty result.
' SelectClick, a grid double-click and the Enter key all use ProcessSelect, which stores 発注管理番号
' and ＩＮＤＥＸＮｏ pairs in SearchValue. Param("IsMultiple") decides whether only the active row or
' every selected range is returned.
Imports System.Text

Partial Public Class frmSearchHacchu
    Inherits CommonForm.SearchForm

#Region "列挙定数"
    ''' <summary>
    ''' Column positions in spdSheet; ProcessFind writes cells with the literal indexes 0 to 3 in
    ''' this same order, so reordering members means changing those writes as well.
    ''' </summary>
    Enum SpdCol
        Ymd
        KanriNo
        IndexNo
        Aite
    End Enum
#End Region

#Region "フォームロード処理"

    '******************************************************************************
    'フォームロード時
    '******************************************************************************
    #Region "Form_Load"
    ''' <summary>
    ''' Runs the inherited setup hooks in order, with control formats and the empty grid first and
    ''' the function key states second, before InitializeForm and the heading texts. Any exception
    ''' raised here ends the load without showing a message.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SetFuncKeyProperty()
            Call InitializeControl()
            Call ChangeFuncKeyEnabled()
            Call Me.InitializeForm()

            spdSheet.ColumnHeader.Cells(0, SpdCol.Ymd).Text = "発注日"
            spdSheet.ColumnHeader.Cells(0, SpdCol.KanriNo).Text = "発注管理番号"
            spdSheet.ColumnHeader.Cells(0, SpdCol.IndexNo).Text = "Index-No"
            ' The vbCrLf splits the heading over two lines, matching the two-line company and
            ' person cell that ProcessFind builds.
            spdSheet.ColumnHeader.Cells(0, SpdCol.Aite).Text = "相手会社名" & vbCrLf & "相手担当者"

            Me.Activate()
            ' Focus starts on the from date so the user can adjust the range before searching.
            Call Me.SetFocus(dte_FromYmd)

        Catch ex As Exception
            Exit Sub
        Finally
        End Try
    End Sub
#End Region

#End Region

    '******************************************************************************
    'ファンクションキー制御
    '******************************************************************************
    #Region "SetFuncKeyProperty"
    ''' <summary>
    ''' ファンクションキー制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetFuncKeyProperty()
        ' Sets the initial key setup; ChangeFuncKeyEnabled later decides from the display status
        ' whether select stays enabled.
        Me.FuncSelectEnabled = True
        Me.FuncFindVisible = True
        Me.FuncCloseVisible = True
    End Sub
#End Region

    '******************************************************************************
    'コントロール初期化処理
    '******************************************************************************
    #Region "InitializeControl"
    ''' <summary>
    ''' コントロール初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitializeControl()
        ' Formats come before the grid setup and combo items, so the date defaults and the empty
        ' grid exist before the first search.
        Call SetControlFormat()
        Call SetSpreadSheet()
        Call SetComboItem()
    End Sub
#End Region

    '******************************************************************************
    '入力項目制御
    '******************************************************************************
    #Region "SetControlFormat"
    ''' <summary>
    ''' 入力項目制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetControlFormat()

        '日付TEXTの書式設定
        Call CommonControl.Format.SetDateFormat(Me.dte_FromYmd, FormLauncher.Launcher.MySystem.Daykbn, False)
        ' Both date boxes take the same system-wide day format from the launcher, so the from and
        ' to fields always display alike.
        Call CommonControl.Format.SetDateFormat(Me.dte_ToYmd, FormLauncher.Launcher.MySystem.Daykbn, False)

        ' The default range runs from the same day of the previous month through today, both as
        ' yyyyMMdd text. AddMonths clamps to the month end, so on a 31st the start becomes the
        ' last day of the shorter month.
        Me.dte_FromYmd.InValue = Now.AddMonths(-1).ToString("yyyyMMdd")
        Me.dte_ToYmd.InValue = Now.ToString("yyyyMMdd")

        '文字TEXTの書式設定
        Call CommonControl.Format.SetTextFormat(Me.txt_itemC, 20, CommonControl.Format.TextType.All, False)
        Me.txt_itemC.ContentAlignment = ContentAlignment.MiddleLeft


        '------------------
        'スプレッド
        '------------------
        Me.spdSheet.RowCount = 0
    End Sub
#End Region

    '******************************************************************************
    'スプレッドシート制御
    '******************************************************************************
    #Region "SetSpreadSheet"
    ''' <summary>
    ''' スプレッドシート制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()
        ' Starts with no rows and blocks column and row resizing, so the fixed row height set in
        ' ProcessFind is kept.
        Me.spdSheet.RowCount = 0
        Me.spdSheet.Columns.Default.Resizable = False
        Me.spdSheet.Rows.Default.Resizable = False
    End Sub
#End Region

    '******************************************************************************
    'コンボのアイテム設定
    '******************************************************************************
    #Region "SetComboItem"
    ''' <summary>
    ''' コンボのアイテム設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()
    End Sub
#End Region

    '******************************************************************************
    '表示モード制御
    '******************************************************************************
    #Region "ChangeFuncKeyEnabled"
    ''' <summary>
    ''' 表示モード制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        ' Select is enabled only in the Display status; find and close stay enabled in every
        ' status.
        If Me.FormDisplayStatus = CommonForm.BaseForm.DisplayStatus.Display Then
            Me.FuncSelectEnabled = True
            Me.FuncFindEnabled = True
            Me.FuncCloseEnabled = True
        Else
            Me.FuncSelectEnabled = False
            Me.FuncFindEnabled = True
            Me.FuncCloseEnabled = True
        End If

    End Sub
#End Region

    '******************************************************************************
    '選択ボタン押下
    '******************************************************************************
    #Region "SelectClick"
    ''' <summary>
    ''' 選択ボタン押下
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function SelectClick() As Boolean
        ' Passes back the ProcessSelect result. After an exception the message is shown and True
        ' is returned.
        Try
            Return Me.ProcessSelect
        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try

        Return True
    End Function
#End Region

    '******************************************************************************
    'さがすボタン押下
    '******************************************************************************
    #Region "FindClick"
    ''' <summary>
    ''' さがすボタン押下
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function FindClick() As Boolean
        Try
            ' A False result has two causes: IsCansel set during the row loop, or a query that
            ' returned no rows.
            If Me.ProcessFind = False Then
                If IsCansel = True Then
                    Call MyMessage.MessageManager.ErrorMsg("ユーザーにより中止されました")
                    ' Clearing the flag here stops the next search from being reported as
                    ' cancelled.
                    IsCansel = False
                Else
                    Call MyMessage.MessageManager.NotFoundMsg()
                End If
                Return False
            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try

        Return True
    End Function
#End Region

    '******************************************************************************
    '閉じるボタン押下
    '******************************************************************************
    #Region "CloseClick"
    ''' <summary>
    ''' 閉じるボタン押下
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function CloseClick() As Boolean
        Try
            ' Closing happens only after the user answers Yes; any other answer returns False.
            If MyMessage.MessageManager.ComfirmeMsg(MyMessage.MessageManager.MsgType.IsEnd) = Windows.Forms.DialogResult.Yes Then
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
#End Region

    '******************************************************************************
    '選択処理
    '******************************************************************************
    #Region "ProcessSelect"
    ''' <summary>
    ''' 選択処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessSelect() As Boolean
        ' Only key is filled; value and name are passed on as empty lists. Keys are stored flat in
        ' pairs per row, for example selecting rows 3 and 4 gives management number 3, index 3,
        ' management number 4, index 4.
        Dim key As System.Collections.ArrayList = New System.Collections.ArrayList
        Dim value As System.Collections.ArrayList = New System.Collections.ArrayList
        Dim name As System.Collections.ArrayList = New System.Collections.ArrayList

        With Me.spdSheet

            ' "0" means single selection mode, where only the active row is returned.
            If Me.Param("IsMultiple").ToString = "0" Then
                ' An empty grid returns False and leaves the previous SearchValue untouched.
                If .RowCount = 0 Then Return False

                ' The KanriNo cell holds the text padded in ProcessFind, so a number 123 comes
                ' back as seven spaces followed by 123.
                key.Add(.Cells(.ActiveRowIndex, SpdCol.KanriNo).Value.ToString)
                key.Add(.Cells(.ActiveRowIndex, SpdCol.IndexNo).Value.ToString)

            Else

                ' In multiple mode each selected range contributes RowCount rows starting at Row;
                ' a range at Row 2 with RowCount 3 adds rows 2, 3 and 4.
                Dim rng() As FarPoint.Win.Spread.Model.CellRange = .GetSelections()

                If rng.Count <= 0 Then Return False

                'キー値取得
                For r As Integer = 0 To rng.Count - 1
                    For i As Integer = rng(r).Row To rng(r).Row + rng(r).RowCount - 1
                        key.Add(.Cells(i, SpdCol.KanriNo).Value.ToString)
                        key.Add(.Cells(i, SpdCol.IndexNo).Value.ToString)
                    Next
                Next

            End If

        End With

        ' The results are published together with FixedStatus set to Fixed so the base form can
        ' see that a choice was confirmed.
        Me.IsSelect = True
        Me.SearchValue = key
        Me.SearchValue2 = value
        Me.SearchName = name

        Me.FixedStatus = CommonForm.BaseForm.FixedType.Fixed
        Return True
    End Function
#End Region

    '******************************************************************************
    '検索処理
    '******************************************************************************
    #Region "ProcessFind"
    ''' <summary>
    ''' 検索処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessFind() As Boolean

        Dim my_dt_Find As DataTable
        Dim i_RowIndex As Integer
        Dim sb_Sql As StringBuilder
        Dim s_Wheres, s_Val As String
        Dim i_Col, i_Row As Integer

        Try
            ' Inputs are locked, layout is suspended and the wait cursor and progress bar are
            ' shown; the Finally block undoes each of these on every exit path, including a
            ' cancel.
            Call Me.Set_ControlEnabled(False)
            Me.spdList.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor
            Call Me.Show_ProgressBar(0, False)

            sb_Sql = New StringBuilder

            s_Wheres = String.Empty
            s_Val = String.Empty

#Region "条件設定部"

            ' The deleted-row clause is always added, so s_Wheres is never empty and every clause
            ' starts with AND after the WHERE 1 = 1 below.
            i_Row = 0

            '-----------------------------------------------------------------
            '削除されているデータは対象外
            s_Wheres = s_Wheres & " AND   COALESCE(T.削除区分,0) = " & (0).ToString
            '-----------------------------------------------------------------
            If CInt(MyUtility.clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)) = 0 Or
                CInt(MyUtility.clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)) = 10101 Then
            Else
                ' A from value of 0 or 10101 adds no lower bound. Otherwise the value is compared
                ' as an integer and the bound is inclusive.
                s_Wheres = s_Wheres & " AND   T.発注日 >= " & CInt(MyUtility.clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)).ToString
            End If

            If CInt(MyUtility.clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)) = 0 Or
                CInt(MyUtility.clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)) = 10101 Then
            Else
                ' Same rule for the upper bound, which is also inclusive.
                s_Wheres = s_Wheres & " AND   T.発注日 <= " & CInt(MyUtility.clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)).ToString
            End If

            If MyUtility.clsUtil.nz(Me.txt_itemC.OutValue, "").ToString.Length = 0 Then
            Else
                ' A substring match: the text is wrapped in % and single quotes are doubled, so
                ' O'B becomes O''B inside the literal. A % or _ typed by the user still acts as a
                ' LIKE wildcard.
                s_Wheres = s_Wheres & " AND   T.ＩＮＤＥＸＮｏ LIKE  '%" & MyUtility.clsUtil.nz(Me.txt_itemC.OutValue, "").ToString.Replace("'", "''") & "%'"
            End If

            '------------------------------------------------
            '検索条件の設定
            '------------------------------------------------
            'sb_Sql定義
            sb_Sql.Length = 0
            ' Groups by number, index, both partner codes and date, so several lines of one record
            ' collapse into one grid row. The two subqueries look up the display names in M_MEISYO
            ' by code.
            sb_Sql.Append(" SELECT")
            sb_Sql.Append("     T.発注管理番号")
            sb_Sql.Append("    ,T.ＩＮＤＥＸＮｏ ")
            sb_Sql.Append("    ,T.相手先会社コード ")
            sb_Sql.Append("    ,T.相手先担当者コード ")
            sb_Sql.Append("    ,T.発注日 ")
            sb_Sql.Append("    ,(SELECT 区分名称 FROM M_MEISYO WHERE 区分ＩＤコード = T.相手先会社コード)   AS 相手会社名")
            sb_Sql.Append("    ,(SELECT 区分名称 FROM M_MEISYO WHERE 区分ＩＤコード = T.相手先担当者コード) AS 相手担当名")
            sb_Sql.Append("    ,MIN(発注行番号) AS 最小行番号")
            sb_Sql.Append(" FROM T_HACHU T")
            sb_Sql.Append(" WHERE 1 = 1 ")
            If s_Wheres.Length = 0 Then
            Else
                sb_Sql.Append("    " & s_Wheres)
            End If
            sb_Sql.Append(" GROUP BY ")
            sb_Sql.Append("     T.発注管理番号")
            sb_Sql.Append("    ,T.ＩＮＤＥＸＮｏ")
            sb_Sql.Append("    ,T.相手先会社コード ")
            sb_Sql.Append("    ,T.相手先担当者コード ")
            sb_Sql.Append("    ,T.発注日 ")
            sb_Sql.Append(" ORDER BY ")
            sb_Sql.Append("     T.発注日 DESC")
            sb_Sql.Append("    ,T.発注管理番号 ")


#End Region

            ' Runs the assembled query and returns the result as a DataTable.
            my_dt_Find = MySqlDB.SqlDB.SqlSelect(sb_Sql.ToString)

            With Me.spdSheet
                ' The active cell is moved to the top left before RowCount changes, so it never
                ' points past the new row count.
                .SetActiveCell(0, 0)
                .RowCount = my_dt_Find.Rows.Count

                If my_dt_Find.Rows.Count > 0 Then
                    ' The progress bar maximum equals the row count, and each row later advances
                    ' it by 1.
                    Call Me.Show_ProgressBar(my_dt_Find.Rows.Count, True)

                    For i_RowIndex = 0 To my_dt_Find.Rows.Count - 1
                        ' The cancel flag is checked once per row. Clearing the grid and returning
                        ' False makes FindClick show the cancel message and reset the flag.
                        If Me.IsCansel = True Then
                            .RowCount = 0
                            Return False
                        End If

                        '行の高さ設定（改行あり行分カレット位置ずれ防止）
                        .Rows.Get(i_RowIndex).Height = 45


#Region "１～３行目の計算処理(Format)"
                        '1行目(発注日)
                        s_Val = String.Empty
                        ' The 発注日 integer is formatted with the system day format; a null date
                        ' becomes 0 before formatting.
                        s_Val = s_Val & MyUtility.MyDateTime.Format(CInt(MyUtility.clsUtil.nz(my_dt_Find(i_RowIndex).Item("発注日"), 0)), Me.MySystem.Daykbn, True, "YMD", True, False)

                        'Spread表示 
                        .Cells(i_RowIndex, 0).Value = s_Val

                        '2行目(発注管理番号)
                        .Cells(i_RowIndex, 1).Value = CLng(MyUtility.clsUtil.nz(my_dt_Find(i_RowIndex).Item("発注管理番号"), 0)).ToString.PadLeft(10, " "c)

                        '3行目(INDEX-No)
                        .Cells(i_RowIndex, 2).Value = MyUtility.clsUtil.nz(my_dt_Find(i_RowIndex).Item("ＩＮＤＥＸＮｏ"), "").ToString

                        '4行目(相手先)
                        s_Val = String.Empty
                        ' Company and person names are joined with a line break; a null name
                        ' becomes an empty line instead of an error.
                        s_Val = s_Val & MyUtility.clsUtil.nz(my_dt_Find(i_RowIndex).Item("相手会社名"), "").ToString
                        s_Val = s_Val & System.Environment.NewLine
                        s_Val = s_Val & MyUtility.clsUtil.nz(my_dt_Find(i_RowIndex).Item("相手担当名"), "").ToString

                        'Spread表示 
                        .Cells(i_RowIndex, 3).Value = s_Val

#End Region

                        ' Advances the progress bar by one row.
                        Call Me.Update_ProgressBar(1)
                    Next

                    ' i_Col is used here as a row index; every filled row gets its back color
                    ' reset.
                    For i_Col = 0 To .RowCount - 1
                        .Rows(i_Col).ResetBackColor()
                    Next

                End If
            End With

        Catch ex As Exception

            ' After an exception my_dt_Find may still be Nothing, which the final Return treats as
            ' True.
            MyMessage.MessageManager.ExceptionMsg(ex)

        Finally
            ' Runs after a normal finish, a cancel return or an exception, so the form is never
            ' left locked.
            Call Me.Hide_ProgressBar()
            Me.Cursor = Cursors.Default
            Call Me.Set_ControlEnabled(True)
            Me.spdList.ResumeLayout()
            Me.spdList.Focus()

            ' Puts the active cell back on the first row after the list is refilled.
            Me.spdSheet.SetActiveCell(0, 0)


        End Try

        ' True is returned after an exception. The exception message has already been shown,
        ' so FindClick adds no second message.
        Return my_dt_Find Is Nothing OrElse my_dt_Find.Rows.Count > 0
    End Function
#End Region

    '******************************************************************************
    '終了処理
    '******************************************************************************
    #Region "ProcessClose"
    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessClose() As Boolean

        ' Nothing needs releasing on close, so close always proceeds.
        Return True

    End Function
#End Region

    '******************************************************************************
    'スプレッドダブルクリック
    '******************************************************************************
    #Region " spd_Ichiran_CellDoubleClick() "
    ''' <summary>
    ''' Only single mode reacts to a double-click; a successful ProcessSelect closes the form at
    ''' once. In multiple mode the user has to use the select key.
    ''' </summary>
    Private Sub spd_Ichiran_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spdList.CellDoubleClick

        Try

            If Me.Param("IsMultiple").ToString = "0" Then
                If Me.ProcessSelect Then Me.Close()
            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try

    End Sub
#End Region

    '******************************************************************************
    'スプレッドイベント
    '******************************************************************************
    #Region "spd_Ichiran_KeyDown"
    Private Sub spd_Ichiran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spdList.KeyDown

        Try

            ' Enter acts like a double-click, with the same single-mode limit.
            If e.KeyCode = Keys.Enter Then
                If Me.Param("IsMultiple").ToString = "0" Then
                    If Me.ProcessSelect Then Me.Close()
                End If
            End If

        Catch ex As Exception
            MyMessage.MessageManager.ExceptionMsg(ex)
        Finally
        End Try

    End Sub
#End Region

#Region "Private Function"
    '******************************************************************************
    'コントロールの使用可否設定
    '******************************************************************************
    #Region "Set_ControlEnabled"
    ''' <summary>
    ''' Inputs, grid and all three function keys are switched together. Re-enabling sets
    ''' FuncSelectEnabled to True whatever the display status chosen in ChangeFuncKeyEnabled.
    ''' </summary>
    Private Sub Set_ControlEnabled(ByVal bEnabled As Boolean)

        Me.dte_FromYmd.Enabled = bEnabled
        Me.dte_ToYmd.Enabled = bEnabled
        Me.txt_itemC.Enabled = bEnabled
        Me.txt_itemC.Enabled = bEnabled
        Me.spdList.Enabled = bEnabled


        Me.FuncSelectEnabled = bEnabled
        Me.FuncFindEnabled = bEnabled
        Me.FuncCloseEnabled = bEnabled

    End Sub
#End Region

#End Region

End Class
