Imports System.IO
Imports System.Reflection
Imports CommonControl
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports MyInfo
Imports MySqlDB
Imports pelrevik

''' <summary>Company (MSE900), size (MSE901), name-category (MSE991), name (MSE992), notice (MSE993) and employee (MSE994) masters.</summary>
Public Class MastersTests

    ''' <summary>
    ''' Records the screen in _screen, which Fill needs to find the screen's FuncClose button, then
    ''' hosts it through OpenScreen. Open must therefore come before any Fill on that screen.
    ''' </summary>
    Private Shared Function Open(Of T As CommonForm.BaseForm)(screen As T) As T
        _screen = screen
        Return OpenScreen(screen)
    End Function
    ''' <summary>
    ''' Shared across tests, so Fill acts on whichever screen Open handled most recently.
    ''' </summary>
    Private Shared _screen As Form

    Private Shared Sub Close(screen As Form)
        ' The screen sits inside a host form. Disposing that form, found from the screen's parent,
        ' closes the screen with it.
        screen.Parent.FindForm().Dispose()
    End Sub

    Private Shared Function Grid(f As Control) As SheetView
        ' Each master screen here lists its rows in a spread named spdList, and the tests read and
        ' type into its active sheet.
        Return Find(Of FpSpread)(f, "spdList").ActiveSheet
    End Function

    Private Shared Function Col(s As SheetView, c As Integer) As String()
        ' Blank cells are dropped, so an index in the result matches a sheet row only while no
        ' blank row comes before it. Tests find rows by code with Array.IndexOf on this result.
        Return Enumerable.Range(0, s.RowCount).Select(Function(i) s.Cells(i, c).Text).Where(Function(x) x <> "").ToArray()
    End Function

    ' Types a row's cells, the grid left first (as a click elsewhere does) so that no open editor keeps an old value.
    Private Shared Sub Fill(s As SheetView, r As Integer, ParamArray texts() As String)
        Find(Of Button)(_screen, "FuncClose").Focus()
        Application.DoEvents()
        For c As Integer = 0 To texts.Length - 1
            ' A Nothing entry leaves its cell untouched, so Fill(s, r, Nothing, "名") sets only
            ' column 1.
            If texts(c) IsNot Nothing Then s.Cells(r, c).Text = texts(c)
        Next
    End Sub

    ' Clicks a button and returns the texts of the message boxes, answered in turn.
    Private Shared Function Click(f As Control, name As String, ParamArray answers() As DialogResult) As List(Of String)
        Using d As New Dialogs(answers)
            ' The button takes focus and DoEvents runs before the click, so the focus change from
            ' the previously focused control is handled first.
            Find(Of Button)(f, name).Focus()
            Application.DoEvents()
            Find(Of Button)(f, name).PerformClick()
            Application.DoEvents()
            Return d.Texts
        End Using
    End Function

    Private Shared Sub Press(grid As FpSpread, k As Keys)
        grid.Focus()
        Application.DoEvents()
        ' Key is not public, so it is found and called through reflection; the grid then handles k
        ' as if it had been pressed.
        grid.GetType().GetMethod("Key", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {k})
        Application.DoEvents()
    End Sub

    ' The login connects the shared connection itself.
    Private Shared Function Relogin(id As String, password As String, read As Action(Of frmMainMenu)) As List(Of String)
        SqlDB.Sql_Disconnect()
        Return Login(id, password, read)
    End Function

    Private Shared Function Rows(sql As String) As String()
        ' Each row becomes its values joined by "|" in column order, so 0, 962 and 使用中区分 give
        ' "0|962|使用中区分". Decimals keep the database scale, as in 0.0800.
        Return SqlDB.SqlSelect(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Private Shared Sub Setting(id As Integer, name As String, codeLen As Integer, nameLen As Integer, editable As Integer)
        Db.Exec("DELETE FROM M_SETTING WHERE 区分ＩＤ = @p0", id)
        ' Replaces the category definition. The code digits and name length bound what MSE992
        ' accepts: 3 and 10 become a maximum code of 999 and a name length of 10. An editable
        ' value of 0 locks the category against saving.
        Db.Exec("INSERT INTO M_SETTING (削除区分, 区分ＩＤ, 区分ＩＤ名称, コード桁数, 名称桁数, ユーザ編集区分) VALUES (0, @p0, @p1, @p2, @p3, @p4)", id, name, codeLen, nameLen, editable)
    End Sub

    Private Shared Sub Meisyo(id As Integer, code As Integer, name As String, Optional deleted As Integer = 0)
        ' The combined key is id * 100000 + code, so id 965 with code 7 gives 96500007, the same
        ' key MSE992 saves. Deleting by that key first makes the insert repeatable.
        Db.Exec("DELETE FROM M_MEISYO WHERE 区分ＩＤコード = @p0", id * 100000 + code)
        Db.Exec("INSERT INTO M_MEISYO (削除区分, 区分ＩＤ, 区分コード, 区分ＩＤコード, 区分名称) VALUES (@p0, @p1, @p2, @p3, @p4)", deleted, id, code, id * 100000 + code, name)
    End Sub

    <Fact>
    Public Sub EachScreenOpensFromTheMasterMenu()
        Setting(961, "試験区分", 3, 20, 1)
        Dim opened As New List(Of String)
        Assert.Empty(Relogin("admin", "admin++", Sub(m)
            Find(Of Button)(m, "MENU01").PerformClick()
            ' 得意先情報 is skipped. The other buttons are clicked top to bottom so the names come in
            ' menu order, and each screen is disposed before the next, so Single finds exactly
            ' one.
            For Each b As Button In Find(Of Panel)(m, "subPanelMENU01").Controls.OfType(Of Button).Where(Function(x) x.Text.Trim <> "得意先情報").OrderBy(Function(x) x.Top)
                b.PerformClick()
                Application.DoEvents()
                Dim screen As Form = Find(Of Panel)(m, "pnlMain").Controls.OfType(Of CommonForm.BaseForm).Single()
                opened.Add(screen.GetType().Name & ":" & screen.Text)
                screen.Dispose()
            Next
        End Sub))
        Assert.Equal({"MSE900:会社基本情報登録保守", "MSE901:サイズマスタ", "MSE991:名称設定マスタ", "MSE992:名称マスタ", "MSE993:インフォメーション登録保守", "MSE994:社員マスタ"}, opened)
    End Sub

    <Fact>
    Public Sub CompanyInfoSavesSystemAndTaxPeriodsAndTheMenuShowsTheNewName()
        ' The company name is restored in Finally, because the test rewrites it and then checks it
        ' in the menu header.
        Dim oldName As String = SqlDB.SqlSelect("SELECT 会社名称 FROM M_SYSTEM").Rows(0)(0).ToString
        Try
            Db.Exec("UPDATE M_SYSTEM SET 会社名称 = '旧試験会社'")
            Db.Exec("DELETE FROM M_TAX")
            ' Rates are stored as fractions and shown as percent: the seeded 0.05 shows as 5, and
            ' typing 8 below saves 0.0800.
            Db.Exec("INSERT INTO M_TAX (番号, 消費税率, 適用開始日, 適用終了日) VALUES (1, 0.05, 19970401, 20140331)")
            Dim f As MSE900 = Open(New MSE900)
            Dim tax As SheetView = Find(Of FpSpread)(f, "spdTax").ActiveSheet
            Assert.Equal({"旧試験会社", "1997/04/01", "2014/03/31", "5"}, {Find(Of ExText)(f, "txt_KAISYA_NAME").Text, tax.Cells(0, 0).Text, tax.Cells(0, 1).Text, CDec(tax.Cells(0, 2).Value).ToString("0.##")})

            Find(Of ExText)(f, "txt_KAISYA_NAME").InValue = ""
            ' With an empty name, the save stops at the check message and never asks for
            ' confirmation.
            Assert.Equal({"会社名称を入力してください。"}, Click(f, "FuncSave"))

            Find(Of ExText)(f, "txt_KAISYA_NAME").InValue = "新試験会社"
            Find(Of ExText)(f, "txt_ADR1").InValue = "東京都千代田区"
            Find(Of ExDate)(f, "dte_SETSURITSU_BI").InValue = New Date(2001, 2, 3)
            Find(Of ExPanel)(f, "pnl_TAX_RND_KBN").InValue = 2
            ' The two typed periods replace the seeded one, so M_TAX afterwards holds only these,
            ' numbered 1 and 2 in row order.
            Fill(tax, 0, "2014/04/01", "2019/09/30", "8")
            Fill(tax, 1, "2019/10/01", "2099/12/31", "10")
            Assert.Equal({"登録します。よろしいですか？"}, Click(f, "FuncSave", DialogResult.Yes))
            ' A successful save closes the screen itself, so no Close call follows.
            Assert.True(f.IsDisposed)
            Assert.Equal({"0|新試験会社|東京都千代田区|20010203|2"}, Rows("SELECT 削除区分, 会社名称, 住所１, 設立日, 消費税端数区分 FROM M_SYSTEM"))
            Assert.Equal({"0|1|0.0800|20140401|20190930", "0|2|0.1000|20191001|20991231"}, Rows("SELECT 削除区分, 番号, 消費税率, 適用開始日, 適用終了日 FROM M_TAX ORDER BY 番号"))
            ' The launcher's system record also takes the new name, and a fresh login shows it in
            ' the header.
            Assert.Equal("新試験会社", Launcher.MySystem.KaisyaName)
            Dim company As String = Nothing
            Relogin("admin", "admin++", Sub(m) company = Find(Of Label)(m, "lblCompany").Text)
            Assert.Equal("会 社 名：新試験会社", company)
        Finally
            Db.Exec("UPDATE M_SYSTEM SET 会社名称 = @p0", oldName)
        End Try
    End Sub

    <Fact>
    Public Sub SizesAreInsertedDeletedEditedAndSavedAsTheWholeTable()
        Db.Exec("DELETE FROM M_SIZE WHERE サイズコード >= 9900")
        ' Codes from 9900 up belong to this test and are cleared first. The grid may hold other
        ' sizes, so positions are counted from 9901.
        Db.Exec("INSERT INTO M_SIZE (サイズコード, アソート用サイズ名称, 値札用サイズ名称, 並び順) VALUES (9901, 'S', 'S札', 1), (9902, 'M', 'M札', 2)")
        Dim f As MSE901 = Open(New MSE901)
        Dim s As SheetView = Grid(f)
        Dim at As Integer = Array.IndexOf(Col(s, 0), "9901")
        Assert.Equal({"9901", "9902"}, Col(s, 0).Skip(at).Take(2))
        s.SetActiveCell(at, 0)
        ' ExCustomButton1 inserts a blank row below the active one and makes it active.
        Click(f, "ExCustomButton1")
        Assert.Equal({at + 1, ""}, {s.ActiveRowIndex, s.Cells(at + 1, 0).Text})
        Fill(s, at + 1, "9903", "L", "L札", "3")
        ' The insert pushed 9902 down to at + 2, so deleting that row leaves 9901 and 9903.
        s.SetActiveCell(at + 2, 0)
        Click(f, "btn_DeleteRow")
        s.Cells(at, 1).Text = "SS"
        ' The save writes the whole grid, so the deleted 9902 disappears from the table and the
        ' edit to 9901 is kept. The grid read afterwards shows the reloaded rows.
        Assert.Equal({"登録します。よろしいですか？", "登録しました。" & vbLf & "再読込みします。"}, Click(f, "FuncSave", DialogResult.Yes))
        Assert.Equal({"9901|SS|S札|1", "9903|L|L札|3"}, Rows("SELECT サイズコード, アソート用サイズ名称, 値札用サイズ名称, 並び順 FROM M_SIZE WHERE サイズコード >= 9900 ORDER BY 1"))
        Assert.Equal({"9901", "9903"}, Col(Grid(f), 0).Skip(at).Take(2))
        Close(f)
    End Sub

    <Fact>
    Public Sub SizeChecksEachGetTheirMessageAndCancelReloads()
        Db.Exec("DELETE FROM M_SIZE WHERE サイズコード >= 9900")
        Dim f As MSE901 = Open(New MSE901)
        Dim s As SheetView = Grid(f)
        ' The last row takes each case in turn. All three columns are rewritten on every pass, so
        ' only one check fails at a time.
        Dim r As Integer = s.RowCount - 1
        ' Every case gets its message alone, with no confirmation prompt, so the checks run before
        ' the prompt. The 11-character and 21-character names exceed the limits.
        For Each c In {({"9911", "", "札", "アソートサイズ名称が入力されていません。"}), ({"9911", "名", "", "値札サイズ名称が入力されていません。"}), ({"", "名", "札", "サイズコードが入力されていません。"}),
                       ({"9911", "あいうえおかきくけこさ", "札", "アソートサイズ名称の入力文字数が制限を超えています。"}), ({"9911", "名", "12345678901234567890X", "値札サイズ名称の入力文字数が制限を超えています。"})}
            Fill(s, r, c(0), c(1), c(2))
            Assert.Equal({c(3)}, Click(f, "FuncSave", DialogResult.Yes))
        Next
        ' Two rows with the same code each pass every single-row check and fail only the duplicate
        ' check.
        Fill(s, r - 1, "9911", "名", "札")
        Fill(s, r, "9911", "名", "札")
        Assert.Equal({"サイズコードが重複しています。"}, Click(f, "FuncSave", DialogResult.Yes))
        Assert.True(f.ContainsFocus)   ' the keyboard is back in the screen to mend the code
        ' Answering No keeps the typed rows. Yes reloads from the table, where nothing was saved.
        Assert.Equal({"入力内容を取り消します。よろしいですか？"}, Click(f, "FuncCancel", DialogResult.No))
        Assert.Equal("9911", Grid(f).Cells(r, 0).Text)
        Click(f, "FuncCancel", DialogResult.Yes)
        Assert.DoesNotContain("9911", Col(Grid(f), 0))
        Assert.Empty(Rows("SELECT * FROM M_SIZE WHERE サイズコード >= 9900"))
        Close(f)
    End Sub

    <Fact>
    Public Sub CategoriesAreAddedCheckedAndUsedOnesKept()
        ' Category 962 gets a name row so it counts as used. Categories 963 and 964 are removed so
        ' 963 can be added fresh.
        Setting(962, "使用中区分", 3, 20, 1)
        Db.Exec("DELETE FROM M_SETTING WHERE 区分ＩＤ IN (963, 964)")
        Meisyo(962, 1, "使用中")
        Dim f As MSE991 = Open(New MSE991)
        Dim s As SheetView = Grid(f)
        Dim used As Integer = Array.IndexOf(Col(s, 0), "962")
        s.SetActiveCell(used, 0)
        ' Deleting a category that has names is refused with a message, and the row stays.
        Assert.Equal({"この区分ＩＤは、名称マスタで使用されている為、削除できません。"}, Click(f, "btn_DeleteRow"))
        Assert.Equal("962", s.Cells(used, 0).Text)
        Click(f, "ExCustomButton1")
        Dim r As Integer = s.ActiveRowIndex
        Assert.Equal({used + 1, ""}, {r, s.Cells(r, 0).Text})
        ' The row inserted at r is refilled for each case. Typing 962 there makes it a duplicate
        ' of the used row.
        For Each c In {({"963", "", "区分ID名称が入力されていません。"}), ({"", "名", "区分IDが入力されていません。"}), ({"963", New String("あ"c, 21), "区分ID名称の入力文字数が制限を超えています。"}), ({"962", "重複", "区分IDが重複しています。"})}
            Fill(s, r, c(0), c(1))
            Assert.Equal({c(2)}, Click(f, "FuncSave", DialogResult.Yes))
        Next
        Fill(s, r, "963", "追加区分", "4", "30")
        ' Column 4 is the user-edit flag, checked here and saved as 1.
        s.Cells(r, 4).Value = True
        Assert.Equal({"登録します。よろしいですか？", "登録しました。"}, Click(f, "FuncSave", DialogResult.Yes))
        Assert.Equal({"0|962|使用中区分|3|20|1", "0|963|追加区分|4|30|1"}, Rows("SELECT 削除区分, 区分ＩＤ, 区分ＩＤ名称, コード桁数, 名称桁数, ユーザ編集区分 FROM M_SETTING WHERE 区分ＩＤ IN (962, 963) ORDER BY 2"))
        Db.Exec("DELETE FROM M_SETTING WHERE 区分ＩＤ = 963")
    End Sub

    ' Opens MSE992 and picks a category in its combo.
    Private Shared Function Names(id As Integer) As MSE992
        Dim f As MSE992 = Open(New MSE992)
        ' Setting InValue to the id selects the category. DoEvents lets its names load into the
        ' grid before the screen is returned.
        Find(Of ExComboBox)(f, "cmb_KubunID").InValue = id.ToString
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub NamesOfACategoryAreListedEditedAndSavedWithPaddedKeys()
        Setting(965, "名称試験", 3, 10, 1)
        Db.Exec("DELETE FROM M_MEISYO WHERE 区分ＩＤ = 965")
        Meisyo(965, 2, "二番")
        Meisyo(965, 1, "一番")
        Meisyo(965, 3, "三番")
        Dim f As MSE992 = Names(965)
        Dim cmb As ExComboBox = Find(Of ExComboBox)(f, "cmb_KubunID")
        Assert.Contains("965:名称試験", cmb.Items.Cast(Of Object).Select(Function(i) cmb.GetItemText(i)))
        Dim s As SheetView = Grid(f)
        ' The names come sorted by code even though they were inserted as 2, 1, 3.
        Assert.Equal({"1", "2", "3", "一番", "二番", "三番"}, Col(s, 0).Concat(Col(s, 1)))
        ' The code cell's maximum follows the category's 3 code digits (999), and the name cell's
        ' length follows its name length of 10.
        Assert.Equal({999D, 10D}, {CDec(CType(s.GetCellType(0, 0), CellType.NumberCellType).MaximumValue), CDec(CType(s.GetCellType(0, 1), CellType.TextCellType).MaxLength)})
        Assert.False(Find(Of Label)(f, "lblMsg").Visible)
        ' Deleting row 2 (code 3) leaves two rows and moves the active cell to row 0.
        s.SetActiveCell(2, 0)
        Click(f, "btn_DeleteRow")
        Assert.Equal({0, 2}, {s.ActiveRowIndex, s.RowCount})
        ' The row indexes used below depend on where the insert and add buttons place blank rows.
        ' The saved result keeps 1 and 2, drops 3 and adds 7 and 30.
        Click(f, "btn_InsRow")
        Fill(s, 0, "7", "七番")
        Click(f, "btn_AddRow")
        Fill(s, 1, "30", "三十番")
        Assert.Equal({"登録します。よろしいですか？", "登録しました。"}, Click(f, "FuncSave", DialogResult.Yes))
        ' Keys are padded through id * 100000 + code, so 965 with 30 is stored as 96500030.
        Assert.Equal({"1|96500001|一番", "2|96500002|二番", "7|96500007|七番", "30|96500030|三十番"}, Rows("SELECT 区分コード, 区分ＩＤコード, 区分名称 FROM M_MEISYO WHERE 区分ＩＤ = 965 ORDER BY 1"))
        Close(f)
    End Sub

    <Fact>
    Public Sub NameChecksAndANotUserEditableCategory()
        Setting(966, "編集不可", 2, 4, 0)
        Setting(967, "名称検査", 2, 4, 1)
        Dim f As MSE992 = Names(966)
        ' A category with an editable value of 0 shows this warning and disables saving.
        Assert.True(Find(Of Label)(f, "lblMsg").Visible)
        Assert.Equal("この内容は登録できません。管理者に連絡願います。", Find(Of Label)(f, "lblMsg").Text)
        Assert.False(Find(Of Button)(f, "FuncSave").Enabled)
        Assert.Equal({"入力内容を取り消します。よろしいですか？"}, Click(f, "FuncCancel", DialogResult.Yes))
        ' After confirming the cancel, the category combo is enabled again so another category can
        ' be picked.
        Assert.True(Find(Of ExComboBox)(f, "cmb_KubunID").Enabled)
        Close(f)
        f = Names(967)
        Dim s As SheetView = Grid(f)
        Click(f, "btn_AddRow")
        ' Row 0 is reset to 1/名 on each pass, so the last case duplicates it. The message counts
        ' rows from 1. "123" has three digits against the category's 2.
        For Each c In {({"", "名", "コードが未入力です。"}), ({"1", "", "名称が未入力です。"}), ({"123", "名", "コードの入力文字数が制限を超えています。"}), ({"2", "名前三つ", "名称の入力文字数が制限を超えています。"}), ({"1", "名", "1行目と、2行目のコードが重複しています"})}
            Fill(s, 0, "1", "名")
            Fill(s, 1, c(0), c(1))
            Assert.Equal({c(2)}, Click(f, "FuncSave", DialogResult.Yes))
        Next
        Close(f)
    End Sub

    <Fact>
    Public Sub NoticesSaveAndShowOnTheMenuWhileTodayIsInTheirRange()
        Dim today As Date = Date.Today
        Db.Exec("DELETE FROM M_INFO")
        Dim f As MSE993 = Open(New MSE993)
        Dim s As SheetView = Grid(f)
        ' Dates are typed in yyyy/MM/dd form, the form the screen parses.
        Dim d = Function(x As Date) x.ToString("yyyy/MM/dd")
        ' Month 13 and February 30 are rejected as invalid dates, an end before the start as an
        ' invalid range, and 101 full-width characters against the 100 the message names.
        For Each c In {({"", "2025/01/01", "本文", "適用開始日が入力されていません。"}), ({"2025/13/01", "2025/01/01", "本文", "適用開始日が不正です。"}), ({"2025/01/01", "", "本文", "適用終了日が入力されていません。"}),
                       ({"2025/01/01", "2025/02/30", "本文", "適用終了日が不正です。"}), ({"2025/02/01", "2025/01/01", "本文", "適用範囲が不正です。"}), ({"2025/01/01", "2025/01/02", "", "インフォメーション内容が入力されていません。"}),
                       ({"2025/01/01", "2025/01/02", New String("あ"c, 101), "インフォメーションは全角100文字以内で入力してください。"})}
            Fill(s, 0, c(0), c(1), c(2))
            Assert.Equal({c(3)}, Click(f, "FuncSave", DialogResult.Yes))
        Next
        Fill(s, 0, d(today.AddDays(-1)), d(today.AddDays(1)), "お知らせ一")
        ' The line break is saved as "{}", the marker the menu splits back into lines.
        Fill(s, 1, d(today), d(today), "お知らせ二" & vbCrLf & "二行目")
        ' This notice starts tomorrow, so today's menu leaves it out.
        Fill(s, 2, d(today.AddDays(1)), d(today.AddDays(2)), "まだ先")
        Assert.Equal({"登録します。よろしいですか？", "登録しました。"}, Click(f, "FuncSave", DialogResult.Yes))
        Assert.Equal({"1|お知らせ一", "2|お知らせ二{}二行目", "3|まだ先"}, Rows("SELECT 行番号, 内容 FROM M_INFO ORDER BY 1"))
        Close(f)
        Dim info As String = Nothing
        ' The menu's notice box is read after a fresh login, and the notices are deleted before
        ' the assertions run.
        Relogin("admin", "admin++", Sub(m) info = Find(Of Control)(m, "txt_Info").Text)
        Db.Exec("DELETE FROM M_INFO")
        Assert.Contains("お知らせ一", info)
        Assert.Contains("お知らせ二", info)
        Assert.DoesNotContain("まだ先", info)
    End Sub

    <Fact>
    Public Sub ANoticeSavedAgainKeepsItsAutoFlag()
        Db.Exec("DELETE FROM M_INFO")
        ' Only the first notice has 自動区分 = 1. A save that rewrites every row must still keep that
        ' flag.
        Db.Exec("INSERT INTO M_INFO (削除区分, 適用開始日付, 適用終了日付, 行番号, 内容, 自動区分) VALUES (0, 20250101, 20250102, 1, '自動', 1), (0, 20250101, 20250102, 2, '手入力', 0)")
        Dim f As MSE993 = Open(New MSE993)
        Assert.Equal({"登録します。よろしいですか？", "登録しました。"}, Click(f, "FuncSave", DialogResult.Yes))
        Close(f)
        Assert.Equal({"1|自動", "0|手入力"}, Rows("SELECT 自動区分, 内容 FROM M_INFO ORDER BY 行番号"))
        Db.Exec("DELETE FROM M_INFO")
    End Sub

    ' Opens MSE994 with menu types 8 and 9 added to category 404 as schema.sql ships it, and employee 9601; returns its row.
    Private Shared Function Employees(ByRef f As MSE994, Optional login As String = "tester96", Optional menu As Integer = 40400008) As Integer
        ' Category 404 gets names for menu types 8 and 9, so the default menu 40400008 shows as
        ' type 8 named 試験メニュー.
        Meisyo(404, 8, "試験メニュー")
        Meisyo(404, 9, "別メニュー")
        ' Deleting by login as well as by code keeps tester96 held by a single employee.
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = 9601 OR ログインＩＤ = 'tester96'")
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称, ログインＩＤ, パスワード, メニュー種類) VALUES (0, 9601, '試験社員', @p0, 'pw96', @p1)", login, menu)
        f = Open(New MSE994)
        Return Array.IndexOf(Col(Grid(f), 0), "9601")
    End Function

    ' Picks menu type code in the name search that Space on row r's menu button opens; returns the codes it listed.
    Private Shared Function PickMenu(f As MSE994, r As Integer, code As String) As String()
        Dim listed As String() = Nothing
        Using answers As New Dialogs()
            ' This runs once the name search opens: it records the listed codes, selects the
            ' wanted code and presses Enter to take it.
            answers.OnForm(Of MySearch.frmSearchMeisyo)(Sub(q)
                Dim g As FpSpread = Find(Of FpSpread)(q, "spdList")
                listed = Col(g.ActiveSheet, 0)
                g.ActiveSheet.SetActiveCell(Array.IndexOf(listed, code), 0)
                Press(g, Keys.Enter)
            End Sub)
            ' Column 5 holds the menu button, and Space on it opens the search.
            Grid(f).SetActiveCell(r, 5)
            Press(Find(Of FpSpread)(f, "spdList"), Keys.Space)
        End Using
        Return listed
    End Function

    <Fact>
    Public Sub EmployeesShowMenuNamesTogglePasswordsAndTakeTheMenuFromTheNameSearch()
        Dim f As MSE994 = Nothing
        Dim r As Integer = Employees(f)
        Dim s As SheetView = Grid(f)
        ' The stored 40400008 shows as type 8 in column 4 and as its name in column 6.
        Assert.Equal({"試験社員", "tester96", "pw96", "8", "試験メニュー", "0", "有効"}, {1, 2, 3, 4, 6, 7, 8}.Select(Function(c) s.Cells(r, c).Text))
        ' The mask is '*' while hidden. The toggle sets ChrW(0), which shows the text, and
        ' relabels itself.
        Dim mask = Function() CType(s.GetCellType(r, 3), CellType.TextCellType).PasswordChar
        Assert.Equal("*"c, mask())
        Click(f, "btnPassWord")
        Assert.Equal({ChrW(0), "パスワードを隠す"}, {mask(), Find(Of Button)(f, "btnPassWord").Text})
        Click(f, "btnPassWord")
        Assert.Equal("*"c, mask())

        Assert.Contains("8", PickMenu(f, r, "9"))
        Assert.Equal({"9", "別メニュー"}, {s.Cells(r, 4).Text, s.Cells(r, 6).Text})

        ' Typing a code into column 4 and leaving the cell with Tab looks up its name into column
        ' 6.
        Fill(s, r, Nothing, Nothing, Nothing, Nothing, "8")
        s.SetActiveCell(r, 4)
        Press(Find(Of FpSpread)(f, "spdList"), Keys.Tab)
        Assert.Equal("試験メニュー", s.Cells(r, 6).Text)
        Close(f)
    End Sub

    ' On the schema as shipped: category 404 holds menu type 1 (標準メニュー), served by pelrevik_menu1.xml.
    <Fact>
    Public Sub AnEmployeeGivenALoginAndTheShippedMenuTypeLogsInToThatMenu()
        Dim f As MSE994 = Nothing
        ' Nothing and 0 replace the default login and menu, so the employee starts without the
        ' test's menu type.
        Dim r As Integer = Employees(f, Nothing, 0)
        Dim s As SheetView = Grid(f)
        Fill(s, r, Nothing, "改名社員", "tester96", "newpw")
        PickMenu(f, r, "1")
        Assert.Equal("標準メニュー", s.Cells(r, 6).Text)
        Assert.Equal({"登録します。よろしいですか？", "登録しました。"}, Click(f, "FuncSave", DialogResult.Yes))
        ' Menu type 1 is stored as 40400001.
        Assert.Equal({"0|改名社員|tester96|newpw|40400001"}, Rows("SELECT 削除区分, 社員名称, ログインＩＤ, パスワード, メニュー種類 FROM M_SYAIN WHERE 社員コード = 9601"))
        Close(f)
        Dim title As String = Nothing
        ' The new password logs in to the type 1 menu, whose first group is 取引.
        Assert.Empty(Relogin("tester96", "newpw", Sub(m) title = Find(Of Button)(m, "MENU00").Text.Trim))
        Assert.Equal("取引", title)
    End Sub

    <Fact>
    Public Sub EmployeeChecksEachGetTheirMessage()
        Dim f As MSE994 = Nothing
        Dim r As Integer = Employees(f)
        Dim s As SheetView = Grid(f)
        ' The count of filled codes serves as the index of the first empty row below them.
        Dim e As Integer = Col(s, 0).Length
        ' A login with menu type 0 fails the required check, 5 is not a valid 有効 value, and 9601
        ' duplicates the seeded employee.
        For Each c In {({"9602", "", "", "0", "0", "名称が入力されていません。"}), ({"", "名", "", "0", "0", "コードが入力されていません。"}), ({"9602", "名", "login", "0", "0", "ログインIDを設定した場合、メニュー種類は必須です。"}),
                       ({"9602", "名", "", "0", "5", "有効欄の値が不正です。"}), ({"9601", "名", "", "0", "0", "コードが重複しています。"})}
            Fill(s, e, c(0), c(1), c(2))
            s.Cells(e, 4).Value = CInt(c(3))
            s.Cells(e, 7).Value = c(4)
            Assert.Equal({c(5)}, Click(f, "FuncSave", DialogResult.Yes))
        Next
        ' Closing asks first. No keeps the screen open, and Yes disposes it without saving, so
        ' 9602 never reaches the table.
        Assert.Equal({"画面を閉じます。よろしいですか？"}, Click(f, "FuncClose", DialogResult.No))
        Assert.False(f.IsDisposed)
        Click(f, "FuncClose", DialogResult.Yes)
        Assert.True(f.IsDisposed)
        Assert.Empty(Rows("SELECT * FROM M_SYAIN WHERE 社員コード = 9602"))
    End Sub

End Class
