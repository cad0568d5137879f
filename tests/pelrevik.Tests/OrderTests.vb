Imports System.IO
Imports System.Reflection
Imports System.Text
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports MyPrintMaster
Imports MySearch
Imports pelrevik

''' <summary>MSE103 (発注書作成): orders from imported transactions, their preview and label print data, and the order, transaction and staff searches it opens.</summary>
Public Class OrderTests
    Implements IDisposable

    ' Transactions 99301-99303 (Index T103-A / R1, kinds 0, 1, 2) and 99311-99312 (T103-B / R2, kind 1 already on order 999999).
    Private Const Cols As String = "削除区分, 取込日, 取引区分, 管理番号, 枝番, ＩｔｅｍＣ, ＭａｋｅｒＣＤ, 品番, Ｓｉｚｅ１, Ｃｏｌｏｒ１, 値１１, 合計, ＳＫＵコード, ベンダーコード, 西松屋売価１, 季節区分, ＲｅｆＮｏ, ＩＮＤＥＸＮｏ, 納品先コード, 得意先コード, データ区分, 納期, 計算数量, 発注管理番号, アソートサイズ１２区分"
    ''' <summary>
    ''' Scratch folder for the label files a save writes; the constructor recreates it empty and
    ''' Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "mse103test")
    Private ReadOnly _login As New frmLogin
    Private ReadOnly _host As New Form With {.Size = New Size(1250, 850)}
    Private ReadOnly _screen As MSE103
    ''' <summary>
    ''' Set by Press whenever a ViewerDialog opens: each tab's text maps to every cell value of that
    ''' page joined with "|" and fenced by "|" at both ends, so a test can look for "|value|" and
    ''' match only a whole cell.
    ''' </summary>
    Private _pages As Dictionary(Of String, String)

    ''' <summary>
    ''' Cleanup runs first so rows left by an earlier failed run do not clash with the inserts
    ''' below. The login form must load before the screen is created, because that load connects and
    ''' sets the launcher state the screen reads.
    ''' </summary>
    Public Sub New()
        Cleanup()
        Directory.CreateDirectory(_dir)
        ' Each 区分ＩＤコード is 区分ＩＤ times 100000 plus 区分コード, e.g. 151 and 1 give 15100001. Code 1 of
        ' 151 and of 152 are the names the new screen shows by default.
        Db.Exec("INSERT INTO M_MEISYO (削除区分, 区分ＩＤ, 区分コード, 区分ＩＤコード, 区分名称) VALUES (0, 151, 1, 15100001, '試験商事'), (0, 151, 2, 15100002, '別商事'), (0, 152, 1, 15200001, '試験担当'), (0, 104, 99931, 10499931, '試験納品先'), (0, 101, 7, 10100007, '試験色'), (0, 105, 8, 10500008, '試験季節')")
        Db.Exec("INSERT INTO M_SETTING (削除区分, 区分ＩＤ, 区分ＩＤ名称, コード桁数, 名称桁数, ユーザ編集区分) VALUES (0, 151, '相手先会社', 5, 40, 1), (0, 152, '相手先担当者', 5, 40, 1)")
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称) VALUES (0, 9931, '発注試験社員')")
        Db.Exec("INSERT INTO M_TOKUI (得意先コード, 削除区分, 得意先名, ＣＳＶ記号, アソート用メーカー名, 電話番号) VALUES (99931, 0, '試験得意先', 'NM', 'MAKER', '03-0000')")
        Db.Exec("INSERT INTO M_SIZE (削除区分, サイズコード, アソート用サイズ名称, 値札用サイズ名称) VALUES (0, 96, 'S96', '90')")
        ' T103-A holds one transaction for each data kind 0, 1 and 2, with quantities 30, 7 and 5.
        ' T103-B has a kind 0 row flagged for size 12 and a kind 1 row already on order 999999,
        ' which the refusal tests rely on.
        Row(0, 99301, "T103-A", "R1", 30, 0, 0)
        Row(1, 99302, "T103-A", "R1", 7, 0, 0)
        Row(2, 99303, "T103-A", "R1", 5, 0, 0)
        Row(0, 99311, "T103-B", "R2", 4, 1, 0)
        Row(1, 99312, "T103-B", "R2", 2, 0, 999999)
        ' The query builds one assignment for each 値 column from １１ to ６４ except １１ (23 columns),
        ' since Row already set 値１１ to '10'. The WHERE covers only this class's transaction range.
        Db.Exec("UPDATE T_TORIHIKI SET " & String.Join(", ", From a In "１２３４５６" From b In "１２３４" Where a & b <> "１１" Select "値" & a & b & " = '0'") & ", Ｓｉｚｅ２ = 'XX', Ｓｉｚｅ３ = 'XX', Ｓｉｚｅ４ = 'XX', Ｓｉｚｅ５ = 'XX', Ｓｉｚｅ６ = 'XX', Ｃｏｌｏｒ２ = 'X', Ｃｏｌｏｒ３ = 'X', Ｃｏｌｏｒ４ = 'X' WHERE 管理番号 BETWEEN 99301 AND 99399")
        MySqlDB.SqlDB.Sql_Disconnect()   ' whatever a test before left open, as at start-up
        _login.Show()   ' its Load sets Launcher's colours, system and user and connects, as at start-up
        ' The form is hidden only after Show has run its Load; the connection it opened stays in
        ' use for the whole test.
        _login.Hide()
        Dim panel As New Panel With {.Dock = DockStyle.Fill}
        _host.Controls.Add(panel)
        _host.Show()
        _screen = New MSE103
        ' Places the screen inside the host's panel. DoEvents lets its load work finish before any
        ' test touches its controls.
        Launcher.ShowFormMenu(_screen, _host, panel, 0)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Parameters in order: today as a yyyyMMdd integer; 取引区分, which is 0 for kind 0 and 1
    ''' otherwise; the number; ItemC, maker and 品番 made from the number (99302 gives "IT-99302",
    ''' "MK-99302", "HB-99302"); Ref; Index; kind; quantity; the linked order (0 for none); and the
    ''' size-12 flag. The fixed size '96', colour '7' and season '8' match the master rows the
    ''' constructor inserts.
    ''' </summary>
    Private Shared Sub Row(kind As Integer, no As Integer, index As String, ref As String, qty As Integer, size12 As Integer, order As Integer)
        Db.Exec("INSERT INTO T_TORIHIKI (" & Cols & ") VALUES (0, @p0, @p1, @p2, 0, @p3, @p4, @p5, '96', '7', '10', '10', 'AB1234XYZ967', 'V1', '1000', '8', @p6, @p7, 10499931, 99931, @p8, '2099/03/20', @p9, @p10, @p11)",
                CInt(Now.ToString("yyyyMMdd")), If(kind = 0, 0, 1), no, "IT-" & no, "MK-" & no, "HB-" & no, ref, index, kind, qty, order, size12)
    End Sub

    ''' <summary>
    ''' Deletes only the keys and ranges this class inserts. It runs both before and after a test,
    ''' so each test starts from the same tables.
    ''' </summary>
    Private Shared Sub Cleanup()
        Db.Exec("DELETE FROM T_HACHU WHERE ＩＮＤＥＸＮｏ LIKE 'T103-%'")
        Db.Exec("DELETE FROM T_TORIHIKI WHERE 管理番号 BETWEEN 99301 AND 99399")
        Db.Exec("DELETE FROM M_MEISYO WHERE 区分ＩＤコード IN (15100001, 15100002, 15200001, 10499931, 10100007, 10500008)")
        Db.Exec("DELETE FROM M_SETTING WHERE 区分ＩＤ IN (151, 152)")
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = 9931")
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 99931")
        Db.Exec("DELETE FROM M_SIZE WHERE サイズコード = 96")
    End Sub

    ''' <summary>
    ''' The host closes first, so the screen goes while the connection is still open. Closing the
    ''' login form then disconnects it, and only after that is the seeded data removed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        _login.Close()   ' disconnects
        Cleanup()
        Directory.Delete(_dir, True)
    End Sub

    Private ReadOnly Property Sheet As SheetView
        Get
            ' Looked up again on each use, so it follows the grid even after the screen rebuilds
            ' its sheet.
            Return Find(Of FpSpread)(_screen, "spdList").ActiveSheet
        End Get
    End Property

    Private Function Box(name As String) As Control
        Return Find(Of Control)(_screen, name)
    End Function

    ''' <summary>
    ''' Calls a protected On… method by reflection, so the control's own handlers run without real
    ''' focus changes. If no such method exists, GetMethod returns Nothing and the Invoke throws.
    ''' </summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ' types text into a box and leaves it; returns the messages shown
    Private Function Enter(name As String, text As String) As List(Of String)
        ' Setting Text alone runs no validation. Raising OnLeave runs the lookup and checks a user
        ' would trigger by tabbing away.
        Using d As New Dialogs()
            Box(name).Text = text
            Raise(Box(name), "OnLeave", EventArgs.Empty)
            Return d.Texts
        End Using
    End Function

    ' types a value into a grid cell and leaves it for the 備考 cell, as a click there does; returns the messages shown
    Private Function Cell(row As Integer, col As Integer, value As String) As List(Of String)
        ' The spread holds exactly one DataGridView, and Single fails if that ever changes. The
        ' cell is made active and the events are pumped before the value is set, so the screen's
        ' edit handling is ready. Moving CurrentCell away is what commits the value.
        Dim grid As DataGridView = Find(Of Control)(_screen, "spdList").Controls.OfType(Of DataGridView).Single()
        Using d As New Dialogs()
            Sheet.SetActiveCell(row, col)
            Application.DoEvents()
            Sheet.Cells(row, col).Value = value
            grid.CurrentCell = grid(9, row)
            Return d.Texts
        End Using
    End Function

    ' clicks a button of the screen, answers its message boxes and closes the preview (keeping its pages)
    Private Function Press(name As String, ParamArray answers() As DialogResult) As List(Of String)
        ' The answers go, in order, to the message boxes the click raises. The preview handler
        ' records the pages and closes the viewer, so PerformClick can return. Two tabs with the
        ' same text would make ToDictionary throw.
        Using d As New Dialogs(answers)
            d.OnForm(Of ViewerDialog)(Sub(v)
                                          _pages = Find(Of TabControl)(v, "tabPages").TabPages.Cast(Of TabPage).ToDictionary(Function(p) p.Text, Function(p) "|" & String.Join("|", CType(p.Controls(0), DataGridView).Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value))) & "|")
                                          v.Close()
                                      End Sub)
            Find(Of Button)(_screen, name).PerformClick()
            Application.DoEvents()
            Return d.Texts
        End Using
    End Function

    ' opens a search dialog through its button, finds, picks the row that shows text and selects it
    Private Sub Search(Of T As Form)(button As String, text As String)
        Using d As New Dialogs()
            d.OnForm(Of T)(Sub(f)
                               Find(Of Button)(f, "FuncFind").PerformClick()
                               Dim s As SheetView = f.Controls.Find("spdList", True).Concat(f.Controls.Find("spd_Ichiran", True)).OfType(Of FpSpread).Single().ActiveSheet
                               s.SetActiveCell(Enumerable.Range(0, s.RowCount).First(Function(i) Enumerable.Range(0, s.ColumnCount).Any(Function(c) s.Cells(i, c).Text.Trim() = text)), 0)
                               Find(Of Button)(f, "FuncSelect").PerformClick()
                           End Sub)
            Find(Of Button)(_screen, button).PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>
    ''' Only the staff code goes through Enter, so its leave lookup fills in the staff name. The
    ''' other boxes just take their text.
    ''' </summary>
    Private Sub Header(index As String, ref As String)
        Enter("txt_TantoCode", "9931")
        Box("txt_CsvDir").Text = _dir
        Box("txt_IndexNo").Text = index
        Box("txt_RefNo").Text = ref
    End Sub

    ' the header and the three T103-A lines of a new order
    Private Sub NewLines()
        Header("T103-A", "R1")
        ' Row k gets data kind k, so rows 0, 1 and 2 become the assortment, hanging-tag and
        ' sticker lines.
        For Each k In {0, 1, 2}
            Cell(k, 0, k.ToString())
        Next
    End Sub

    ' saves a new order with the three T103-A lines, without preview or files; returns its number
    Private Function SaveNew() As Long
        NewLines()
        ' With all three output boxes unchecked, the save writes no order sheet, no packing list
        ' and no label files, and opens no preview.
        For Each c In {"cbx_HachusyoList", "cbx_PackingList", "cbx_CsvFile"}
            CType(Box(c), CheckBox).Checked = False
        Next
        Press("FuncSave", DialogResult.Yes)
        ' Cleanup removed every earlier T103 order, so the highest number for T103-A is the one
        ' just saved.
        Return CLng(Rows("SELECT MAX(発注管理番号) FROM T_HACHU WHERE ＩＮＤＥＸＮｏ = 'T103-A'")(0))
    End Function

    ' a key pressed in the grid's cell editor, as the keyboard sends it
    Private Sub KeyInEditor(key As Keys)
        Dim editor As Control = Find(Of FpSpread)(_screen, "spdList").EditingControl
        ' The key reaches the editor's WndProc as a window message with the key code in wParam.
        ' This way it passes through the editor's own key handling as a keystroke would, not
        ' through OnKeyDown.
        editor.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(editor, {Message.Create(editor.Handle, &H100, New IntPtr(key), IntPtr.Zero)})
    End Sub

    Private Shared Function Rows(sql As String, ParamArray values() As Object) As String()
        ' Each result row becomes its values joined by "|". DBNull turns into an empty string,
        ' because its ToString is empty.
        Return Db.Query(sql, values).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Private Sub Open(no As Long)
        ' btnEdit switches the screen to edit mode, and Yes answers its prompt. The number is then
        ' typed in, and the Enter key loads that order.
        Press("btnEdit", DialogResult.Yes)
        Box("txt_KanriNo").Text = no.ToString()
        EnterKey()
    End Sub

    ' the Enter key in the order number box; returns the messages shown
    Private Function EnterKey() As List(Of String)
        Using d As New Dialogs()
            ' Focus is given and pumped before the key is raised, so handling that depends on the
            ' active control sees the number box as active.
            Box("txt_KanriNo").Focus()
            Application.DoEvents()
            Raise(Box("txt_KanriNo"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Application.DoEvents()
            Return d.Texts
        End Using
    End Function

    <Fact>
    Public Sub NewOrderTakesHeaderFromSearchesAndLinesFromTheDataKind()
        ' The defaults shown on open are code 1 of kinds 151 and 152.
        Assert.Equal({"試験商事", "試験担当"}, {Box("dsp_AiteKaisya").Text, Box("dsp_AiteTanto").Text})
        Search(Of frmSearchMeisyo)("btnSearch_AiteKaisya", "別商事")
        Assert.Equal({"2", "別商事"}, {Box("txt_AiteKaisya").Text, Box("dsp_AiteKaisya").Text})
        Search(Of frmSearchSyain)("btnSearch_Tanto", "発注試験社員")
        Assert.Equal({"9931", "発注試験社員"}, {Box("txt_TantoCode").Text, Box("dsp_TantoName").Text})
        Search(Of frmSearchTorihiki)("btnSearch_Index", "T103-A")
        Assert.Equal({"T103-A", "R1"}, {Box("txt_IndexNo").Text, Box("txt_RefNo").Text})

        ' File names use the predicted order number padded to 7 digits (42 gives "0000042"), after
        ' the customer's ＣＳＶ記号 "NM".
        Dim no As String = CLng(Box("dspYoteiKanriNo").Text).ToString("0000000")
        Cell(0, 0, "0")
        Cell(1, 0, "1")
        ' Columns 1 to 6 and 9 of the kind 0 line: the line type, the file name with suffix
        ' "-nmy_asN", the item count, the quantity 30 from transaction 99301, the delivery-place
        ' name, the date and the label kind.
        Assert.Equal({"アソート", "NM-" & no & "-nmy_asN", "１品番", "30", "試験納品先", "2099/03/20", "新ｱｿｰﾄｼｰﾙ"}, {1, 2, 3, 4, 5, 6, 9}.Select(Function(c) Sheet.Cells(0, c).Text))
        Assert.Equal({"下げ値札", "NM-" & no & "-nmy_tN", "7"}, {1, 2, 4}.Select(Function(c) Sheet.Cells(1, c).Text))
        ' Leaving the grid recomputes the total from the two lines: 30 + 7 = 37.
        Raise(Find(Of Control)(_screen, "spdList"), "OnLeave", EventArgs.Empty)
        Assert.Equal("37", Box("dsp_Total").Text)
    End Sub

    <Fact>
    Public Sub TheChecksRefuseAndNothingIsWritten()
        Box("txt_TantoCode").Text = ""
        Assert.Equal({"担当者を入力してください。"}, Press("FuncSave"))
        Header("T103-B", "R2")
        Box("dte_HacchuYmd").Text = ""
        Assert.Equal({"発注日を入力してください。"}, Press("FuncSave"))
        ' The date is given through InValue, which takes a yyyyMMdd string.
        CType(Box("dte_HacchuYmd"), CommonControl.ExDate).InValue = "20990301"
        Box("txt_CsvDir").Text = ""
        Assert.Equal({"印字ファイル場所を入力してください。"}, Press("FuncSave"))
        Box("txt_CsvDir").Text = _dir
        Assert.Equal({"明細が入力されていません。"}, Press("FuncSave"))
        Cell(0, 0, "0")
        ' Two lines with kind 0 are refused as a duplicate data kind.
        Cell(1, 0, "0")
        Assert.Equal({"同じデータ区分が存在します。"}, Press("FuncSave"))
        ' Changing row 1 to kind 1 picks transaction 99312, already on order 999999. The cell
        ' warns at once, and the save refuses again.
        Assert.Equal({"このIndexNoは別の発注書に反映済みです。"}, Cell(1, 0, "1"))
        Assert.Equal({"この行は別の発注書に反映済みです。"}, Press("FuncSave"))
        Assert.Empty(Rows("SELECT 発注管理番号 FROM T_HACHU WHERE ＩＮＤＥＸＮｏ LIKE 'T103-%'"))
    End Sub

    <Fact>
    Public Sub SaveWritesTheOrderLinksTheTransactionsWritesLabelFilesAndPreviews()
        NewLines()
        Box("txt_Comment").Text = "最終コメント"
        Dim texts As List(Of String) = Press("FuncSave", DialogResult.Yes)
        Dim no As Long = CLng(Rows("SELECT MAX(発注管理番号) FROM T_HACHU WHERE ＩＮＤＥＸＮｏ = 'T103-A'")(0))
        ' The first message is the confirmation and the second reports the number, right-aligned
        ' in 8 characters.
        Assert.StartsWith("発注管理№：［ " & no.ToString().PadLeft(8) & " ］で、登録完了しました。", texts(1))
        Dim file As String = "NM-" & no.ToString("0000000")
        ' One order row per line, numbered 1 to 3 in kind order. The file suffixes asN, tN and sN
        ' go with kinds 0, 1 and 2.
        Assert.Equal({"1|0|" & file & "-nmy_asN|30", "2|1|" & file & "-nmy_tN|7", "3|2|" & file & "-nmy_sN|5"}, Rows("SELECT 発注行番号, 明細データ区分, 明細ファイル名, 明細数量 FROM T_HACHU WHERE 発注管理番号 = @p0 ORDER BY 1", no))
        ' DISTINCT returns a single row, so every line carries the same delivery place, date,
        ' staff, partner company and Ref-No.
        Assert.Equal({"10499931|2099/03/20|9931|15100001|R1|" & Now.ToString("yyyyMMddHH")}, Rows("SELECT DISTINCT 明細納品先コード, 明細希望納期, 自社担当者コード, 相手先会社コード, ＲｅｆＮｏ, LEFT(更新日時, 10) FROM T_HACHU WHERE 発注管理番号 = @p0", no))
        ' The three chosen transactions now point to the new order; 99312 keeps its earlier order
        ' 999999.
        Assert.Equal({no, no, no, 999999}.Select(Function(n) n.ToString()), Rows("SELECT 発注管理番号 FROM T_TORIHIKI WHERE 管理番号 IN (99301, 99302, 99303, 99312) ORDER BY 管理番号"))

        Dim sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
        ' The label files are Shift_JIS text with CRLF lines. The first line is a tab-separated
        ' header with 49 fields here, and the size-12 test expects 55.
        Dim asoto() As String = IO.File.ReadAllText(Path.Combine(_dir, file & "-nmy_asN.txt"), sjis).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(49, asoto(0).Split(CChar(vbTab)).Length)
        Assert.Equal({"MK-99301", "30", "IT-99301989", "S96", " ", " ", " ", " ", " ", "試験色", " ", "7"}, asoto(1).Split(CChar(vbTab)).Take(12))
        Assert.Equal({"10", "10", "MAKER", "03-0000"}, {21, 45, 47, 48}.Select(Function(i) asoto(1).Split(CChar(vbTab))(i)))
        Dim tag() As String = IO.File.ReadAllText(Path.Combine(_dir, file & "-nmy_tN.txt"), sjis).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("key_no|qty|size|color1|dhg_id|mk_id|mk_code|div_kid|price1|jan_g|price2", tag(0).Replace(vbTab, "|"))
        ' The key is "NS", then yyMM, then 4 digits. The price captured in the group must appear
        ' again as the last field through the \1 backreference.
        Assert.Matches("^NS" & Now.ToString("yyMM") & "\d{4}\t4\t90cm\t試験色\t試験季節\tV1\tHB-99302\t1234\t(\\1,\d00)\tAB1234XYZ967\t\1$", tag(1))
        Assert.True(IO.File.Exists(Path.Combine(_dir, file & "-nmy_sN.txt")))

        ' Both list boxes stay checked here, so the preview has an order-sheet tab and a
        ' packing-list tab.
        Assert.Equal({"発注書", "パッキングリスト"}, _pages.Keys)
        For Each s In {"試験商事", "試験担当", "発注試験社員", file & "-nmy_asN", "T103-A", "１品番", "30", "試験納品先", " 3/20", "新ｱｿｰﾄｼｰﾙ", "最終コメント", "42"}
            Assert.Contains("|" & s & "|", _pages("発注書"))
        Next
        For Each s In {"HARUKAYA ASOTO SEAL", "MK-99301", "HARUKAYA PRICE TAG", "HB-99302", "HB-99303", " No:" & no.ToString().PadLeft(8), "42", "T103-A", file & "-nmy_asN / " & file & "-nmy_tN / " & file & "-nmy_sN"}
            Assert.Contains("|" & s & "|", _pages("パッキングリスト"))
        Next
        ' After the save the grid is cleared and the predicted number moves on by one.
        Assert.Equal("", Sheet.Cells(0, 2).Text)
        Assert.Equal((no + 1).ToString(), Box("dspYoteiKanriNo").Text)
    End Sub

    <Fact>
    Public Sub EditLoadsAnOrderBySearchAndSavesItsChangedLines()
        Dim no As Long = SaveNew()
        Press("btnEdit", DialogResult.Yes)
        Search(Of frmSearchHacchu)("btnSearch_KanriNo", no.ToString())
        EnterKey()
        Assert.Equal({"発注試験社員", "T103-A", "R1"}, {Box("dsp_TantoName").Text, Box("txt_IndexNo").Text, Box("txt_RefNo").Text})
        Assert.Equal({"アソート", "下げ値札", "シール値札"}, {0, 1, 2}.Select(Function(r) Sheet.Cells(r, 1).Text))
        ' Clearing the file name of row 2 empties the whole line, including its line type.
        Cell(2, 2, "")
        Assert.Equal("", Sheet.Cells(2, 1).Text)
        Box("txt_Biko1").Text = "変更"
        Assert.Equal("登録完了しました。", Press("FuncSave", DialogResult.Yes)(1))
        Assert.Equal({"0|変更", "1|変更"}, Rows("SELECT 明細データ区分, 脚注備考１ FROM T_HACHU WHERE 発注管理番号 = @p0 ORDER BY 1", no))
        ' On save the removed line's transaction goes back to 0, while the kept lines stay linked.
        Assert.Equal({no.ToString(), no.ToString(), "0"}, Rows("SELECT 発注管理番号 FROM T_TORIHIKI WHERE 管理番号 IN (99301, 99302, 99303) ORDER BY 管理番号"))
        ' the removed line's rows are free for a new order
        Press("btnNew", DialogResult.Yes)
        Header("T103-A", "R1")
        ' No message, because 99303 is no longer on an order.
        Assert.Empty(Cell(0, 0, "2"))
        Assert.StartsWith("発注管理№", Press("FuncSave", DialogResult.Yes)(1))
        Assert.Equal({(no + 1).ToString()}, Rows("SELECT 発注管理番号 FROM T_TORIHIKI WHERE 管理番号 = 99303"))
    End Sub

    <Fact>
    Public Sub AnEditedOrderSavedGoesBackToNumberEntryAndTheNextNewOrderTakesTheNextNumber()
        Dim no As Long = SaveNew()
        Open(no)
        Box("txt_Biko1").Text = "変更"
        Press("FuncSave", DialogResult.Yes)
        ' After an edited order is saved, only the number box stays usable, and Index-No and Save
        ' are disabled until another order is opened or a new one begun.
        Assert.Equal({True, False, False}, {Box("txt_KanriNo").Enabled, Box("txt_IndexNo").Enabled, Find(Of Button)(_screen, "FuncSave").Enabled})
        ' The rows are unlinked so that SaveNew can use them again; the new number must be exactly
        ' one above, so saving an edit used up no number.
        Db.Exec("UPDATE T_TORIHIKI SET 発注管理番号 = 0 WHERE 管理番号 BETWEEN 99301 AND 99303")
        Press("btnNew", DialogResult.Yes)
        Assert.Equal(no + 1, SaveNew())
    End Sub

    <Fact>
    Public Sub DeleteUnlinksTheTransactionsAndRemovesTheOrder()
        Dim no As Long = SaveNew()
        Open(no)
        Assert.Equal(no.ToString(), Box("txt_KanriNo").Text.Trim())
        Press("FuncDelete", DialogResult.Yes)
        Assert.Empty(Rows("SELECT 発注管理番号 FROM T_HACHU WHERE 発注管理番号 = @p0", no))
        Assert.Equal({"0", "0", "0"}, Rows("SELECT 発注管理番号 FROM T_TORIHIKI WHERE 管理番号 IN (99301, 99302, 99303) ORDER BY 管理番号"))
    End Sub

    <Fact>
    Public Sub BackAndNextMoveBetweenOrders()
        Dim first As Long = SaveNew()
        ' The first order's transactions are freed so the second order can take the same three
        ' lines.
        Db.Exec("UPDATE T_TORIHIKI SET 発注管理番号 = 0 WHERE 管理番号 BETWEEN 99301 AND 99303")
        Dim second As Long = SaveNew()
        Open(second)
        ' With only these two orders here, Next from the second shows the first, and Back returns
        ' to the second.
        Press("FuncNext")
        Assert.Equal(first.ToString(), Box("txt_KanriNo").Text.Trim())
        Assert.Equal("アソート", Sheet.Cells(0, 1).Text)
        Press("FuncBack")
        Assert.Equal(second.ToString(), Box("txt_KanriNo").Text.Trim())
        ' a line entered on a paged-to order is named with that order's number
        Cell(2, 2, "")
        Cell(2, 0, "2")
        Assert.Equal("NM-" & second.ToString("0000000") & "-nmy_sN", Sheet.Cells(2, 2).Text)
    End Sub

    ' F7 is this screen's Save key (InputForm's keys); pressed while a STYLE № is typed, it saves the typed text
    <Fact>
    Public Sub SaveKeyPressedInAnEditedLineSavesTheTypedText()
        NewLines()
        For Each c In {"cbx_HachusyoList", "cbx_PackingList", "cbx_CsvFile"}
            CType(Box(c), CheckBox).Checked = False
        Next
        Dim spd As FpSpread = Find(Of FpSpread)(_screen, "spdList")
        ' Column 3 is the item-number cell. Focusing the spread opens its editor, and the text is
        ' typed into the editor only, not yet committed to the cell, when F7 arrives.
        Sheet.SetActiveCell(0, 3)
        spd.Focus()
        Application.DoEvents()
        Dim editor As Control = spd.EditingControl
        Assert.True(editor.Visible)
        editor.Text = "打鍵中品番"
        Using d As New Dialogs(DialogResult.Yes)
            KeyInEditor(Keys.F7)
            Assert.Equal("登録します。よろしいですか？", d.Texts(0))
        End Using
        Assert.Equal({"打鍵中品番"}, Rows("SELECT 明細主な品番 FROM T_HACHU WHERE ＩＮＤＥＸＮｏ = 'T103-A' AND 発注行番号 = 1"))
    End Sub

    ' F7 on an empty line refuses; when its message box closes, Mono re-selects the screen as the window
    ' is activated again while the keyboard stays in the grid: no leave of the grid, so the line is not looked up
    <Fact>
    Public Sub TheWindowActivatedAgainAfterAMessageBoxLooksUpNoLine()
        Header("T103-A", "R1")
        Sheet.SetActiveCell(0, 0)
        Find(Of FpSpread)(_screen, "spdList").Focus()
        Application.DoEvents()
        Using d As New Dialogs()
            KeyInEditor(Keys.F7)
            ' Calls Form.SelectActiveControl on the host by reflection, as the window does when it
            ' is activated again. The single message shows the line was not checked a second time.
            GetType(Form).GetMethod("SelectActiveControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_host, Nothing)
            Application.DoEvents()
            Assert.Equal({"明細が入力されていません。"}, d.Texts)
        End Using
        Assert.Equal("", Sheet.Cells(0, 1).Text)
    End Sub

    <Fact>
    Public Sub CancelAndCloseAskAndAct()
        Header("T103-A", "R1")
        Cell(0, 0, "0")
        ' No keeps the typed line; Yes clears the lines and the header.
        Assert.Equal({"入力内容を取り消します。よろしいですか？"}, Press("FuncCancel", DialogResult.No))
        Assert.Equal("アソート", Sheet.Cells(0, 1).Text)
        Press("FuncCancel", DialogResult.Yes)
        Assert.Equal({"", ""}, {Sheet.Cells(0, 1).Text, Box("txt_IndexNo").Text})
        ' Close asks too: No leaves the screen open, and Yes disposes it.
        Assert.Equal({"画面を閉じます。よろしいですか？"}, Press("FuncClose", DialogResult.No))
        Assert.False(_screen.IsDisposed)
        Press("FuncClose", DialogResult.Yes)
        Assert.True(_screen.IsDisposed)
    End Sub

    <Fact>
    Public Sub ChangedIndexClearsTheLinesOnceAndAnAssortSize12LineWritesTheSize12File()
        Header("T103-B", "R2")
        Cell(0, 0, "0")
        ' OnEnter is raised first so the screen records the value before the change; the leave
        ' with a new Index-No then shows the clear message once.
        Raise(Box("txt_IndexNo"), "OnEnter", EventArgs.Empty)
        Assert.Equal("Index-No 或いは Ref-Noが変更されました。" & Environment.NewLine & "明細は一旦、クリアします。", Enter("txt_IndexNo", "T103-A").Single())
        Assert.Equal("", Sheet.Cells(0, 2).Text)
        ' Marking 99301 as size 12 makes its kind 0 line a size-12 assortment.
        Db.Exec("UPDATE T_TORIHIKI SET アソートサイズ１２区分 = 1 WHERE 管理番号 = 99301")
        Box("txt_RefNo").Text = "R1"
        Cell(0, 0, "0")
        Cell(1, 0, "1")
        Raise(Box("txt_RefNo"), "OnEnter", EventArgs.Empty)
        Assert.Empty(Enter("txt_RefNo", "R1"))   ' passing through an unchanged Ref-No keeps the lines
        ' The size-12 label shows once such a line is entered, and its assortment file has 55
        ' header fields instead of 49.
        Assert.True(Box("lblSize12").Visible)
        Press("FuncSave", DialogResult.Yes)
        Dim asoto As String = Directory.GetFiles(_dir, "*-nmy_asN.txt").Single()
        Assert.Equal(55, IO.File.ReadAllLines(asoto, Encoding.GetEncoding("Shift_JIS"))(0).Split(CChar(vbTab)).Length)
    End Sub

End Class
