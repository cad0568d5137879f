' Provides a lookup dialog for size codes. On load it sets up the function keys and the grid, then
' runs a search that fills one grid row per size with its code and two size names. When the form's
' IsMultiple parameter is "0", only the active row can be picked, by the select key, a
' double-click or Enter; otherwise every row in the grid's selections is picked. A pick stores the
' codes in SearchValue and the names in SearchName, with two names per row, and marks the result
' as fixed.
Imports MM = MyMessage.MessageManager
Imports MyUtility.clsUtil

Public Class frmSearchSize

    ''' <summary>
    ''' 検索条件列
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SpdCol
        ''' <summary>
        ''' Members double as grid column indexes: SizeCode is column 0, AsortName column 1 and
        ''' NefudaName column 2.
        ''' </summary>
        SizeCode
        AsortName
        NefudaName
    End Enum

#Region "Formイベント"

    ''' <summary>
    ''' Setup runs in a fixed order so the grid already exists before FindClick fills it; an empty
    ''' result only shows the not-found message, and the form stays open.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '初期処理設定
            SetFuncKeyProperty()

            'コントロール初期設定
            InitializeControl()

            'ファンクションボタン初期処理
            ChangeFuncKeyEnabled()

            'フォーム初期処理
            InitializeForm()

            '検索処理
            Call Me.FindClick()
            Me.Activate()

        Catch ex As Exception
            MM.ExceptionMsg(ex)
        Finally

        End Try

    End Sub

#End Region

#Region "画面初期設定"

    Protected Overrides Sub SetFuncKeyProperty()

        Me.FuncSelectEnabled = True   '選択F可
        Me.FuncFindVisible = True     '検索F可
        Me.FuncCloseVisible = True    '終了F可

    End Sub

    Protected Overrides Sub InitializeControl()

        Call Me.SetControlFormat()  'コントロールフォーマット設定
        Call Me.SetSpreadSheet() 'スプレッドシート設定
        Call Me.SetComboItem() 'コンボボックスリスト設定

    End Sub

    Protected Overrides Sub SetControlFormat()

    End Sub

    ''' <summary>
    ''' スプレッドシート定義処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetSpreadSheet()

        'スプレッドシートの行数を0行に設定
        Me.spdSheet.RowCount = 0

        '行列ヘッダーリサイズ
        Me.spdSheet.Columns.Default.Resizable = False   'サイズ変更不
        Me.spdSheet.Rows.Default.Resizable = False  '行高さ変更不

    End Sub

    ''' <summary>
    ''' コンボボックスフォーマット
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetComboItem()

    End Sub

    ''' <summary>
    ''' ファンクションキー押下制御
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub ChangeFuncKeyEnabled()
        Me.FuncSelectEnabled = True   '選択F可
        Me.FuncFindEnabled = True     '検索F可
        Me.FuncCloseEnabled = True    '終了F可
    End Sub

#End Region

#Region "ファンクションイベント"

    ''' <summary>
    ''' 選択処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function SelectClick() As Boolean

        Try

            ' ProcessSelect returns False when nothing is selected; after an exception is
            ' reported, control falls through to return True.
            Return Me.ProcessSelect()

        Catch ex As Exception
            MM.ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function

    ''' <summary>
    ''' 検索処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function FindClick() As Boolean

        Try
            ' ProcessFind returns False only when the query yields no rows, so the not-found
            ' message appears just in that case.
            If Not Me.ProcessFind Then
                MM.NotFoundMsg()
                Return False
            End If

        Catch ex As Exception
            MM.ExceptionMsg(ex)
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

            ' Any answer other than Yes returns False without calling ProcessClose.
            If MM.ComfirmeMsg(MM.MsgType.YesNo_EndConfirm) = System.Windows.Forms.DialogResult.Yes Then

                '終了処理
                Return Me.ProcessClose

            Else

                Return False

            End If

        Catch ex As Exception
            MM.ExceptionMsg(ex)
        Finally

        End Try

        Return True

    End Function


#End Region

#Region "選択処理"

    Protected Overrides Function ProcessSelect() As Boolean

        Dim Values As New ArrayList
        Dim Names As New ArrayList

        With Me.spdSheet
            ' "0" means single pick: only the active row is taken, and having no active row (index
            ' below 0) ends the pick with False.
            If Me.Param("IsMultiple").ToString() = "0" Then
                If .ActiveRowIndex < 0 Then
                    Return False
                End If

                Values.Add(.Cells(.ActiveRowIndex, SpdCol.SizeCode).Value)
                Names.Add(.Cells(.ActiveRowIndex, SpdCol.AsortName).Value)
                Names.Add(.Cells(.ActiveRowIndex, SpdCol.NefudaName).Value)
            Else
                Dim selectedCells As FarPoint.Win.Spread.Model.CellRange() = .GetSelections()
                If selectedCells.Count <= 0 Then
                    Return False
                End If

                For i As Integer = 0 To selectedCells.Count - 1
                    ' A selection whose Row is negative is taken to span every row. For example,
                    ' Row 3 with RowCount 2 covers rows 3 and 4, while Row -1 with 5 grid rows
                    ' covers rows 0 to 4.
                    Dim startRow As Integer = If(selectedCells(i).Row < 0, 0, selectedCells(i).Row)
                    Dim endRow As Integer = If(selectedCells(i).Row < 0, .RowCount, startRow + selectedCells(i).RowCount) - 1
                    For row As Integer = startRow To endRow
                        Values.Add(.Cells(row, SpdCol.SizeCode).Value)
                        Names.Add(.Cells(row, SpdCol.AsortName).Value)
                        Names.Add(.Cells(row, SpdCol.NefudaName).Value)
                    Next
                Next
            End If
        End With

        Me.IsSelect = True
        Me.SearchValue = Values
        Me.SearchName = Names
        ' SelectCount counts rows, so with 3 rows picked it is 3 while SearchName holds 6 entries.
        Me.SelectCount = Values.Count

        ' The pick is marked Fixed only after all three result properties are set.
        Me.FixedStatus = FixedType.Fixed

        Return True

    End Function

#End Region

#Region "検索処理"

    Protected Overrides Function ProcessFind() As Boolean

        '画面スプレッド初期設定
        Call Me.SetSpreadSheet()

        Dim dt As DataTable
        Dim Cols As New List(Of String)()

        '取得項目
        Cols.Add("サイズコード")

        Dim Condition As New List(Of String)()

        '取得条件
        Condition.Add("COALESCE(削除区分,0) = " & 0)

        If Not Me.Param("Condition").ToString() = String.Empty Then
            Condition.Add(Me.Param("Condition").ToString())
        End If

        dt = MySqlDB.SqlGet.サイズマスタ(Condition, Cols)

        With Me.spdSheet

            '該当データが存在しない場合
            If dt.Rows.Count = 0 Then
                .RowCount = 0
                Return False
            End If

            .RowCount = 0
            .RowCount = dt.Rows.Count

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each grid cell is given the string form of its column value, so all three
                ' columns hold text.
                .Cells(i, SpdCol.SizeCode).Value = nz(dt.Rows(i)("サイズコード"), "").ToString()
                .Cells(i, SpdCol.AsortName).Value = nz(dt.Rows(i)("アソート用サイズ名称"), "").ToString()
                .Cells(i, SpdCol.NefudaName).Value = nz(dt.Rows(i)("値札用サイズ名称"), "").ToString()
            Next

            ' The first row's code cell becomes active, so Enter or the select key picks that row
            ' straight away.
            Me.SetFocus(Me.spdList, 0, SpdCol.SizeCode)
            .SetActiveCell(0, SpdCol.SizeCode)
        End With

        Return True

    End Function

#End Region

#Region "終了処理"

    Protected Overrides Function ProcessClose() As Boolean

        ' Nothing needs releasing, so closing is never blocked here.
        Return True

    End Function

#End Region

#Region "スプレッドイベント"

    ''' <summary>
    ''' Acts only in single-pick mode, and the form closes only if ProcessSelect returned True; in
    ''' multi-pick mode a double-click does nothing.
    ''' </summary>
    Private Sub spdList_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spdList.CellDoubleClick
        Try
            If Me.Param("IsMultiple").ToString() = "0" Then
                If Me.ProcessSelect() Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

    Private Sub spdList_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles spdList.KeyDown
        Try
            ' Enter follows the same path as a double-click: single-pick mode only, closing the
            ' form after a successful pick.
            If e.KeyCode = Keys.Enter Then
                If Me.Param("IsMultiple").ToString() = "0" Then
                    If Me.ProcessSelect() Then
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        Finally
        End Try
    End Sub

#End Region

End Class
