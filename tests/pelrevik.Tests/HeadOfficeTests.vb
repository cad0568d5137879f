Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports MyPrintMaster
Imports pelrevik

''' <summary>MSE201 (本社用データ生成): lists the unstamped purchase-order lines, stamps the ticked ones and previews the head-office sales report.</summary>
Public Class HeadOfficeTests
    Implements IDisposable

    ' Orders 8880001-8880004 of customers 88801 / 88802, delivered to a taxed (10404881), a tax-free (10408881) and an unlisted place.
    Private ReadOnly _login As New frmLogin
    ''' <summary>
    ''' The host form is the container that ShowFormMenu places the screen into, through the panel
    ''' the constructor adds.
    ''' </summary>
    Private ReadOnly _host As New Form With {.Size = New Size(1100, 800)}
    Private ReadOnly _screen As New MSE201

    ''' <summary>
    ''' xUnit builds a new instance for every test. Each test therefore reseeds the rows, logs in
    ''' again and gets a newly shown screen, and Dispose undoes all of it.
    ''' </summary>
    Public Sub New()
        ' Cleanup runs before inserting, so rows left by a run that never reached Dispose cannot
        ' duplicate the seeded keys.
        Cleanup()
        ' Two kind-104 names: 10404881 is listed as taxed and 10408881 as tax-free. A line whose
        ' place matches neither gets blank tax and price columns.
        Db.Exec("INSERT INTO M_MEISYO (削除区分, 区分ＩＤ, 区分コード, 区分ＩＤコード, 区分名称) VALUES (0, 104, 4881, 10404881, '課税納品先'), (0, 104, 8881, 10408881, '非課税納品先')")
        ' Customer 88801 has both assort prices (12.5/10) and tag prices (3/2). Customer 88802 has
        ' only assort prices (20/15), with zero tag prices.
        Db.Exec("INSERT INTO M_TOKUI (得意先コード, 削除区分, 得意先名, 本社用得意先コード, 本社用品名得意先, 売単価課税アソート, 入単価課税アソート, 売単価非課税下げ値札, 入単価非課税下げ値札) " &
                "VALUES (88801, 0, '本社得意先A', 'H881', '本社品名A', 12.5, 10, 3, 2), (88802, 0, '本社得意先B', 'H882', '本社品名B', 20, 15, 0, 0)")
        ' Each triple is (number, kind, customer). t(1) binds @p0 and fills both 取引区分 and データ区分;
        ' t(0) binds @p1 and fills both 管理番号 and 発注管理番号.
        For Each t In {({8880001, 0, 88801}), ({8880001, 1, 88801}), ({8880001, 2, 88801}), ({8880002, 0, 88802})}
            Db.Exec("INSERT INTO T_TORIHIKI (削除区分, 取引区分, 管理番号, 枝番, 得意先コード, データ区分, 発注管理番号) VALUES (0, @p0, @p1, 0, @p2, @p0, @p1)", t(1), t(0), t(2))
        Next
        Line(8880001, 1, 0, 10404881, "ST-1", 120, "IDX-2")
        Line(8880001, 2, 1, 10408881, "ST-2", 30, "IDX-1")
        ' Place 0 matches no seeded name, which is the empty-tax case asserted in the view test.
        Line(8880001, 3, 2, 0, "ST-9", 5, "IDX-9")
        Line(8880002, 1, 0, 10404881, "ST-3", 50, "IDX-3")
        ' Order 8880003 already carries a stamp and 8880004 is marked deleted. The view must list
        ' neither.
        Line(8880003, 1, 0, 10404881, "ST-4", 1, "IDX-4", 20990101)
        Line(8880004, 1, 0, 10404881, "ST-5", 1, "IDX-5", 0, 1)
        ' The connection is closed only when open, so the login's Load connects from a closed
        ' state.
        If MySqlDB.SqlDB.Connection.State = ConnectionState.Open Then MySqlDB.SqlDB.Sql_Disconnect()   ' left open by another class
        _login.Show()   ' its Load sets Launcher's colours, system and user and connects, as at start-up
        _login.Hide()
        ' Set after the login so it overrides the user that Load sets. The report header is
        ' expected to show this name.
        Launcher.UserInfo.LoginNM = "本社担当"
        Dim panel As New Panel With {.Dock = DockStyle.Fill}
        _host.Controls.Add(panel)
        _host.Show()
        ' ShowFormMenu embeds the screen in the panel. DoEvents lets its Load run before a test
        ' touches its controls.
        Launcher.ShowFormMenu(_screen, _host, panel, 0)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Optional stamped 0 means not yet stamped, and deleted 0 means live.
    ''' </summary>
    Private Shared Sub Line(no As Integer, gyo As Integer, kind As Integer, place As Integer, item As String, qty As Integer, index As String, Optional stamped As Integer = 0, Optional deleted As Integer = 0)
        Db.Exec("INSERT INTO T_HACHU (発注管理番号, 発注行番号, 削除区分, 発注日, ＲｅｆＮｏ, ＩＮＤＥＸＮｏ, ＩＮＶＯＩＣＥＮｏ, 本社用売上日, 明細データ区分, 明細ファイル名, 明細主な品番, 明細数量, 明細納品先コード, 明細希望納期) " &
                "VALUES (@p0, @p1, @p2, 20990301, @p9, @p3, @p10, @p4, @p5, @p11, @p6, @p7, @p8, '2099/03/05')",
                no, gyo, deleted, index, stamped, kind, item, qty, place, "R" & gyo, "INV" & gyo, "F" & gyo)
    End Sub

    ''' <summary>
    ''' Deletes exactly the key ranges the constructor seeds, order tables before the masters.
    ''' </summary>
    Private Shared Sub Cleanup()
        Db.Exec("DELETE FROM T_HACHU WHERE 発注管理番号 BETWEEN 8880001 AND 8880004")
        Db.Exec("DELETE FROM T_TORIHIKI WHERE 管理番号 BETWEEN 8880001 AND 8880004")
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード IN (88801, 88802)")
        Db.Exec("DELETE FROM M_MEISYO WHERE 区分ＩＤコード IN (10404881, 10408881)")
    End Sub

    ''' <summary>
    ''' Closing the login disconnects the program's connection. Cleanup still works after that
    ''' because Db opens its own connection.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        _login.Close()   ' disconnects
        Cleanup()
    End Sub

    Private ReadOnly Property Sheet As SheetView
        Get
            ' Looked up on each access, so it always reads the grid the screen currently holds.
            Return Find(Of FpSpread)(_screen, "spdList").ActiveSheet
        End Get
    End Property

    ' the grid row of an order line (hidden columns 15 and 16), -1 when it is not listed
    Private Function RowOf(no As Integer, gyo As Integer) As Integer
        ' Scans every row comparing text. Column 15 holds the order number and column 16 the line
        ' number.
        For r As Integer = 0 To Sheet.RowCount - 1
            If Sheet.Cells(r, 15).Text = no.ToString() AndAlso Sheet.Cells(r, 16).Text = gyo.ToString() Then Return r
        Next
        Return -1
    End Function

    Private ReadOnly Property Menu As ContextMenuStrip
        Get
            ' MenuAction is a non-public property, so it is read by reflection.
            Return CType(GetType(MSE201).GetProperty("MenuAction", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_screen), ContextMenuStrip)
        End Get
    End Property

    Private Function Listed(r As Integer) As String()
        ' Returns columns 1 to 14 and then 19. For c up to 14, index c-1 is column c; index 14 is
        ' column 19. Column 0, the check box, is left out.
        Return Enumerable.Range(1, 14).Concat({19}).Select(Function(c) Sheet.Cells(r, c).Text).ToArray()
    End Function

    ''' <summary>
    ''' Message boxes raised during the click are answered in the order given. The Texts list is
    ''' still returned after Dispose, and Dispose rethrows any failure from a form action.
    ''' </summary>
    Private Function Press(button As String, ParamArray answers() As DialogResult) As List(Of String)
        Using d As New Dialogs(answers)
            Find(Of Button)(_screen, button).PerformClick()
            Return d.Texts
        End Using
    End Function

    Private Sub SetDate(day As String)
        ' InValue takes a yyyymmdd string, and an empty string leaves the date blank.
        CType(Find(Of Control)(_screen, "dte_SyoriYmdStart"), CommonControl.ExDate).InValue = day
    End Sub

    ' Enter on the date lists, as the View key does
    Private Sub EnterDate()
        ' Focus first so the control is in the state it has during a real key press. The protected
        ' OnKeyDown is then invoked with Enter, which the screen handles like View.
        Dim dte As Control = Find(Of Control)(_screen, "dte_SyoriYmdStart")
        dte.Focus()
        dte.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dte, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function Stamp(no As Integer, gyo As Integer) As Integer
        ' COALESCE maps a NULL stamp to 0, so unstamped and never-stamped lines both read as 0.
        ' Rows(0) requires the line to exist.
        Return CInt(Db.Query("SELECT COALESCE(本社用売上日, 0) FROM T_HACHU WHERE 発注管理番号 = @p0 AND 発注行番号 = @p1", no, gyo).Rows(0)(0))
    End Function

    <Fact>
    Public Sub ViewListsUnstampedLinesWithCustomerPricesAndTax()
        SetDate("20990401")
        Press("FuncView")
        Assert.Equal({"2099/03/01", "アソート", "F1", "IDX-2", "R1", "INV1", "ｱｿｰﾄｼｰﾙ ST-1", "課税納品先", " 3/ 5", "H881", "120", "課税", "12.50", "10.00", "本社得意先A"}, Listed(RowOf(8880001, 1)))
        ' The kind-1 line to the tax-free place shows 下げ値札, 非課税 and the tag prices 3.00/2.00.
        Assert.Equal({"下げ値札", "非課税納品先", "非課税", "3.00", "2.00"}, {2, 8, 12, 13, 14}.Select(Function(c) Listed(RowOf(8880001, 2))(c - 1)))
        Assert.Equal({"", "", ""}, {12, 13, 14}.Select(Function(c) Listed(RowOf(8880001, 3))(c - 1)))   ' place in neither range
        Assert.Equal({"H882", "課税", "20.00", "15.00"}, {10, 12, 13, 14}.Select(Function(c) Listed(RowOf(8880002, 1))(c - 1)))
        Assert.Equal(-1, RowOf(8880003, 1))   ' already stamped
        Assert.Equal(-1, RowOf(8880004, 1))   ' deleted
        ' Data cells are locked while the check box column stays editable.
        Assert.True(Sheet.Cells(0, 1).Locked)
        Assert.False(Sheet.Cells(0, 0).Locked)
    End Sub

    <Fact>
    Public Sub EmptyDateIsRefused()
        ' An empty date makes View show exactly one refusal and list no rows.
        SetDate("")
        Assert.Equal({"本社売上日が未入力です。"}, Press("FuncView"))
        Assert.Equal(0, Sheet.RowCount)
    End Sub

    ' Enter on the date lists; one line ticked by its check box, two by the right-click menu; Save stamps them and previews the report.
    <Fact>
    Public Sub SaveStampsTheTickedLinesAndPreviewsTheReportByCustomer()
        SetDate("20990402")
        ' The date text is captured as displayed, so the report header can be compared whatever
        ' format the control uses.
        Dim shown As String = Find(Of Control)(_screen, "dte_SyoriYmdStart").Text
        EnterDate()
        Dim spd As Control = Find(Of Control)(_screen, "spdList")
        ' The spread control hosts exactly one DataGridView. Its protected mouse handlers are
        ' invoked by reflection to act as real clicks.
        Dim grid As DataGridView = spd.Controls.OfType(Of DataGridView).Single()
        ' Lets the listing that Enter starts finish before rows are looked up.
        Application.DoEvents()
        grid.GetType().GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellMouseEventArgs(0, RowOf(8880001, 1), 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
        For Each r As Integer In {RowOf(8880001, 2), RowOf(8880002, 1)}
            ' The active cell picks the row that MenuAction1 ticks after the right click.
            Sheet.SetActiveCell(r, 3)
            grid.GetType().GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Right, 1, 20, 40, 0)})
            Assert.True(Menu.Visible)
            Menu.Items("MenuAction1").PerformClick()
            ' The menu is closed so the next right click must reopen it, which keeps the Visible
            ' check meaningful.
            Menu.Close()
        Next

        Dim page As New List(Of String())
        Dim texts As List(Of String)
        ' Yes answers the save confirmation. The ViewerDialog action copies every preview row as
        ' strings and then closes the viewer, which lets the Save click return.
        Using answers As New Dialogs(DialogResult.Yes)
            answers.OnForm(Of ViewerDialog)(Sub(v)
                                                Dim g As DataGridView = Find(Of DataGridView)(v, "grdPage")
                                                page.AddRange(g.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()))
                                                v.Close()
                                            End Sub)
            Find(Of Button)(_screen, "FuncSave").PerformClick()
            texts = answers.Texts
        End Using

        Assert.Equal({"登録します。よろしいですか？"}, texts)
        Assert.Equal({20990402, 20990402, 0, 20990402}, {Stamp(8880001, 1), Stamp(8880001, 2), Stamp(8880001, 3), Stamp(8880002, 1)})
        ' sheet rows 2, 5 (banner), 6 (heads), 7, 9 (other tax: a blank row, no banner), 11 (next customer's banner), 13
        Assert.Equal({shown, "本社担当"}, {page(1)(1), page(1)(10)})
        ' Banner rows carry each customer's name, and the heading row has 品名 in column 2.
        Assert.Equal({"受注先 本社得意先A", "品名", "受注先 本社得意先B"}, {page(4)(1), page(5)(2), page(10)(1)})
        ' The order of customer A's two tax groups is not fixed. If row 6 is 課税, the taxed line is
        ' at 6 and the tax-free one at 8; otherwise the two swap, and 14 - first gives the other
        ' index.
        Dim first As Integer = If(page(6)(0) = "課税", 6, 8), second As Integer = 14 - first
        ' Place name and delivery day are joined in one cell, and column 10 is empty.
        Assert.Equal({"課税", "本社品名A", "ｱｿｰﾄｼｰﾙ ST-1", "120", "12.50", "IDX-2", "R1", "INV1", "課税納品先  3/ 5", "10.00", "", "H881"}, page(first).Take(12))
        Assert.Equal({"非課税", "値札 ST-2", "30"}, {page(second)(0), page(second)(2), page(second)(3)})
        Assert.Equal({"課税", "本社品名B", "50", "H882"}, {page(12)(0), page(12)(1), page(12)(3), page(12)(11)})
        ' Rows 7 and 9 are the blank separators: one between the tax groups and one before the
        ' next customer's banner.
        Assert.All({page(7), page(9)}, Sub(x) Assert.All(x, Sub(c) Assert.Equal("", c)))
        Assert.Equal(0, Sheet.RowCount)   ' cleared after the save
        Assert.True(Find(Of Button)(_screen, "FuncView").Enabled)

        EnterDate()
        Assert.Equal({-1, -1, -1}, {RowOf(8880001, 1), RowOf(8880001, 2), RowOf(8880002, 1)})
        Assert.NotEqual(-1, RowOf(8880001, 3))
    End Sub

    ' Ticking all by the menu and unticking all again leaves nothing to save.
    <Fact>
    Public Sub NothingTickedOrAnEmptiedDateIsRefused()
        SetDate("20990403")
        Press("FuncView")
        ' MenuAction3 ticks every row, and MenuAction4 unticks every row.
        Menu.Items("MenuAction3").PerformClick()
        Assert.All(Enumerable.Range(0, Sheet.RowCount), Sub(r) Assert.Equal("True", Sheet.Cells(r, 0).Text))
        Menu.Items("MenuAction4").PerformClick()
        ' With nothing ticked, the refusal is the only box and no confirmation follows, so the
        ' queued Yes answers it.
        Assert.Equal({"１件も選択されていません。"}, Press("FuncSave", DialogResult.Yes))
        Menu.Items("MenuAction3").PerformClick()
        SetDate("")
        ' With the date emptied while rows are ticked, the date refusal is the only box, and
        ' nothing is stamped. The grid keeps its rows.
        Assert.Equal({"本社売上日が未入力です。"}, Press("FuncSave", DialogResult.No))
        Assert.Equal(0, Stamp(8880001, 1))
        Assert.NotEqual(0, Sheet.RowCount)
    End Sub

    <Fact>
    Public Sub CancelAndCloseAskAndAct()
        SetDate("20990404")
        Press("FuncView")
        Dim n As Integer = Sheet.RowCount
        ' No keeps the rows; Yes then clears them and enables View again.
        Assert.Equal({"入力内容を取り消します。よろしいですか？"}, Press("FuncCancel", DialogResult.No))
        Assert.Equal(n, Sheet.RowCount)
        Press("FuncCancel", DialogResult.Yes)
        Assert.Equal(0, Sheet.RowCount)
        Assert.True(Find(Of Button)(_screen, "FuncView").Enabled)
        Assert.Equal({"画面を閉じます。よろしいですか？"}, Press("FuncClose", DialogResult.No))
        Assert.False(_screen.IsDisposed)
        ' Yes on the close question disposes the screen.
        Press("FuncClose", DialogResult.Yes)
        Assert.True(_screen.IsDisposed)
    End Sub

End Class
