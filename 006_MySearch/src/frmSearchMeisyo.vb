Imports MM = MyMessage.MessageManager
Imports MyUtility.clsUtil

''' <summary>
''' Lists the 名称マスタ entries for one category and returns the chosen code/name pairs to the caller
''' through SearchValue and SearchName.
''' </summary>
Public Class frmSearchMeisyo

    ''' <summary>
    ''' 検索結果列
    ''' </summary>
    Public Enum SpdCol
        ''' <summary>
        ''' The numeric values 0 and 1 are used directly as spread column indexes.
        ''' </summary>
        KubunCode
        KubunName
    End Enum

#Region "Formイベント"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The order is function-key properties, controls, enabled states, then the form. After
            ' that the search runs straight away, so the list is filled when the form opens.
            SetFuncKeyProperty()
            InitializeControl()
            ChangeFuncKeyEnabled()
            InitializeForm()

            '検索処理
            Call Me.FindClick()
            Me.Activate()

        Catch ex As Exception
            MM.ExceptionMsg(ex)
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
        Call Me.SetControlFormat()
        Call Me.SetSpreadSheet()
        Call Me.SetComboItem()
    End Sub

    Protected Overrides Sub SetControlFormat()
    End Sub

    Protected Overrides Sub SetSpreadSheet()
        ' Setting RowCount to 0 clears earlier results. ProcessFind calls this method before
        ' loading.
        Me.spdSheet.RowCount = 0
        Me.spdSheet.Columns.Default.Resizable = False
        Me.spdSheet.Rows.Default.Resizable = False
    End Sub

    Protected Overrides Sub SetComboItem()
    End Sub

    Protected Overrides Sub ChangeFuncKeyEnabled()
        Me.FuncSelectEnabled = True
        Me.FuncFindEnabled = True
        Me.FuncCloseEnabled = True
    End Sub

#End Region

#Region "ファンクションイベント"

    Protected Overrides Function SelectClick() As Boolean
        Try
            ' When ProcessSelect returns False (no row to take), that value is passed back. Only
            ' an exception falls through to True.
            Return Me.ProcessSelect()
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function FindClick() As Boolean
        Try
            ' False from ProcessFind means the query returned no rows. The not-found message is
            ' shown, and the grid stays empty because it was cleared first.
            If Not Me.ProcessFind Then
                MM.NotFoundMsg()
                Return False
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        End Try
        Return True
    End Function

    Protected Overrides Function CloseClick() As Boolean
        Try
            ' ProcessClose runs only when the user answers Yes. Any other answer returns False.
            If MM.ComfirmeMsg(MM.MsgType.YesNo_EndConfirm) = System.Windows.Forms.DialogResult.Yes Then
                Return Me.ProcessClose
            Else
                Return False
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        End Try
        Return True
    End Function

#End Region

#Region "選択処理"

    ''' <summary>
    ''' 選択行の区分コードを SearchValue に、区分名称を SearchName に返す
    ''' </summary>
    Protected Overrides Function ProcessSelect() As Boolean

        Dim Values As New ArrayList
        Dim Names As New ArrayList

        With Me.spdSheet
            ' An IsMultiple value of "0" means single selection, which takes the active row. Any
            ' other value gathers every selected range.
            If Me.Param("IsMultiple").ToString() = "0" Then
                ' With no active row or an empty list there is nothing to return, and the result
                ' fields are left unchanged.
                If .ActiveRowIndex < 0 OrElse .RowCount = 0 Then
                    Return False
                End If
                Values.Add(.Cells(.ActiveRowIndex, SpdCol.KubunCode).Value)
                Names.Add(.Cells(.ActiveRowIndex, SpdCol.KubunName).Value)
            Else
                For Each cr As FarPoint.Win.Spread.Model.CellRange In .GetSelections()
                    ' A negative cr.Row means the range spans all rows, so rows 0 to RowCount-1
                    ' are taken. Otherwise Row 3 with RowCount 2 gives rows 3 and 4. A row inside
                    ' two overlapping ranges is added twice.
                    Dim startRow As Integer = If(cr.Row < 0, 0, cr.Row)
                    Dim endRow As Integer = If(cr.Row < 0, .RowCount, startRow + cr.RowCount) - 1
                    For row As Integer = startRow To endRow
                        Values.Add(.Cells(row, SpdCol.KubunCode).Value)
                        Names.Add(.Cells(row, SpdCol.KubunName).Value)
                    Next
                Next
                If Values.Count = 0 Then
                    Return False
                End If
            End If
        End With

        ' Values and Names are filled in step, so a code and its name share the same index.
        ' SelectCount equals the number of entries.
        Me.IsSelect = True
        Me.SearchValue = Values
        Me.SearchName = Names
        Me.SelectCount = Values.Count
        Me.FixedStatus = FixedType.Fixed

        Return True

    End Function

#End Region

#Region "検索処理"

    ''' <summary>
    ''' 名称マスタから Category の区分ＩＤの削除されていない行を一覧表示する
    ''' </summary>
    Protected Overrides Function ProcessFind() As Boolean

        Call Me.SetSpreadSheet()

        Dim Condition As New List(Of String)()
        Condition.Add("COALESCE(削除区分,0) = 0")
        ' Val keeps only the leading number, so "12abc" gives 12 and text with no digits gives 0.
        Condition.Add("区分ＩＤ = " & CInt(Val(Me.Param("Category").ToString())))
        If Not Me.Param("Condition").ToString() = String.Empty Then
            ' A non-empty Condition parameter is added as extra condition text, exactly as given.
            Condition.Add(Me.Param("Condition").ToString())
        End If

        Dim Order As New List(Of String)()
        Order.Add("区分コード")

        Dim dt As DataTable = MySqlDB.SqlGet.名称マスタ(Condition, Order)

        With Me.spdSheet
            If dt.Rows.Count = 0 Then
                Return False
            End If

            .RowCount = dt.Rows.Count
            For i As Integer = 0 To dt.Rows.Count - 1
                ' nz turns a null column value into an empty string before it is stored.
                .Cells(i, SpdCol.KubunCode).Value = nz(dt.Rows(i)("区分コード"), "").ToString()
                .Cells(i, SpdCol.KubunName).Value = nz(dt.Rows(i)("区分名称"), "").ToString()
            Next

            ' The first row becomes the active cell, so Enter or a double-click can select it at
            ' once.
            Me.SetFocus(Me.spdList, 0, SpdCol.KubunCode)
            .SetActiveCell(0, SpdCol.KubunCode)
        End With

        Return True

    End Function

#End Region

#Region "終了処理"

    Protected Overrides Function ProcessClose() As Boolean
        ' Always returns True, so a confirmed close is never blocked.
        Return True
    End Function

#End Region

#Region "スプレッドイベント"

    Private Sub spdList_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spdList.CellDoubleClick
        Try
            ' A double-click selects and closes only in single-selection mode. In multiple mode
            ' the select key must be used.
            If Me.Param("IsMultiple").ToString() = "0" Then
                If Me.ProcessSelect() Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        End Try
    End Sub

    Private Sub spdList_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles spdList.KeyDown
        Try
            ' Enter follows the same rule as a double-click. The form closes only if ProcessSelect
            ' found a row.
            If e.KeyCode = Keys.Enter AndAlso Me.Param("IsMultiple").ToString() = "0" Then
                If Me.ProcessSelect() Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MM.ExceptionMsg(ex)
        End Try
    End Sub

#End Region

End Class
