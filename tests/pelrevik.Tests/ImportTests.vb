Imports System.IO
Imports ClosedXML.Excel
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports pelrevik

''' <summary>MSE101: an order workbook (assort or price tag) read through the Excel stand-in, shown and saved into T_TORIHIKI.</summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' The same marker goes into every workbook row and ends up in 品番, which is what Cleanup and
    ''' TagRows select on.
    ''' </summary>
    Private Const Style As String = "IMPTEST-S1"
    Private Shared ReadOnly IniFile As String = Path.Combine(Application.StartupPath, "MSE101.ini")
    ''' <summary>
    ''' Read when the instance is built and written back in Dispose, because Open overwrites the
    ''' ini.
    ''' </summary>
    Private ReadOnly _savedIni As String = File.ReadAllText(IniFile)
    ''' <summary>
    ''' A new folder for each instance, so parallel or repeated runs never share workbooks. Its done
    ''' subfolder receives the moved files.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "mse101-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _done As String = Path.Combine(_dir, "done")
    Private ReadOnly _login As New frmLogin
    Private ReadOnly _host As New Form With {.Size = New Size(1100, 800)}
    Private _screen As MSE101

    Public Sub New()
        Directory.CreateDirectory(_done)
        Cleanup()
        ' Disconnects unconditionally, so the login's Load always connects from scratch.
        MySqlDB.SqlDB.Sql_Disconnect()   ' whatever a test before left open, as at start-up
        _login.Show()   ' its Load sets Launcher's colours, system and user and connects, as at start-up
        _login.Hide()
        _host.Controls.Add(New Panel With {.Dock = DockStyle.Fill})
        _host.Show()
    End Sub

    Private Sub Open(Optional ritsu As String = "1", Optional round As String = "0")
        ' The ini is written before the screen is created. It sets the done folder to this
        ' instance's folder and fills in the ratio and rounding values, leaving EXCELPATH blank.
        File.WriteAllText(IniFile, $"[PATH]{vbCrLf}EXCELPATH={vbCrLf}EXCELDONE={_done}{vbCrLf}[VALUE]{vbCrLf}RITSU={ritsu}{vbCrLf}ROUND={round}{vbCrLf}")
        ' Each Open builds a new screen, and Dispose closes it through the host.
        _screen = New MSE101
        Launcher.ShowFormMenu(_screen, _host, CType(_host.Controls(0), Panel), 0)
        Application.DoEvents()
    End Sub

    Private Shared Sub Cleanup()
        ' Covers both layouts: assort rows carry ＩｔｅｍＣ IMPTEST, and tag rows have 品番 starting with
        ' the marker.
        Db.Exec("DELETE FROM T_TORIHIKI WHERE ＩｔｅｍＣ = 'IMPTEST' OR 品番 LIKE 'IMPTEST%'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        _login.Close()
        File.WriteAllText(IniFile, _savedIni)
        ' Recursive delete removes the done folder and any moved workbooks.
        Directory.Delete(_dir, True)
        Cleanup()
    End Sub

    ' An assort workbook: "入り数" over column 45, three rows of style Style with 合計 (col 42) 12 and 入り数 (col 45) irisu.
    Private Function AssortBook(ParamArray irisu() As Object) As String
        ' Row r takes irisu(r-2), so sheet row 2 gets the first value. FromObject turns Nothing
        ' into a blank cell. The leading space before Style is absent from the grid, which shows
        ' Style alone.
        Return Book("assort.xlsx", 45, "入り数", Sub(ws, r)
                                                     ws.Cell(r, 1).Value = "IMPTEST"
                                                     ws.Cell(r, 4).Value = " " & Style
                                                     ws.Cell(r, 8).Value = "S"
                                                     ws.Cell(r, 14).Value = "R"
                                                     ws.Cell(r, 42).Value = 12
                                                     ws.Cell(r, 45).Value = XLCellValue.FromObject(irisu(r - 2))
                                                 End Sub, irisu.Length)
    End Function

    ' A price-tag workbook: "西松屋修正日" over column 32; 品番 (col 1) with a leading ', 計画数量 (col 19) plan, 総セット数 (col 20) 50.
    Private Function TagBook(plan As Integer, Optional rows As Integer = 1) As String
        ' The leading apostrophe is not kept: saved rows are found by 品番 = Style.
        Return Book("tag.xlsx", 32, "西松屋修正日", Sub(ws, r)
                                                      ws.Cell(r, 1).Value = "'" & Style
                                                      ws.Cell(r, 17).Value = New Date(2099, 3, 5)
                                                      ws.Cell(r, 19).Value = plan
                                                      ws.Cell(r, 20).Value = 50
                                                  End Sub, rows)
    End Function

    ''' <summary>
    ''' Row 1 holds "No" and the layout heading at headCol, and data fills rows 2 to rows+1. A
    ''' workbook of the other layout is refused, as the refusal test shows.
    ''' </summary>
    Private Function Book(name As String, headCol As Integer, head As String, fill As Action(Of IXLWorksheet, Integer), rows As Integer) As String
        Dim file As String = Path.Combine(_dir, name)
        Using wb As New XLWorkbook()
            Dim ws = wb.AddWorksheet("Sheet1")
            ws.Cell(1, 1).Value = "No"
            ws.Cell(1, headCol).Value = head
            For r As Integer = 2 To rows + 1
                fill(ws, r)
            Next
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    Private ReadOnly Property Sheet As SheetView
        Get
            Return Find(Of FpSpread)(_screen, "spdList").ActiveSheet
        End Get
    End Property

    ''' <summary>
    ''' rdb0 is the assort layout and rdb1 the price-tag layout. Rounding is set only when given, so
    ''' otherwise the value loaded from the ini stays.
    ''' </summary>
    Private Sub Choose(rdb As String, file As String, Optional ritsu As Decimal = 1D, Optional round As String = Nothing)
        Find(Of RadioButton)(_screen, rdb).Checked = True
        Find(Of CommonControl.ExText)(_screen, "txt_CsvFileName").InValue = file
        Find(Of CommonControl.ExNumber)(_screen, "num_KeisanRitsu").InValue = ritsu
        If round IsNot Nothing Then Find(Of CommonControl.ExComboBox)(_screen, "cbxHasu").InValue = round
    End Sub

    Private Sub Press(key As String)
        Find(Of Button)(_screen, key).PerformClick()
    End Sub

    Private Const TagRows As String = "品番 = '" & Style & "'"

    Private Shared Function Saved(where As String) As DataTable
        ' Ordering by 管理番号 keeps the rows in the order they were numbered. The query uses the
        ' program's connection, which the login opened.
        Return MySqlDB.SqlDB.SqlSelect("SELECT * FROM T_TORIHIKI WHERE " & where & " ORDER BY 管理番号")
    End Function

    <Fact>
    Public Sub AssortWorkbookIsShownAndSavedWithNumbersQuantitiesAndMove()
        ' A kind-1 row with the same style and 50 sets. Each imported assort row picks up that 50,
        ' shown in column 71 and saved as 総セット数.
        Db.Exec("INSERT INTO T_TORIHIKI (取引区分, 管理番号, 枝番, 削除区分, 品番, 総セット数) VALUES (1, 990001, 0, 0, @p0, '50')", Style)
        ' The highest live kind-0 number before import. The three new rows are expected to be
        ' max+1 to max+3 in workbook order.
        Dim max As Long = CLng(MySqlDB.SqlDB.SqlSelect("SELECT COALESCE(MAX(管理番号),0) FROM T_TORIHIKI WHERE COALESCE(削除区分,0) = 0 AND 取引区分 = 0").Rows(0)(0))
        Open(ritsu:="1.5", round:="2")
        Dim file As String = AssortBook(100, 100, Nothing)
        Choose("rdb0", file, 1.5D)
        Using answers As New Dialogs(DialogResult.Yes)
            Press("FuncView")
            Assert.Equal(3, Sheet.RowCount)
            Assert.Equal(Style, Sheet.Cells(0, 4).Value)
            Assert.Equal("50", Sheet.Cells(0, 71).Value)
            Assert.True(Sheet.Columns(48).Visible)
            Assert.False(Sheet.Columns(9).Visible)
            Assert.False(Sheet.Columns(52).Visible)
            Press("FuncSave")
            Assert.Equal({"登録します。よろしいですか？"}, answers.Texts)
        End Using
        Dim rows As DataTable = Saved("ＩｔｅｍＣ = 'IMPTEST'")
        Assert.Equal({max + 1, max + 2, max + 3}, rows.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("管理番号"))))
        ' 100 \ 12 = 8 a carton, 50 sets / 8 = 7 cartons up, (60 + 50 + 7) / 10 up = 12 → 120; no 入り数: (60 + 50) → 110
        Assert.Equal({120D, 120D, 110D}, rows.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("計算数量"))))
        ' Kind fields compare as numbers and quantity fields as text.
        Assert.Equal({0, 0, "12", "100", "50"}, {rows.Rows(0)("取引区分"), rows.Rows(0)("データ区分"), rows.Rows(0)("合計"), rows.Rows(0)("入り数"), rows.Rows(0)("総セット数")})
        Assert.StartsWith(Now.ToString("yyyyMMddHH"), CStr(rows.Rows(0)("更新日時")))
        ' 取込時間 is HHmmss as an integer, so it is padded to six digits first. For example, 93015
        ' becomes "093015", which starts with "09".
        Assert.Equal(Now.ToString("HH"), CInt(rows.Rows(0)("取込時間")).ToString("000000").Substring(0, 2))
        ' The workbook is moved out of its folder into the done folder, renamed to a 14-digit
        ' timestamp, an underscore and the original name.
        Assert.False(IO.File.Exists(file))
        Assert.Matches("^\d{14}_assort\.xlsx$", Path.GetFileName(Directory.GetFiles(_done).Single()))
        ' Save writes the ratio and rounding used back to the ini.
        Assert.Equal(1.5D, CDec(MyUtility.Ini.GetIniString(IniFile, "VALUE", "RITSU")))
        Assert.Equal("2", MyUtility.Ini.GetIniString(IniFile, "VALUE", "ROUND"))
        Assert.Equal(0, Sheet.RowCount)
    End Sub

    <Fact>
    Public Sub PriceTagWorkbookSavesPlanTimesRatioRounded()
        Open()
        Choose("rdb1", TagBook(37, 2), 1.15D, "0")
        Using answers As New Dialogs(DialogResult.Yes)
            Press("FuncView")
            Assert.Equal(2, Sheet.RowCount)
            Assert.True(Sheet.Columns(70).Visible)
            Assert.False(Sheet.Columns(48).Visible)
            Press("FuncSave")
        End Using
        Dim rows As DataTable = Saved(TagRows)
        Assert.Equal(2, rows.Rows.Count)
        ' 37 × 1.15 = 42.55 gives 43 with rounding "0". Two workbook rows give two saved rows.
        Assert.Equal({1, 1, "37", "50", "2099/03/05", 43D}, {rows.Rows(0)("取引区分"), rows.Rows(0)("データ区分"), rows.Rows(0)("計画数量"), rows.Rows(0)("総セット数"), rows.Rows(0)("ハリマ登録日"), rows.Rows(0)("計算数量")})
    End Sub

    <Theory>
    <InlineData("1", 42)>
    <InlineData("2", 43)>
    Public Sub PriceTagQuantityFollowsTheChosenRounding(round As String, expected As Integer)
        Open()
        Choose("rdb1", TagBook(37), 1.15D, round)
        Using answers As New Dialogs(DialogResult.Yes)
            Press("FuncView")
            Press("FuncSave")
        End Using
        Assert.Equal(CDec(expected), CDec(Saved(TagRows).Rows(0)("計算数量")))
    End Sub

    <Fact>
    Public Sub BlankRowsBetweenDataRowsLoseNoLaterRow()
        Open()
        ' With 13 rows, only the even rows 2 to 14 carry the style: 7 data rows, with 6 blank odd
        ' rows between them.
        Choose("rdb1", Book("gaps.xlsx", 32, "西松屋修正日", Sub(ws, r) If r Mod 2 = 0 Then ws.Cell(r, 1).Value = "'" & Style, 13))
        ' No answers are queued, so any box would show up in Texts; the test expects none.
        Using answers As New Dialogs()
            Press("FuncView")
            Assert.Empty(answers.Texts)
        End Using
        ' The grid shows 7 rows.
        Assert.Equal(7, Sheet.RowCount)   ' six blank rows, one before each data row but the first
    End Sub

    <Fact>
    Public Sub TwoWorkbooksAreImportedOneAfterTheOther()
        Open()
        Using answers As New Dialogs(DialogResult.Yes, DialogResult.Yes)
            Choose("rdb1", TagBook(10))
            Press("FuncView")
            Press("FuncSave")
            ' Save stays disabled after a save until the next View.
            Assert.False(Find(Of Button)(_screen, "FuncSave").Enabled)
            Choose("rdb0", AssortBook(100))
            Press("FuncView")
            Press("FuncSave")
            Assert.Equal({"登録します。よろしいですか？", "登録します。よろしいですか？"}, answers.Texts)
        End Using
        ' One tag row, one assort row, and both workbooks moved to the done folder.
        Assert.Equal({1, 1, 2}, {Saved(TagRows).Rows.Count, Saved("ＩｔｅｍＣ = 'IMPTEST'").Rows.Count, Directory.GetFiles(_done).Length})
    End Sub

    <Fact>
    Public Sub ViewRefusesMissingFileMissingDoneFolderAndWrongLayout()
        Open()
        Using answers As New Dialogs()
            ' A missing file, then an assort book under the tag choice, then a done folder that
            ' does not exist. Each yields its own message, in that order.
            Choose("rdb0", Path.Combine(_dir, "none.xlsx"))
            Press("FuncView")
            Choose("rdb1", AssortBook(100))
            Press("FuncView")
            Find(Of CommonControl.ExLabel)(_screen, "lbl_DONE").InValue = Path.Combine(_dir, "gone")
            Press("FuncView")
            Assert.Equal({"対象エクセルファイルが存在しません。", "このファイルは列数が不正です。", "取込済みエクセルの格納フォルダが存在しません。(iniファイル)"}, answers.Texts)
        End Using
        Assert.Equal(0, Sheet.RowCount)
    End Sub

    <Fact>
    Public Sub EmptyRatioIsRefusedAndTwoOrMoreAsksFirst()
        Open()
        Dim file As String = TagBook(10)
        Choose("rdb1", file)
        ' OK answers the zero-ratio refusal, and No declines the warning for a ratio of 2 or more,
        ' so nothing is saved and the file stays. Then Yes passes the warning and Yes confirms.
        Using answers As New Dialogs(DialogResult.OK, DialogResult.No, DialogResult.Yes, DialogResult.Yes)
            Press("FuncView")
            Find(Of CommonControl.ExNumber)(_screen, "num_KeisanRitsu").InValue = Nothing   ' an empty box is a ratio of 0 (the box keeps 1 to 999.999)
            Press("FuncSave")
            Find(Of CommonControl.ExNumber)(_screen, "num_KeisanRitsu").InValue = 2D
            Press("FuncSave")
            Assert.Equal(0, Saved(TagRows).Rows.Count)
            Assert.True(IO.File.Exists(file))
            Press("FuncSave")
            Assert.Equal(4, answers.Texts.Count)
            Assert.Equal("倍率ゼロは指定できません。", answers.Texts(0))
            Assert.StartsWith("倍率が２以上のため", answers.Texts(1))
        End Using
        ' 10 × 2 = 20.
        Assert.Equal(20D, CDec(Saved(TagRows).Rows(0)("計算数量")))
    End Sub

    <Fact>
    Public Sub CancelClearsTheGridAndCloseLeaves()
        Open()
        Choose("rdb1", TagBook(10))
        ' The two Yes answers cover the boxes raised by the cancel and close presses.
        Using answers As New Dialogs(DialogResult.Yes, DialogResult.Yes)
            Press("FuncView")
            Assert.Equal(1, Sheet.RowCount)
            Press("FuncCancel")
            Assert.Equal(0, Sheet.RowCount)
            Press("FuncView")
            Assert.Equal(1, Sheet.RowCount)
            Press("FuncClose")
        End Using
        Assert.True(_screen.IsDisposed)
    End Sub

End Class
