' Shows a selection dialog that lists transaction records with no order number yet, filtered by
' import-date range, category and an item or product code, and passes the chosen rows back to the
' caller. Load sets up the function keys, controls and category combo, takes the category from the
' caller's Category parameter and relabels the grid headers to match. The find key runs
' ProcessFind, which builds one SQL query and fills the grid row by row behind a progress bar that
' can be cancelled, keeping the record key in a hidden column. The select key, a double-click or
' Enter runs ProcessSelect, which reads the hidden key, Index-No and Ref-No of the chosen rows
' into SearchValue. The IsMultiple parameter decides whether one row or every selected range is
' taken.
Imports CommonForm
Imports CommonForm.SearchForm
Imports CommonControl
Imports MyUtility
Imports MyMessage
Imports MySqlDB

Public Class frmSearchTorihiki
    '列調整
    Public Enum SpdCol As Integer
        Kbn = 0        '取引区分/データ区分  
        Ymd             '取込日/納期
        IndexNo         'Index-No
        RefNo           'Ref-No
        Nohinsaki       '納品先/得意先
        Itemc           'itemC/ItemName
        Suryo           '計算数量(予備含)
        HideKanriNo     '非表示管理番号
        HideHachuKanriNo '非表示発注管理番号
    End Enum
    ''' <summary>
    ''' Order matters here: InitializeControl fills the combo before the Category parameter is
    ''' written into it, and the headers are relabelled only after InitializeForm. Any exception is
    ''' swallowed, so a failed load shows no message.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'ファンクションキー情報設定 --------------------------------------------------
            SetFuncKeyProperty()

            'コントロール初期化
            InitializeControl()

            'ファンクションキー初期化
            ChangeFuncKeyEnabled()

            'フォーム初期化
            InitializeForm()

            ' The combo is disabled in SetControlFormat, so the category comes only from the
            ' caller. An empty Category selects the 全て entry that SetComboItem adds first.
            If Param("Category").ToString <> String.Empty Then
                Me.cmb_DataKbn.InValue = Param("Category").ToString
            Else
                Me.cmb_DataKbn.InValue = ""
            End If
            ' Headers follow the category the combo resolved to. Assortment shows ItemC,
            ' reduced-price and seal tags show product number and name, and any other value shows
            ' both labels. ExLabel4, the caption of the code filter, changes only in the first two
            ' cases.
            Dim tmpkbn As String = Me.cmb_DataKbn.OutValue
            Select Case tmpkbn
                Case DataKbn.Asort
                    Me.spdSheet.ColumnHeader.Cells(0, 0).Text = "取引区分" & vbNewLine & "データ区分"
                    Me.spdSheet.ColumnHeader.Cells(0, 1).Text = "取込日" & vbNewLine & "納　期"
                    Me.spdSheet.ColumnHeader.Cells(0, 2).Text = "Index-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 3).Text = "Ref-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 4).Text = "納品先" & vbNewLine & "得意先"
                    Me.spdSheet.ColumnHeader.Cells(0, 5).Text = "ItemC" & vbNewLine & "ItemName"
                    Me.spdSheet.ColumnHeader.Cells(0, 6).Text = "計算数量" & vbNewLine & "（予備含）"
                    Me.ExLabel4.Text = "ItemC"
                Case DataKbn.Nesage, DataKbn.SealNesage
                    Me.spdSheet.ColumnHeader.Cells(0, 0).Text = "取引区分" & vbNewLine & "データ区分"
                    Me.spdSheet.ColumnHeader.Cells(0, 1).Text = "取込日" & vbNewLine & "納　期"
                    Me.spdSheet.ColumnHeader.Cells(0, 2).Text = "Index-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 3).Text = "Ref-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 4).Text = "納品先" & vbNewLine & "得意先"
                    Me.spdSheet.ColumnHeader.Cells(0, 5).Text = "品　番" & vbNewLine & "品　名"
                    Me.spdSheet.ColumnHeader.Cells(0, 6).Text = "計算数量" & vbNewLine & "（予備含）"
                    Me.ExLabel4.Text = "品　番"
                Case Else
                    Me.spdSheet.ColumnHeader.Cells(0, 0).Text = "取引区分" & vbNewLine & "データ区分"
                    Me.spdSheet.ColumnHeader.Cells(0, 1).Text = "取込日" & vbNewLine & "納　期"
                    Me.spdSheet.ColumnHeader.Cells(0, 2).Text = "Index-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 3).Text = "Ref-No"
                    Me.spdSheet.ColumnHeader.Cells(0, 4).Text = "納品先" & vbNewLine & "得意先"
                    Me.spdSheet.ColumnHeader.Cells(0, 5).Text = "品　番(ItemC)" & vbNewLine & "品　名(ItemName)"
                    Me.spdSheet.ColumnHeader.Cells(0, 6).Text = "計算数量" & vbNewLine & "（予備含）"
            End Select

            ' The hidden columns still hold the record key and order key that ProcessSelect reads
            ' back.
            Me.spdSheet.Columns(SpdCol.HideKanriNo).Visible = False
            Me.spdSheet.Columns(SpdCol.HideHachuKanriNo).Visible = False
            Me.Activate()
            SetFocus(Me.dte_FromYmd)

        Catch ex As Exception
            '何もしない
        Finally

        End Try
    End Sub
#Region "オーバーライド"
    ''' <summary>
    ''' ファンクションキー情報設定
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub SetFuncKeyProperty()

        '実行ボタン
        Me.FuncSelectEnabled = True
        '検索ボタン
        Me.FuncFindVisible = True
        '終了ボタン
        Me.FuncCloseVisible = True

    End Sub
    ''' <summary>
    ''' コントロール初期設定
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub InitializeControl()

        'フォーマット設定
        SetControlFormat()
        'スプレッドシート設定
        SetSpreadSheet()
        'コンボボックス設定 
        SetComboItem()
    End Sub
    ''' <summary>
    ''' コントロールフォーマット設定
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub SetControlFormat()
        'コントロールフォーマット
        Call Format.SetDateFormat(Me.dte_FromYmd, FormLauncher.Launcher.MySystem.Daykbn, False)
        Call Format.SetDateFormat(Me.dte_ToYmd, FormLauncher.Launcher.MySystem.Daykbn, False)

        ' The default range runs from one month before today through today. Both values are passed
        ' as yyyyMMdd strings.
        Me.dte_FromYmd.InValue = Now.AddMonths(-1).ToString("yyyyMMdd")
        Me.dte_ToYmd.InValue = Now.ToString("yyyyMMdd")

        ' The code filter accepts up to 20 characters of any type. ProcessFind puts this text
        ' inside a LIKE pattern.
        Call Format.SetTextFormat(Me.txt_itemC, 20, Format.TextType.AllMix, False)
        Me.txt_itemC.ContentAlignment = ContentAlignment.MiddleLeft
        ' The category is locked here and is set only from the caller's parameter in Form_Load.
        Me.cmb_DataKbn.Enabled = False
        Me.spdSheet.RowCount = 0

    End Sub
    ''' <summary>
    ''' スプレッドシート設定
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub SetSpreadSheet()

        ' The sheet starts empty, and rows appear only after a find.
        Me.spdSheet.RowCount = 0

        'リサイズ禁止
        Me.spdSheet.Columns.Default.Resizable = False
        Me.spdSheet.Rows.Default.Resizable = False

    End Sub
    ''' <summary>
    ''' The combo values are what Form_Load and ProcessFind compare against DataKbn. ProcessFind
    ''' also converts the value to an integer for the 取引区分 filter. The first entry stands for all
    ''' categories.
    ''' </summary>
    Protected Overrides Sub SetComboItem()
        Me.cmb_DataKbn.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmb_DataKbn.ClearValue()
        Me.cmb_DataKbn.AddValue("", "全て")
        Me.cmb_DataKbn.AddValue("0", "0:アソート")
        Me.cmb_DataKbn.AddValue("1", "1:下げ値札")
        Me.cmb_DataKbn.AddValue("2", "2:シール値札")

    End Sub
    ''' <summary>
    ''' ファンクションキーEnabled制御
    ''' </summary>
    ''' <remarks>
    ''' 画面表示するボタンのEnabled制御を行う
    ''' </remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()

        'フォーム表示ステータス
        If Me.FormDisplayStatus = BaseForm.DisplayStatus.Display Then
            ' In Display status all three keys are enabled. In any other status only select is
            ' disabled, while find and close stay available.
            Me.FuncSelectEnabled = True
            Me.FuncFindEnabled = True
            Me.FuncCloseEnabled = True
        Else
            Me.FuncSelectEnabled = False
            Me.FuncFindEnabled = True
            Me.FuncCloseEnabled = True
        End If

    End Sub
    ''' <summary>
    ''' 実行ボタン押下時処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function SelectClick() As Boolean

        ' Returns whatever ProcessSelect returns. If it throws, the error is shown and the method
        ' falls through to return True.
        Try

            '選択処理 -------------------------------------------------
            Return ProcessSelect()
            '----------------------------------------------------------

        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function
    ''' <summary>
    ''' 検索ボタン押下時処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function FindClick() As Boolean
        ' A False from ProcessFind is reported in one of two ways. A user cancel is reported as
        ' such, and IsCansel is then cleared so the next search does not stop at its first row.
        ' Anything else is reported as nothing found.
        Try
            '検索処理 -------------------------------------------------
            If Not Me.ProcessFind() Then
                'キャンセルによるものか判定
                If Me.IsCansel Then
                    MessageManager.ErrorMsg("ユーザーにより中止されました")
                    Me.IsCansel = False
                Else
                    MessageManager.NotFoundMsg()
                End If
                Return False
            End If
            '----------------------------------------------------------
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try

        ' True is returned both after a successful find and after an exception that has already
        ' been shown to the user.
        Return True
    End Function
    ''' <summary>
    ''' 終了ボタン押下時処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function CloseClick() As Boolean
        Try

            ' ProcessClose runs only after the user confirms. Answering No returns False without
            ' calling it.
            If MessageManager.ComfirmeMsg(MessageManager.MsgType.Closed) = Windows.Forms.DialogResult.Yes Then
                '終了処理 -------------------------------------------------
                Return Me.ProcessClose()
                '----------------------------------------------------------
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
    ''' 選択時の処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>選択ボタン/ダブルクリック/エンターにて選択時の処理
    ''' セットすべき情報があればここでセットする
    ''' </remarks>
    Protected Overrides Function ProcessSelect() As Boolean

        Dim spd As FarPoint.Win.Spread.SheetView
        Dim strIndexNo As New ArrayList
        Dim strRefNo As New ArrayList
        ' One flat list carries three strings per chosen row, always in the order hidden key,
        ' Index-No, Ref-No. Two chosen rows therefore give six entries in that repeating order.
        Dim strKanriNo As New ArrayList
        Dim ar() As FarPoint.Win.Spread.Model.CellRange
        Dim i As Integer

        spd = Me.spdSheet

        ' With IsMultiple "0", only the active row is taken. An empty sheet returns False, so
        ' nothing is passed back.
        If Param("IsMultiple").ToString() = "0" Then
            If spd.RowCount = 0 Then
                Return False
            End If
            strKanriNo.Add(spd.Cells(spd.ActiveRowIndex, SpdCol.HideKanriNo).Value.ToString()) '非表示管理番号
            strKanriNo.Add(spd.Cells(spd.ActiveRowIndex, SpdCol.IndexNo).Value.ToString()) 'Index-No
            strKanriNo.Add(spd.Cells(spd.ActiveRowIndex, SpdCol.RefNo).Value.ToString()) 'Ref-No
        Else
            ' Otherwise each selection range is walked row by row using its Row and RowCount. For
            ' example, Row 2 with RowCount 3 adds rows 2, 3 and 4. A row covered by two
            ' overlapping ranges is added twice.
            ar = spd.GetSelections()
            If ar.Count <= 0 Then
                Return False
            End If
            For i = 0 To ar.Count - 1 Step 1
                For r As Integer = ar(i).Row To ar(i).Row + ar(i).RowCount - 1
                    strKanriNo.Add(spd.Cells(r, SpdCol.HideKanriNo).Value.ToString()) '非表示管理番号
                    strKanriNo.Add(spd.Cells(r, SpdCol.IndexNo).Value.ToString()) 'Index-No
                    strKanriNo.Add(spd.Cells(r, SpdCol.RefNo).Value.ToString()) 'Ref-No
                Next
            Next
        End If
        spd = Nothing

        ' SearchValue receives the key list built above. IsSelect and FixedStatus mark the
        ' selection as made.
        Me.IsSelect = True
        Me.SearchValue = strKanriNo
        Me.SearchValue2 = strRefNo
        Me.SearchName = strIndexNo
        Me.FixedStatus = BaseForm.FixedType.Fixed

        Return True
    End Function
    ''' <summary>
    ''' 検索処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>検索ボタンによる検索処理
    ''' </remarks>
    Protected Overrides Function ProcessFind() As Boolean
        ' dt stays Nothing if the query never returns.
        Dim dt As DataTable
        Dim ymd As Integer
        Try

            'コントロールの使用禁止
            Call Set_ControlEnabled(False)
            ' Filters and keys are disabled and the grid's layout is suspended while the sheet
            ' fills. The Finally block restores them on success, on cancel and on error.
            spdList.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor
            Me.Show_ProgressBar(0, False)

            Dim sbSQL As New System.Text.StringBuilder
            Dim strWhere As String = String.Empty
            Dim strValue As String = String.Empty

            'ワーニング対応 
            ymd = 0
            '取引
            strWhere &= " AND   COALESCE(T.削除区分,0) = " & "0" '有効データ

            ' The category condition is added only when the caller passed a Category. It uses the
            ' combo's value converted to an integer.
            If Param("Category").ToString <> String.Empty Then
                strWhere &= " AND   T.取引区分 = " & CInt(clsUtil.nz(Me.cmb_DataKbn.OutValue.ToString(), 0)).ToString
            End If

            ' Only records whose order number is null or 0 are listed.
            strWhere &= " AND   COALESCE(T.発注管理番号,0) = 0 "
            ' A bound whose value is 0 or 10101 adds no condition. Any other value is the yyyyMMdd
            ' integer and is compared directly with 取込日.
            If CInt(clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)) = 0 Or CInt(clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)) = 10101 Then
            Else
                strWhere &= " AND   T.取込日 >= " & CInt(clsUtil.nz(Me.dte_FromYmd.YMDValue, 0)).ToString
            End If
            If CInt(clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)) = 0 Or CInt(clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)) = 10101 Then
            Else
                strWhere &= " AND   T.取込日 <= " & CInt(clsUtil.nz(Me.dte_ToYmd.YMDValue, 0)).ToString
            End If

            ' The code text is matched as a substring of ＩｔｅｍＣ for assortment and of 品番 for
            ' reduced-price tags, with single quotes doubled so the text stays inside the SQL
            ' literal. Seal tags and the all case ignore the text box.
            Select Case cmb_DataKbn.OutValue
                Case DataKbn.Asort
                    If clsUtil.nz(Me.txt_itemC.OutValue(), "").ToString().Length = 0 Then
                    Else
                        strWhere &= " AND   T.ＩｔｅｍＣ LIKE  '%" & clsUtil.nz(Me.txt_itemC.OutValue(), "").ToString().Replace("'", "''") & "%'"
                    End If
                Case DataKbn.Nesage
                    If clsUtil.nz(Me.txt_itemC.OutValue(), "").ToString().Length = 0 Then
                    Else
                        strWhere &= " AND   T.品番 LIKE  '%" & clsUtil.nz(Me.txt_itemC.OutValue(), "").ToString().Replace("'", "''") & "%'"
                    End If
            End Select
            '追加条件があればセット
            If Param("Condition").ToString <> String.Empty Then
                ' The caller's Condition is appended as raw SQL after AND.
                strWhere &= " AND " & Param("Condition").ToString
            End If

            sbSQL.Length = 0

            sbSQL.Append(" SELECT ")
            sbSQL.Append("     T.削除区分 ")
            sbSQL.Append("    ,T.更新端末 ")
            sbSQL.Append("    ,T.更新日時 ")
            sbSQL.Append("    ,T.取込日 ")
            sbSQL.Append("    ,T.取込時間 ")
            sbSQL.Append("    ,T.取引区分 ")
            sbSQL.Append("    ,T.管理番号 ")
            sbSQL.Append("    ,T.枝番 ")
            sbSQL.Append("    ,T.ＩｔｅｍＣ ")
            sbSQL.Append("    ,T.ＩｔｅｍＮａｍｅ ")
            sbSQL.Append("    ,T.品番 ")
            sbSQL.Append("    ,T.品名 ")
            sbSQL.Append("    ,T.ＲｅｆＮｏ ")
            sbSQL.Append("    ,T.ＩＮＤＥＸＮｏ ")
            sbSQL.Append("    ,T.納品先コード ")
            sbSQL.Append("    ,T.得意先コード ")
            sbSQL.Append("    ,T.データ区分 ")
            sbSQL.Append("    ,T.納期 ")
            sbSQL.Append("    ,T.計算数量 ")
            sbSQL.Append("    ,T.発注管理番号 ")
            ' The left joins keep transactions whose customer or delivery code has no master row,
            ' and COALESCE turns the missing name into an empty string.
            sbSQL.Append("    ,COALESCE(TK.得意先名,'')   AS 得意先名")
            sbSQL.Append("    ,COALESCE(NH.区分名称,'')   AS 納品先名")
            sbSQL.Append(" FROM ")
            sbSQL.Append("    T_TORIHIKI T")

            sbSQL.Append("       LEFT JOIN M_TOKUI  TK ON T.得意先コード        = TK.得意先コード")
            sbSQL.Append("       LEFT JOIN M_MEISYO NH ON T.納品先コード        = NH.区分ＩＤコード")

            ' WHERE 1 = 1 lets every collected condition begin with AND.
            sbSQL.Append(" WHERE 1 = 1 ")
            If strWhere.Length = 0 Then
            Else
                sbSQL.Append("    " & strWhere)
            End If

            ' Rows come back sorted by category, then import date, then Index-No.
            sbSQL.Append(" ORDER BY ")
            sbSQL.Append("     T.取引区分")
            sbSQL.Append("    ,T.取込日 ")
            sbSQL.Append("    ,T.ＩＮＤＥＸＮｏ ")

            dt = SqlDB.SqlSelect(sbSQL.ToString())

            With Me.spdSheet

                ' RowCount is set to the result size up front, so an empty result clears the grid
                ' of the previous search.
                .SetActiveCell(0, 0)
                .RowCount = dt.Rows.Count

                If dt.Rows.Count > 0 Then

                    'プログレスバーの設定
                    Me.Show_ProgressBar(dt.Rows.Count, True)

                    For i As Integer = 0 To dt.Rows.Count - 1

                        ' IsCansel is checked before each row. A cancel empties the sheet and
                        ' returns False, which FindClick reports as a stop by the user.
                        If Me.IsCansel = True Then
                            .RowCount = 0
                            Return False
                        End If
                        .Rows.Get(i).Height = 45.0F
                        ' The first cell has two lines: the 取引区分 label above and the データ区分 label
                        ' below.
                        strValue = String.Empty
                        '取引区分/データ区分
                        '取引区分
                        Select Case CInt(clsUtil.nz(dt(i).Item("取引区分"), 0))
                            ' Only the Asort and Nesage 取引区分 values get a label. Any other value
                            ' leaves the first line blank, while データ区分 also has a seal-tag label.
                            Case EnumGlobals.DataKbn.Asort
                                strValue &= "ｱｿｰﾄ"
                            Case EnumGlobals.DataKbn.Nesage
                                strValue &= "値札"
                        End Select
                        strValue &= System.Environment.NewLine
                        'データ区分
                        Select Case CInt(clsUtil.nz(dt(i).Item("データ区分"), 0))
                            Case EnumGlobals.DataKbn.Asort
                                strValue &= "ｱｿｰﾄ"
                            Case EnumGlobals.DataKbn.Nesage
                                strValue &= "下げ値札"
                            Case EnumGlobals.DataKbn.SealNesage
                                strValue &= "シール値札"
                        End Select

                        .Cells(i, SpdCol.Kbn).Value = strValue

                        strValue = String.Empty
                        '取込日/納期
                        '取込み日
                        strValue &= MyUtility.MyDateTime.Format(CInt(clsUtil.nz(dt(i).Item("取込日"), 0)), MySystem.Daykbn, True, "YMD", True, False)
                        strValue &= System.Environment.NewLine
                        '納期
                        If IsDate(clsUtil.nz(dt(i).Item("納期"), "").ToString()) Then
                            Dim tmpDate As Date
                            tmpDate = CType(clsUtil.nz(dt(i).Item("納期"), "").ToString(), Date)
                            ymd = CInt(tmpDate.ToString("yyyyMMdd"))
                            strValue &= MyUtility.MyDateTime.Format(ymd, MySystem.Daykbn, True, "YMD", True, False)
                        Else
                            '納期が日付でない場合は何もセットしない
                        End If

                        .Cells(i, SpdCol.Ymd).Value = strValue

                        .Cells(i, SpdCol.IndexNo).Value = clsUtil.nz(dt(i).Item("ＩＮＤＥＸＮｏ"), "").ToString()
                        .Cells(i, SpdCol.RefNo).Value = clsUtil.nz(dt(i).Item("ＲｅｆＮｏ"), "").ToString()

                        strValue = String.Empty
                        ' The delivery name goes above the customer name, and either line is empty
                        ' when its join found no row.
                        strValue &= clsUtil.nz(dt(i).Item("納品先名"), "").ToString()
                        strValue &= System.Environment.NewLine
                        strValue &= clsUtil.nz(dt(i).Item("得意先名"), "").ToString()
                        .Cells(i, SpdCol.Nohinsaki).Value = strValue
                        strValue = String.Empty

                        '取引区分と値札区分で出力する項目が異なる
                        '取引区分
                        Select Case CInt(clsUtil.nz(dt(i).Item("取引区分"), 0))
                            ' The item cell shows code and name: the ItemC pair for assortment and
                            ' the product pair for reduced-price tags. Any other 取引区分 leaves the
                            ' cell empty.
                            Case EnumGlobals.DataKbn.Asort
                                strValue &= clsUtil.nz(dt(i).Item("ＩｔｅｍＣ"), "").ToString()
                                strValue &= System.Environment.NewLine
                                strValue &= clsUtil.nz(dt(i).Item("ＩｔｅｍＮａｍｅ"), "").ToString()
                            Case EnumGlobals.DataKbn.Nesage
                                strValue &= clsUtil.nz(dt(i).Item("品番"), "").ToString()
                                strValue &= System.Environment.NewLine
                                strValue &= clsUtil.nz(dt(i).Item("品名"), "").ToString()
                        End Select

                        .Cells(i, SpdCol.Itemc).Value = strValue

                        '計算数量（予備含）
                        Dim suryo As Decimal = clsUtil.nz(dt(i).Item("計算数量"), 0)
                        ' The "#,#" format groups thousands, so 12345 becomes 12,345 and a
                        ' quantity of 0 becomes an empty string.
                        strValue = suryo.ToString("#,#")
                        .Cells(i, SpdCol.Suryo).Value = strValue

                        '非表示項目
                        .Cells(i, SpdCol.HideKanriNo).Value = clsUtil.nz(dt(i).Item("管理番号"), 0).ToString()
                        ' The order-number column always ends up "0" here, because the query keeps
                        ' only rows whose 発注管理番号 is null or 0.
                        .Cells(i, SpdCol.HideHachuKanriNo).Value = clsUtil.nz(dt(i).Item("発注管理番号"), 0).ToString()

                        Me.Update_ProgressBar(1)
                    Next

                    ' Each row's back colour is reset to the sheet default once all rows are
                    ' filled.
                    For i As Integer = 0 To .RowCount - 1
                        .Rows(i).ResetBackColor()
                    Next

                End If

            End With


        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally
            ' This runs on success, cancel and error alike: it hides the progress bar, restores
            ' the cursor and controls, and returns focus to the grid's first cell.
            Me.Hide_ProgressBar()
            Me.Cursor = Cursors.Default
            'コントロールの使用禁止解除
            Call Set_ControlEnabled(True)
            spdList.ResumeLayout()
            spdList.Focus()
            Me.spdSheet.SetActiveCell(0, 0)
        End Try


        ' The result is True when rows were found, and also when dt is Nothing because the query
        ' threw. Only an empty result gives False here; a cancel has already returned False above.
        Return dt Is Nothing OrElse dt.Rows.Count > 0

    End Function
    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>基本的にフォーム終了</remarks>
    Protected Overrides Function ProcessClose() As Boolean

        ' There is nothing to release, so this always returns True.
        Return True

    End Function
#End Region

#Region "イベント・プロシージャ"
    ''' <summary>
    ''' スプレッドセルダブルクリックイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub spd_Ichiran_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spdList.CellDoubleClick
        ' A double-click selects and closes only in single-selection mode. In multiple mode the
        ' select key must be used. The form closes only when ProcessSelect found a row.
        Try
            If Param("IsMultiple").ToString() = "0" Then
                If Me.ProcessSelect() Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' スプレッドセルキー押下イベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub spd_Ichiran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spdList.KeyDown
        Try
            ' Enter behaves like a double-click: it works in single mode only and closes the form
            ' only after a successful selection.
            If e.KeyCode = Keys.Enter Then
                If Param("IsMultiple").ToString() = "0" Then
                    If Me.ProcessSelect Then
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageManager.ExceptionMsg(ex)
        Finally

        End Try
    End Sub
#End Region
#Region "メソッド"
    ''' <summary>
    ''' ProcessFind turns these off at its start and on again in its Finally block, so filters and
    ''' function keys cannot be used mid-search. Turning them on sets select to True whatever the
    ''' display status that ChangeFuncKeyEnabled checks.
    ''' </summary>
    Private Sub Set_ControlEnabled(ByVal bEnabled As Boolean)
        'コントロールの使用禁止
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
End Class
