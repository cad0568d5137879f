Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports pelrevik

''' <summary>MSE102 (imported-order list), its single edit MSE102_EDIT, its bulk edit MSE102_SELEDIT and the searches they open.</summary>
Public Class TorihikiEditTests
    Implements IDisposable

    ''' <summary>
    ''' This is the import date given to every seeded row. Cleanup deletes by it, so only rows
    ''' seeded here are removed.
    ''' </summary>
    Private Const Day As Integer = 20990311
    Private Const Cols As String = "削除区分, 更新端末, 更新日時, 取込日, 取込時間, 取引区分, 管理番号, 枝番, ＩｔｅｍＣ, ＩｔｅｍＮａｍｅ, Ｓｉｚｅ１, Ｃｏｌｏｒ１, 値６２, 合計, 入り数, 総セット数, 品番, ＲｅｆＮｏ, ＩＮＤＥＸＮｏ, 自社ベンダーコード, 納品先コード, 得意先コード, データ区分, 納期, 計算数量, 複写区分, 発注管理番号, アソートサイズ１２区分"
    ''' <summary>
    ''' This form is shown only so that its Load runs. It stays alive, hidden, until Dispose closes
    ''' it.
    ''' </summary>
    Private ReadOnly _login As New frmLogin
    Private ReadOnly _host As New Form With {.Size = New Size(1100, 800)}
    Private ReadOnly _screen As New MSE102

    Public Sub New()
        ' Cleanup runs first so that rows left by a run that stopped before Dispose cannot add to
        ' the counts.
        Cleanup()
        Db.Exec("INSERT INTO M_TOKUI (得意先コード, 削除区分, 得意先名) VALUES (99901, 0, '試験得意先')")
        ' Each 区分ＩＤコード is the 区分ＩＤ followed by the 区分コード. For example, vendor 103 with code 99901
        ' gives 10399901, which is the value the rows and the saves carry.
        Db.Exec("INSERT INTO M_MEISYO (削除区分, 区分ＩＤ, 区分コード, 区分ＩＤコード, 区分名称) VALUES (0, 103, 99901, 10399901, '試験業者'), (0, 104, 99901, 10499901, '試験納品先'), (0, 104, 99902, 10499902, '別納品先')")
        Db.Exec("INSERT INTO M_SIZE (削除区分, サイズコード, アソート用サイズ名称, 値札用サイズ名称) VALUES (0, 97, '試験97', '値97'), (0, 98, '試験98', '値98')")
        ' Seeds two live kind-0 rows (990001 with every master filled, 990002 with quantity 100
        ' and no masters), a kind-1 row 990001, and a deleted (9) kind-0 row 990003 that no list
        ' should show.
        Row(0, 990001, 0, "9911-001", 0, 10399901, 10499901, 99901, "IDX-A")
        Row(0, 990002, 0, "9911-002", 100, 0, 0, 0, "IDX-B")
        Row(1, 990001, 0, "", 0, 0, 0, 0, "")
        Row(0, 990003, 9, "9911-003", 0, 0, 0, 0, "")
        ' Disconnects first so that the login Load below starts from no connection.
        MySqlDB.SqlDB.Sql_Disconnect()   ' whatever a test before left open, as at start-up
        _login.Show()   ' its Load sets Launcher's colours, system and user and connects, as at start-up
        _login.Hide()
        Dim panel As New Panel With {.Dock = DockStyle.Fill}
        _host.Controls.Add(panel)
        _host.Show()
        ' Opens the screen in the panel through the same call the main menu uses.
        Launcher.ShowFormMenu(_screen, _host, panel, 0)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The kind fills both 取引区分 and データ区分. The fixed 入り数 35, 総セット数 8 and 合計 10 are the inputs the
    ''' recalculation test traces.
    ''' </summary>
    Private Shared Sub Row(kind As Integer, no As Integer, deleted As Integer, item As String, qty As Integer, vendor As Integer, delivery As Integer, customer As Integer, index As String)
        Db.Exec("INSERT INTO T_TORIHIKI (" & Cols & ") VALUES (@p0, 'test', '20990311000000', @p1, 120000, @p2, @p3, 0, @p4, '品名', '97', '1', '62', '10', '35', '8', 'HB-1', 'R1', @p5, @p6, @p7, @p8, @p9, '2099/03/20', @p10, 0, 0, 1)",
                deleted, Day, kind, no, item, index, vendor, delivery, customer, kind, qty)
    End Sub

    Private Shared Sub Cleanup()
        ' Deleting by the seeded keys removes nothing harmful when no seeded row exists.
        Db.Exec("DELETE FROM T_TORIHIKI WHERE 取込日 = @p0", Day)
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 99901")
        Db.Exec("DELETE FROM M_MEISYO WHERE 区分ＩＤコード IN (10399901, 10499901, 10499902)")
        Db.Exec("DELETE FROM M_SIZE WHERE サイズコード IN (97, 98)")
    End Sub

    ''' <summary>
    ''' Runs after each test. Closing the host takes the screen with it before the seeded rows are
    ''' deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        _login.Close()   ' disconnects
        Cleanup()
    End Sub

    Private ReadOnly Property Sheet As SheetView
        Get
            ' The spread is found again on each read, so tests see the list the screen shows at
            ' that moment.
            Return Find(Of FpSpread)(_screen, "spdList").ActiveSheet
        End Get
    End Property

    Private Shared Function Value(sql As String, ParamArray values() As Object) As Object
        ' Returns the first column of the first row, so a query that finds no row fails here
        ' instead of yielding Nothing.
        Return Db.Query(sql, values).Rows(0)(0)
    End Function

    Private Sub View(Optional day As String = "20990311")
        ' The date goes in as yyyyMMdd text. An empty string tests the refusal of a missing date.
        Find(Of CommonControl.ExDate)(_screen, "dte_SyoriYmdStart").InValue = day
        Find(Of Button)(_screen, "FuncView").PerformClick()
    End Sub

    ' a click on a grid cell, as the mouse gives it
    Private Shared Sub Click(spd As Control, row As Integer, col As Integer)
        ' Pending layout is processed first so that the cell rectangle below is current.
        Application.DoEvents()
        Dim grid As DataGridView = spd.Controls.OfType(Of DataGridView).Single()
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(col, row, False)
        ' OnMouseClick is protected, so it is invoked by reflection. It clicks 5 pixels inside the
        ' cell's top-left corner, which lands on that cell only while it is displayed.
        grid.GetType().GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
        Application.DoEvents()
    End Sub

    ' opens a modal form through open and runs inside on it once it is loaded; closes it if inside left it open
    Private Shared Sub Modal(Of T As Form)(answers As Dialogs, open As Action, inside As Action(Of T))
        ' The inside action runs in a timer tick inside the modal loop, where an exception would
        ' never reach the test. It is kept here and rethrown once the form has closed.
        Dim failure As Exception = Nothing
        answers.OnForm(Of T)(
            Sub(f)
                ' the form shows while its Load still runs (DoEvents in InitializeForm): act a moment later
                Dim later As New Timer With {.Interval = 100}
                AddHandler later.Tick,
                    Sub()
                        ' The timer is disposed at once so that the tick, and therefore the inside
                        ' action, runs a single time.
                        later.Dispose()
                        Try
                            inside(f)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        ' A form that is still open with no result would keep ShowDialog blocked
                        ' and hang open(). Forms that already closed or chose a result are left
                        ' alone.
                        If Not f.IsDisposed AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then f.Close()
                    End Sub
                later.Start()
            End Sub)
        ' This returns only after the modal form has closed, so the captured failure is final
        ' here.
        open()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' picks the row of a search form whose cells show text, then 選択
    Private Shared Sub Pick(f As Form, text As String)
        Dim s As SheetView = Find(Of FpSpread)(f, "spdList").ActiveSheet
        ' Takes the first row with any cell exactly equal to the text. First throws when no row
        ' shows it.
        Dim r As Integer = Enumerable.Range(0, s.RowCount).First(Function(i) Enumerable.Range(0, s.ColumnCount).Any(Function(c) s.Cells(i, c).Text = text))
        s.SetActiveCell(r, 0)
        Find(Of Button)(f, "FuncSelect").PerformClick()
    End Sub

    Private Sub Edit(answers As Dialogs, row As Integer, inside As Action(Of MSE102_EDIT))
        ' A click in column 3 of the list row opens that row in MSE102_EDIT.
        Modal(answers, Sub() Click(Find(Of Control)(_screen, "spdList"), row, 3), inside)
    End Sub

    <Fact>
    Public Sub ViewListsLiveRowsOfTheKindByDateAndByItemCode()
        View()
        ' Only the two live kind-0 rows are listed. The kind-1 row and the deleted row are left
        ' out.
        Assert.Equal(2, Sheet.RowCount)
        Assert.Equal({"990001", "99901", "試験業者", "99901", "試験納品先", "99901", "試験得意先"}, {1, 101, 103, 104, 106, 107, 109}.Select(Function(c) Sheet.Cells(0, c).Text))

        Dim hinban As Control = Find(Of Control)(_screen, "txt_Hinban")
        Find(Of RadioButton)(_screen, "rdbWhere1").Checked = True
        hinban.Focus()
        For Each c As Char In "9911-002"   ' typed (WM_CHAR), as the kind checked at opening lets it
            ' WndProc is protected. Sending &H102 (WM_CHAR) through it puts each character through
            ' the box's own input handling, which setting Text would bypass.
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hinban, {Message.Create(hinban.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
        Assert.Equal("9911-002", hinban.Text)
        ' Enter in the item-code box runs the search, which keeps only 990002.
        hinban.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hinban, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("990002", Sheet.Cells(0, 1).Text)
        Assert.Equal(1, Sheet.RowCount)
    End Sub

    <Fact>
    Public Sub EmptyDateIsRefusedAndTagKindListsItsOwnRows()
        Using answers As New Dialogs()
            View("")
            ' The refused view shows exactly one message.
            Assert.Equal({"取込日が未入力です。"}, answers.Texts)
        End Using
        ' After switching to kind 1, only the kind-1 row is listed, with its 品番 in column 61.
        Find(Of RadioButton)(_screen, "rdb1").Checked = True
        View()
        Assert.Equal(1, Sheet.RowCount)
        Assert.Equal("HB-1", Sheet.Cells(0, 61).Text)
    End Sub

    <Fact>
    Public Sub EditShowsTheRowAndSaveWritesIt()
        View()
        ' Yes answers the save confirmation.
        Using answers As New Dialogs(DialogResult.Yes)
            Edit(answers, 0,
                Sub(f)
                    Assert.Equal({"990001", "99901", "試験業者", "試験納品先", "試験得意先", "97", "試験97"}, {"dsp_KanriNo", "txt_VendorCode", "dsp_VendorName", "dsp_NohinsakiName", "dsp_TokuisakiName", "txt_Size1", "txt_Size1Name"}.Select(Function(n) Find(Of Control)(f, n).Text))
                    Dim grid As SheetView = Find(Of FpSpread)(f, "spdList").ActiveSheet
                    ' The 値６２ column appears as grid row 50 and holds the seeded 62.
                    Assert.Equal({"値６２", "62"}, {grid.Rows(50).Label, grid.Cells(50, 0).Text})
                    Find(Of Control)(f, "txt_IndexNo").Text = "IDX-NEW"
                    Find(Of CommonControl.ExNumber)(f, "num_KeisanSuryo").InValue = 50
                    Find(Of Button)(f, "btnAdd").PerformClick()
                End Sub)
        End Using
        Assert.Equal("IDX-NEW 50", Value("SELECT ＩＮＤＥＸＮｏ + ' ' + CAST(計算数量 AS varchar) FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = 990001"))
        Assert.Equal("IDX-NEW", Sheet.Cells(0, 100).Text)
        ' 更新日時 is stored as yyyyMMddHHmmss text. The seeded value was in 2099, so a time near now
        ' proves that the save rewrote it. The window of -1 to 2 minutes allows for clock skew and
        ' run time.
        Dim stamp As Date = Date.ParseExact(CStr(Value("SELECT 更新日時 FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = 990001")), "yyyyMMddHHmmss", Nothing)
        Assert.InRange((Now - stamp).TotalMinutes, -1, 2)
    End Sub

    <Fact>
    Public Sub EditCopySavesTheEditsUnderANewNumberAndBackSavesNothing()
        View()
        Using answers As New Dialogs(DialogResult.Yes)
            Edit(answers, 0,
                Sub(f)
                    Find(Of Control)(f, "txt_IndexNo").Text = "IDX-COPY"
                    Find(Of CommonControl.ExNumber)(f, "num_KeisanSuryo").InValue = 50
                    Find(Of Button)(f, "btnCopy").PerformClick()
                End Sub)
            ' The list now has three rows. Closing row 1 through btnClose must discard IDX-BACK.
            Edit(answers, 1,
                Sub(f)
                    Find(Of Control)(f, "txt_IndexNo").Text = "IDX-BACK"
                    Find(Of Button)(f, "btnClose").PerformClick()
                End Sub)
        End Using
        Assert.Equal(3, Sheet.RowCount)
        ' Both originals keep their seeded ＩＮＤＥＸＮｏ: the copy did not touch 990001, and the closed
        ' edit saved nothing.
        Assert.Equal({"IDX-A", "IDX-B"}, {990001, 990002}.Select(Function(n) Value("SELECT ＩＮＤＥＸＮｏ FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = @p0", n)))
        ' The copy carries 複写区分 1 and keeps the item name and アソートサイズ１２区分. Its 計算数量 reads 0, not
        ' the 50 that was typed.
        Assert.Equal("IDX-COPY|1|0|1|品名", Value("SELECT ＩＮＤＥＸＮｏ + '|' + CAST(複写区分 AS varchar) + '|' + CAST(計算数量 AS varchar) + '|' + CAST(アソートサイズ１２区分 AS varchar) + '|' + ＩｔｅｍＮａｍｅ FROM T_TORIHIKI WHERE 取引区分 = 0 AND 取込日 = 20990311 AND 複写区分 = 1"))
    End Sub

    <Fact>
    Public Sub EditChecksRefuseMissingOrBadValues()
        View()
        ' Five messages are answered OK. The sixth, the warning about a differing delivery place,
        ' is answered No, so that last save does not go ahead.
        Using answers As New Dialogs(DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.No)
            Edit(answers, 1,
                Sub(f)
                    ' each step sets fields ("qty" is the quantity box), then saves (the fifth copies)
                    Dim steps As String()() = {
                        ({"txt_IndexNo", ""}), ({"txt_IndexNo", "I"}), ({"txt_NohinsakiCode", "99901"}),
                        ({"txt_TokuisakiCode", "99901", "qty", ""}), ({"qty", "5", "txt_Datakbn", "1"}),
                        ({"txt_Datakbn", "0", "txt_IndexNo", "IDX-A", "txt_NohinsakiCode", "99902"})}
                    ' Row 990002 has no delivery place or customer, so each step clears one
                    ' refusal and reaches the next. Step 5 uses IDX-A with kind 0, which 990001
                    ' already holds with delivery 10499901 and not 10499902.
                    For i As Integer = 0 To steps.Length - 1
                        For k As Integer = 0 To steps(i).Length - 1 Step 2
                            If steps(i)(k) = "qty" Then Find(Of CommonControl.ExNumber)(f, "num_KeisanSuryo").InValue = steps(i)(k + 1) Else Find(Of Control)(f, steps(i)(k)).Text = steps(i)(k + 1)
                        Next
                        Find(Of Button)(f, If(i = 4, "btnCopy", "btnAdd")).PerformClick()
                    Next
                    ' Every save was refused, so the edit form is still open.
                    Assert.False(f.IsDisposed)
                End Sub)
            Assert.Equal({"Index-Noが未入力です。", "納品先が未入力です。", "得意先が未入力です。", "計算数量が未入力です。", "データ区分が不正です。(アソートのみ)"}, answers.Texts.Take(5))
            Assert.Matches("^同一 IndexNo 及びデータ区分 のデータで\s+納品先\s+が違うデータが存在します。", answers.Texts(5))
        End Using
        ' Still two live kind-0 rows: the refused copy added none.
        Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM T_TORIHIKI WHERE 取込日 = 20990311 AND 取引区分 = 0 AND 削除区分 = 0")))
        Assert.Equal("IDX-B", Value("SELECT ＩＮＤＥＸＮｏ FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = 990002"))
    End Sub

    <Fact>
    Public Sub SearchButtonsAndCodeBoxesFillTheNames()
        View()
        Using answers As New Dialogs()
            Edit(answers, 1,
                Sub(f)
                    ' Vendor, customer and size are each chosen through their own modal search
                    ' form. The customer search lists nothing until FuncFind runs.
                    Modal(Of MySearch.frmSearchMeisyo)(answers, Sub() Find(Of Button)(f, "btnSearch_Vendor").PerformClick(), Sub(s) Pick(s, "試験業者"))
                    Modal(Of MySearch.frmSearchTokui)(answers, Sub() Find(Of Button)(f, "btnSearch_Tokuisaki").PerformClick(),
                        Sub(s)
                            Find(Of Button)(s, "FuncFind").PerformClick()
                            Pick(s, "試験得意先")
                        End Sub)
                    Modal(Of MySearch.frmSearchSize)(answers, Sub() Find(Of Button)(f, "btn_SearchSize1").PerformClick(), Sub(s) Pick(s, "試験98"))
                    Dim code As Control = Find(Of Control)(f, "txt_NohinsakiCode")
                    ' Typing a code and then moving focus away fills the delivery-place name.
                    code.Focus()
                    code.Text = "99902"
                    Find(Of Control)(f, "txt_IndexNo").Focus()
                    Assert.Equal({"99901", "試験業者", "99901", "試験得意先", "98", "試験98", "別納品先"}, {"txt_VendorCode", "dsp_VendorName", "txt_TokuisakiCode", "dsp_TokuisakiName", "txt_Size1", "txt_Size1Name", "dsp_NohinsakiName"}.Select(Function(n) Find(Of Control)(f, n).Text))
                End Sub)
            ' None of these steps showed a message.
            Assert.Empty(answers.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub BulkEditUpdatesEveryTickedRowAfterItsChecks()
        View()
        Dim spd As Control = Find(Of Control)(_screen, "spdList")
        ' OnMouseDown is protected and is invoked by reflection. A right press opens the screen's
        ' context menu, which is read from its non-public MenuAction property.
        spd.GetType().GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spd, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        Dim menu As ContextMenuStrip = CType(_screen.GetType().GetProperty("MenuAction", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_screen), ContextMenuStrip)
        Assert.Equal({"○付ける", "○外す", "", "全て○付ける", "全て○外す"}, menu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        ' Item 3 ticks every listed row. The two clicks below toggle row 1 off and back on, so
        ' both rows end up ticked.
        menu.Items(3).PerformClick()
        menu.Close()
        Click(spd, 1, 0)   ' the check column: off again
        Click(spd, 1, 0)   ' and on
        ' Two OK answers go to the two refusals. Yes accepts the final confirmation for the ticked
        ' rows.
        Using answers As New Dialogs(DialogResult.OK, DialogResult.OK, DialogResult.Yes)
            Modal(Of MSE102_SELEDIT)(answers, Sub() Find(Of Button)(_screen, "btnCopy").PerformClick(),
                Sub(f)
                    Dim add As Button = Find(Of Button)(f, "btnAdd")
                    add.PerformClick()
                    For Each entry In {("txt_IndexNo", "777"), ("txt_NohinsakiCode", "99902"), ("txt_TokuisakiCode", "99901"), ("txt_Datakbn", "1")}
                        Find(Of Control)(f, entry.Item1).Text = entry.Item2
                    Next
                    add.PerformClick()
                    Find(Of Control)(f, "txt_Datakbn").Text = "0"
                    Find(Of CommonControl.ExDate)(f, "dte_NokiYmd").InValue = "20990401"
                    add.PerformClick()
                End Sub)
            Assert.Equal({"Index-Noが未入力です。", "データ区分が不正です。(アソートのみ)"}, answers.Texts.Take(2))
            Assert.StartsWith("選択中のデータについて", answers.Texts(2))
        End Using
        ' The typed delivery code 99902 is saved as 10499902, its 区分ＩＤコード, in both ticked rows.
        Assert.Equal({"777 10499902 99901 2099/04/01", "777 10499902 99901 2099/04/01"}, {990001, 990002}.Select(Function(n) Value("SELECT ＩＮＤＥＸＮｏ + ' ' + CAST(納品先コード AS varchar) + ' ' + CAST(得意先コード AS varchar) + ' ' + 納期 FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = @p0", n)))
        Assert.Equal("別納品先", Sheet.Cells(0, 106).Text)
    End Sub

    <Fact>
    Public Sub RecalculateFillsAssortRowsAtZeroAndSaysWhyWhenItCannot()
        View()
        Dim recalc As Button = Find(Of Button)(_screen, "btnAsortKeisanSuryo")
        Using answers As New Dialogs()
            recalc.PerformClick()
            Assert.Equal("80", Sheet.Cells(0, 115).Text)   ' 35/10 → 3 a case; 8/3 → 3; (60 + 8 + 3)/10 → 8, ×10
            ' Only 990001 had quantity 0 and is filled. 990002 keeps its 100.
            Assert.Equal({80D, 100D}, {990001, 990002}.Select(Function(n) CDec(Value("SELECT 計算数量 FROM T_TORIHIKI WHERE 取引区分 = 0 AND 管理番号 = @p0", n))))
            ' Pressing again with no zero row is refused as already calculated, and kind 1 is
            ' refused as not an assortment.
            recalc.PerformClick()
            Find(Of RadioButton)(_screen, "rdb1").Checked = True
            recalc.PerformClick()
            Assert.Equal({"既に計算済みのため、再計算できません。", "アソート以外は再計算できません。"}, answers.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub CancelClearsAndCloseReturnsToTheMenu()
        View()
        ' The two Yes answers go to the cancel question and the close question.
        Using answers As New Dialogs(DialogResult.Yes, DialogResult.Yes)
            Find(Of Button)(_screen, "FuncCancel").PerformClick()
            Assert.Equal(0, Sheet.RowCount)
            ' Cancel empties the list and enables viewing again.
            Assert.True(Find(Of Button)(_screen, "FuncView").Enabled)
            Find(Of Button)(_screen, "FuncClose").PerformClick()
            Assert.Equal(2, answers.Texts.Count)
        End Using
        ' Closing disposes the screen, which hands control back to the menu.
        Assert.True(_screen.IsDisposed)
    End Sub

End Class
