Imports System.IO
Imports System.Reflection
Imports CommonControl
Imports FarPoint.Win.Spread
Imports FormLauncher
Imports MyInfo
Imports MySqlDB
Imports pelrevik

''' <summary>Customer master (MSE902) with its copy dialog and customer search, and the report printers (MSE990).</summary>
Public Class CustomerTests

    ''' <summary>
    ''' Column names of the twelve unit prices in M_TOKUI, in the same order as PriceBoxes. The
    ''' index is sale/purchase*6 + taxed/untaxed*3 + kind, so 0 is 売単価課税アソート and 11 is 入単価非課税シール値札.
    ''' </summary>
    Private Shared ReadOnly Prices As String() = (From a In {"売", "入"} From b In {"課税", "非課税"} From c In {"アソート", "下げ値札", "シール値札"} Select $"{a}単価{b}{c}").ToArray()
    ''' <summary>
    ''' Names of the matching MSE902 number boxes; for example, index 5 pairs
    ''' num_UriTankaHiKazeiSeal with 売単価非課税シール値札.
    ''' </summary>
    Private Shared ReadOnly PriceBoxes As String() = (From a In {"Uri", "Iri"} From b In {"Kazei", "HiKazei"} From c In {"Asoto", "Label", "Seal"} Select $"num_{a}Tanka{b}{c}").ToArray()

    Private Shared Function Open(Of T As CommonForm.BaseForm)(screen As T) As T
        Return OpenScreen(screen)
    End Function

    Private Shared Sub Close(screen As Form)
        ' Disposes the form hosting the screen, found through the screen's parent, rather than the
        ' screen itself.
        screen.Parent.FindForm().Dispose()
        SqlDB.Sql_Disconnect()   ' frmLogin opens it again in other tests
    End Sub

    ' A key as the user presses it: the grid's own key handling, or a focused field's KeyDown.
    Private Shared Sub Press(c As Control, k As Keys)
        c.Focus()
        ' Looked up by name on the control's own type. When no non-public instance Key method
        ' exists, OnKeyDown is invoked through reflection, which dispatches to overrides such as
        ' ExText.OnKeyDown and so can raise EnterKeyDown.
        Dim key As MethodInfo = c.GetType().GetMethod("Key", BindingFlags.NonPublic Or BindingFlags.Instance)
        If key IsNot Nothing Then key.Invoke(c, {k}) Else GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        ' Lets posted messages, focus changes and opened dialogs settle before the test asserts.
        Application.DoEvents()
    End Sub

    Private Shared Sub Click(f As Control, name As String)
        ' PerformClick runs the same Click handlers a mouse click would.
        Find(Of Button)(f, name).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Text(f As Control, name As String) As String
        Return Find(Of Control)(f, name).Text
    End Function

    Private Shared Sub Customer(code As Integer, name As String, Optional deleted As Integer = 0)
        ' Both the customer and its daily-report rows are removed first, so reruns start from the
        ' same state and the 180-day delete check sees only rows a test adds.
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = @p0", code)
        Db.Exec("DELETE FROM T_NIPPO WHERE 得意先コード = @p0", code)
        ' Fixed values that the first test reads back. Only prices 0 and 11 are set here, leaving
        ' the other ten empty.
        Db.Exec("INSERT INTO M_TOKUI (得意先コード, 削除区分, 得意先名, 電話番号, 本社用得意先コード, アソート用メーカー名, 本社用品名得意先, ＣＳＶ記号, 売単価課税アソート, 入単価非課税シール値札) " &
                "VALUES (@p0, @p1, @p2, '03-1111-2222', '00321', 'メーカー元', '品名元', '55', 12.5, 3.25)", code, deleted, name)
    End Sub

    Private Shared Function Row(code As Integer) As DataRow
        ' Returns Nothing when the code is absent, which the delete tests check with Assert.Null.
        Return Db.Query("SELECT * FROM M_TOKUI WHERE 得意先コード = @p0", code).Rows.Cast(Of DataRow).SingleOrDefault()
    End Function

    ' Types a code into MSE902 and presses Enter.
    Private Shared Function ShowCustomer(code As Integer) As MSE902
        Dim f As MSE902 = Open(New MSE902)
        ' Text is set directly, bypassing InValue, so the code reaches the screen exactly as typed
        ' before Enter.
        Find(Of ExText)(f, "txt_CODE").Text = code.ToString
        Press(Find(Of ExText)(f, "txt_CODE"), Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub EnteringACodeShowsTheCustomerOrStartsANewOne()
        Customer(97701, "表示商店")
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 97702")
        Dim f As MSE902 = ShowCustomer(97701)
        ' Prices are expected with two decimals, so 12.5 shows as "12.50".
        Assert.Equal({"データを編集します．．．", "表示商店", "03-1111-2222", "00321", "メーカー元", "品名元", "55", "12.50", "3.25"},
                     {"lbl_EditMsg", "txt_NAME", "txt_TEL", "txt_HonsyaCode", "txt_AsotoMaker", "txt_HonsyaHinmeiSento", "txt_CsvSento", "num_UriTankaKazeiAsoto", "num_IriTankaHiKazeiSeal"}.Select(Function(n) Text(f, n)))
        ' Once a code is shown, the code box is expected to be disabled.
        Assert.False(Find(Of ExText)(f, "txt_CODE").Enabled)
        Close(f)

        f = ShowCustomer(97702)
        ' An unknown code is expected to open an empty screen for a new entry, with Save enabled
        ' and Delete disabled.
        Assert.Equal("新しい情報を登録します．．．", Text(f, "lbl_EditMsg"))
        Assert.Equal("", Text(f, "txt_NAME"))
        Assert.True(Find(Of Button)(f, "FuncSave").Enabled)
        Assert.False(Find(Of Button)(f, "FuncDelete").Enabled)
        Close(f)
    End Sub

    <Fact>
    Public Sub SavingANewCustomerInsertsItAndSavingAgainUpdatesIt()
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 97711")
        Dim f As MSE902 = ShowCustomer(97711)
        For Each nv In {({"txt_NAME", "新規商事"}), ({"txt_TEL", "06-1234-5678"}), ({"txt_HonsyaCode", "77"}), ({"txt_AsotoMaker", "新メーカー"}), ({"txt_HonsyaHinmeiSento", "新品名"}), ({"txt_CsvSento", "12"})}
            Find(Of ExText)(f, nv(0)).InValue = nv(1)
        Next
        For i As Integer = 0 To 11
            ' Box i gets i + 0.25, so saved column Prices(i) must read back i + 0.25, which checks
            ' that the two arrays pair up.
            Find(Of ExNumber)(f, PriceBoxes(i)).InValue = i + 0.25D
        Next
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncSave")
            ' The single confirmation is the text ComfirmeMsg gives for the save types.
            Assert.Equal({"登録します。よろしいですか？"}, answers.Texts)
        End Using
        Dim r As DataRow = Row(97711)
        ' "77" is expected back as "00077", padded to five digits.
        Assert.Equal({"0", "新規商事", "06-1234-5678", "00077", "新メーカー", "新品名", "12"}, {"削除区分", "得意先名", "電話番号", "本社用得意先コード", "アソート用メーカー名", "本社用品名得意先", "ＣＳＶ記号"}.Select(Function(c) r(c).ToString))
        Assert.Equal(Enumerable.Range(0, 12).Select(Function(i) i + 0.25D), Prices.Select(Function(c) CDec(r(c))))
        ' 更新日時 is expected as fourteen digits.
        Assert.Matches("^\d{14}$", r("更新日時").ToString)
        ' After the insert the screen is in edit mode, so the next save is an update.
        Assert.Equal("データを編集します．．．", Text(f, "lbl_EditMsg"))

        Find(Of ExText)(f, "txt_NAME").InValue = "改名商事"
        Find(Of ExNumber)(f, PriceBoxes(5)).InValue = 99.99D
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncSave")
        End Using
        r = Row(97711)
        Assert.Equal("改名商事", r("得意先名"))
        Assert.Equal(99.99D, CDec(r(Prices(5))))
        Close(f)
    End Sub

    <Fact>
    Public Sub SaveAsksForNameHeadOfficeCodeAndMakerInTurn()
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 97712")
        Dim f As MSE902 = ShowCustomer(97712)
        ' With no answers given, each click is expected to stop at one missing-field error.
        Using answers As New Dialogs()
            Click(f, "FuncSave")
            Find(Of ExText)(f, "txt_NAME").InValue = "名前"
            Click(f, "FuncSave")
            Find(Of ExText)(f, "txt_HonsyaCode").InValue = "1"
            Click(f, "FuncSave")
            ' The errors come in order: name, head-office code, maker. Each appears only after the
            ' previous field is filled.
            Assert.Equal({"加工印刷名を入力してください", "本社コードを入力してください", "メーカー名を入力してください"}, answers.Texts)
        End Using
        ' Nothing was inserted.
        Assert.Null(Row(97712))
        Close(f)
    End Sub

    <Fact>
    Public Sub BackAndNextMoveThroughLiveCustomersByCode()
        Customer(97731, "前の得意先")
        ' Deleted code 97732 lies between the other two, so Next and Back must skip it.
        Customer(97732, "削除済み", 9)
        Customer(97733, "次の得意先")
        Dim f As MSE902 = ShowCustomer(97731)
        Using answers As New Dialogs()
            Click(f, "FuncNext")
            Assert.Equal({"97733", "次の得意先"}, {Text(f, "txt_CODE"), Text(f, "txt_NAME")})
            Click(f, "FuncBack")
            Assert.Equal({"97731", "前の得意先"}, {Text(f, "txt_CODE"), Text(f, "txt_NAME")})
            ' No message is expected, so neither move hit the no-more-data notices.
            Assert.Empty(answers.Texts)
        End Using
        Close(f)
    End Sub

    <Fact>
    Public Sub DeleteMarksTheCustomerDeletedUnlessUsedInTheLast180Days()
        For Each c In {97741, 97742, 97743, 97744}
            Customer(c, "削除対象" & c)
        Next
        ' 97741 was used 200 days ago and 97742 10 days ago, on either side of the 180-day limit;
        ' 97743 and 97744 have no daily-report rows.
        Db.Exec("INSERT INTO T_NIPPO (得意先コード, 更新日時) VALUES (97741, @p0), (97742, @p1)", Now.AddDays(-200).ToString("yyyyMMddHHmmss"), Now.AddDays(-10).ToString("yyyyMMddHHmmss"))

        Dim f As MSE902 = ShowCustomer(97741)
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncDelete")
            Assert.Equal({"削除します。よろしいですか？"}, answers.Texts)
        End Using
        ' With usage outside 180 days, the row stays and is marked 9.
        Assert.Equal(9, CInt(Row(97741)("削除区分")))
        Close(f)
        Using answers As New Dialogs()
            f = ShowCustomer(97741)
            ' Opening a customer marked 9 is expected to show this error instead of the data.
            Assert.Equal({"すでに削除されているデータです。" & vbCrLf & "このコードを選択することはできません。"}, answers.Texts)
        End Using
        Close(f)

        f = ShowCustomer(97742)
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncDelete")
            Assert.Equal({"このコードは１８０日以内に" & vbCrLf & "日報データで使用されている為、削除出来ません。"}, answers.Texts)
        End Using
        ' Usage within 180 days refuses the delete and keeps 削除区分 at 0.
        Assert.Equal(0, CInt(Row(97742)("削除区分")))
        Close(f)

        f = ShowCustomer(97743)
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncDelete")
        End Using
        ' With no daily-report rows, the row is removed outright.
        Assert.Null(Row(97743))
        Close(f)

        f = ShowCustomer(97744)
        ' The row is changed after display, as another terminal would; the delete must show
        ' ModifiedMsg and keep the row.
        Db.Exec("UPDATE M_TOKUI SET 得意先名 = '他端末' WHERE 得意先コード = 97744")
        Using answers As New Dialogs(DialogResult.Yes)
            Click(f, "FuncDelete")
            Assert.Equal({"表示した後に他の端末でデータが変更されています。" & vbCrLf & "再表示してからやり直してください。"}, answers.Texts)
        End Using
        Assert.NotNull(Row(97744))
        Close(f)
    End Sub

    <Fact>
    Public Sub AfterADeleteANewCodeStartsFromAnEmptyScreen()
        Customer(97751, "削除後商店")
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 97752")
        Dim f As MSE902 = ShowCustomer(97751)
        ' Two Yes answers: one for the delete confirmation, one for the later save.
        Using answers As New Dialogs(DialogResult.Yes, DialogResult.Yes)
            Click(f, "FuncDelete")
            Find(Of ExText)(f, "txt_CODE").Text = "97752"
            Press(Find(Of ExText)(f, "txt_CODE"), Keys.Enter)
            ' Fields from the deleted customer must not carry over to the new code.
            Assert.Equal({"新しい情報を登録します．．．", "", "", ""}, {"lbl_EditMsg", "txt_NAME", "txt_HonsyaCode", "num_UriTankaKazeiAsoto"}.Select(Function(n) Text(f, n)))
            For Each nv In {({"txt_NAME", "新商店"}), ({"txt_HonsyaCode", "5"}), ({"txt_AsotoMaker", "新メーカー"})}
                Find(Of ExText)(f, nv(0)).InValue = nv(1)
            Next
            Click(f, "FuncSave")
        End Using
        Dim r As DataRow = Row(97752)
        ' Values are formatted with two decimals; the unset phone is expected empty and the first
        ' price 0.
        Assert.Equal({"新商店", "", "00005", "0.00"}, {"得意先名", "電話番号", "本社用得意先コード", Prices(0)}.Select(Function(c) String.Format("{0:0.00}", r(c))))
        Close(f)
    End Sub

    ' Runs a search in frmSearchTokui: combo value, text, then the Find key; returns the codes listed.
    Private Shared Function Search(s As Form, how As String, words As String) As String()
        ' Combo values follow SetComboItem_KANA: 1 means contains, 2 starts with, 3 ends with.
        Find(Of ExComboBox)(s, "cmb_TKKANA").InValue = how
        Find(Of ExText)(s, "txt_TKKANA").Text = words
        Click(s, "FuncFind")
        Dim sheet As SheetView = Find(Of FpSpread)(s, "spdList").ActiveSheet
        ' Only codes starting with 9776 are kept, so other customers in the database are ignored.
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(i) sheet.Cells(i, 0).Text).Where(Function(c) c.StartsWith("9776")).ToArray()
    End Function

    <Fact>
    Public Sub SearchButtonListsLiveCustomersByNameAndHandsTheCodeBack()
        Customer(97761, "検索テスト山田")
        Customer(97762, "山田検索テスト")
        Customer(97763, "検索テスト山田削除", 9)
        Dim f As MSE902 = Open(New MSE902)
        Using answers As New Dialogs()
            answers.OnForm(Of MySearch.frmSearchTokui)(Sub(s)
                                                          ' 97763 is marked 9, so it never appears even though
                                                          ' its name matches.
                                                          Assert.Equal({"97761", "97762"}, Search(s, "1", "検索テスト"))
                                                          Assert.Equal({"97761"}, Search(s, "2", "検索テスト"))
                                                          Assert.Equal({"97761"}, Search(s, "3", "テスト山田"))
                                                          Assert.Equal({"97761", "97762"}, Search(s, "1", "山田"))
                                                          Dim grid As FpSpread = Find(Of FpSpread)(s, "spdList")
                                                          ' Moves the active cell to the row for 97762, so
                                                          ' Enter hands that code back.
                                                          grid.ActiveSheet.SetActiveCell(Enumerable.Range(0, grid.ActiveSheet.RowCount).First(Function(i) grid.ActiveSheet.Cells(i, 0).Text = "97762"), 0)
                                                          Press(grid, Keys.Enter)
                                                      End Sub)
            Click(f, "btnSearch_Tokui")
        End Using
        Assert.Equal({"97762", "山田検索テスト"}, {Text(f, "txt_CODE"), Text(f, "txt_NAME")})
        Close(f)
    End Sub

    ' Multiple mode: a block of selected rows comes back whole, each row's own name in turn.
    <Fact>
    Public Sub MultipleSearchHandsBackEverySelectedRow()
        Customer(97764, "複数選択一")
        Customer(97765, "複数選択二")
        Customer(97766, "複数選択三")
        ' No screen is opened here, so this reopens a connection that an earlier Close may have
        ' dropped.
        If SqlDB.Connection.State <> ConnectionState.Open Then SqlDB.Sql_Connect(True)
        Dim manager As New MySearch.SearchManager(MySearch.SearchManager.eSearchType.SearchTokui)
        manager.ParamCategory = ""
        manager.ParamIsMultiple = True
        manager.ParamCondition = ""
        Using answers As New Dialogs()
            answers.OnForm(Of MySearch.frmSearchTokui)(Sub(s)
                                                          Assert.Equal({"97764", "97765", "97766"}, Search(s, "2", "複数選択"))
                                                          ' Rows are selected on the DataGridView inside the
                                                          ' grid control.
                                                          Dim grid As DataGridView = Find(Of FpSpread)(s, "spdList").Controls.OfType(Of DataGridView)().Single()
                                                          grid.ClearSelection()
                                                          grid.Rows(1).Cells(0).Selected = True
                                                          grid.Rows(2).Cells(0).Selected = True
                                                          Click(s, "FuncSelect")
                                                      End Sub)
            manager.ShowForm(Nothing)
        End Using
        ' Only rows 1 and 2 are selected, and their names are expected back in row order.
        Assert.Equal({"複数選択二", "複数選択三"}, manager.ReturnName.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub CopyButtonCopiesTheSearchedCustomersValuesButNotItsCode()
        Customer(97751, "複写元商店")
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード = 97752 OR 得意先コード = 97759")
        Dim f As MSE902 = ShowCustomer(97752)
        Using answers As New Dialogs()
            answers.OnForm(Of MySearch.frmSearchTokui)(Sub(s)
                                                          ' This handler serves the search form opened from
                                                          ' the copy dialog's btnSearch_Tokui; Enter picks the
                                                          ' listed source customer.
                                                          Search(s, "2", "複写元")
                                                          Press(Find(Of FpSpread)(s, "spdList"), Keys.Enter)
                                                      End Sub)
            answers.OnForm(Of frmCopyTokui)(Sub(c)
                                                Find(Of ExText)(c, "txt_CODE").Text = "97759"
                                                Press(Find(Of ExText)(c, "txt_CODE"), Keys.Enter)
                                                ' 97759 is not registered, so this copy is refused
                                                ' with a message and the dialog stays open.
                                                Click(c, "btnCopy")
                                                Assert.False(c.IsDisposed)
                                                Click(c, "btnSearch_Tokui")
                                                Assert.Equal("複写元商店", Text(c, "lbl_NAME"))
                                                Click(c, "btnCopy")
                                            End Sub)
            Click(f, "btnSHcopy")
            Assert.Equal({"コードが未登録です。"}, answers.Texts)
        End Using
        ' The code stays 97752 while the source's values come over; the source's unset label price
        ' shows 0.00.
        Assert.Equal({"97752", "複写元商店", "メーカー元", "55", "12.50", "0.00", "3.25"}, {"txt_CODE", "txt_NAME", "txt_AsotoMaker", "txt_CsvSento", "num_UriTankaKazeiAsoto", "num_UriTankaKazeiLabel", "num_IriTankaHiKazeiSeal"}.Select(Function(n) Text(f, n)))
        Close(f)
    End Sub

    <Fact>
    Public Sub PrinterListShowsReportsAndRegistersTheChosenPrinter()
        Dim ini As String = Path.Combine(Application.StartupPath, "Printer.ini")
        ' Printer.ini is saved as bytes and written back in Finally, so the test leaves the file
        ' unchanged.
        Dim saved As Byte() = File.ReadAllBytes(ini)
        Try
            MyUtility.Ini.PutIniString(ini, "発注書", "DRIVER", "以前のプリンタ")
            Dim f As MSE990 = Open(New MSE990)
            Dim grid As FpSpread = Find(Of FpSpread)(f, "spdList")
            Dim sheet As SheetView = grid.ActiveSheet
            Dim cells = Function(c As Integer) Enumerable.Range(0, sheet.RowCount).Select(Function(i) sheet.Cells(i, c).Text).ToArray()
            Assert.Equal({"得意先マスタ一覧表", "発注書", "パッキングリスト", "本社データ"}, cells(1))
            ' Reports without a DRIVER entry show the default printer.
            Assert.Equal({"通常使うプリンタ", "以前のプリンタ", "通常使うプリンタ", "通常使うプリンタ"}, cells(3))

            ' The first dialog is closed without changes, and the second registers the combo's
            ' value.
            Dim seen As New List(Of String), clicks As New Queue(Of String)({"btnClose", "btnAdd"})
            Using answers As New Dialogs()
                answers.OnForm(Of MSE990_ITEM)(Sub(d)
                                                   Dim cmb As ExComboBox = Find(Of ExComboBox)(d, "cmb_DRIVER")
                                                   ' The last value is the combo's item count minus the
                                                   ' installed printers, expected to be 1, meaning one
                                                   ' extra item beyond the printers.
                                                   seen.AddRange({Text(d, "lbl_RPTNAME"), Text(d, "lbl_PAPER"), Text(d, "lbl_DRIVER"), cmb.Text, (cmb.Items.Count - Drawing.Printing.PrinterSettings.InstalledPrinters.Count).ToString})
                                                   Click(d, clicks.Dequeue())
                                               End Sub)
                For i As Integer = 1 To 2
                    ' Row 1 is 発注書, and Space on column 4 opens the setting dialog.
                    sheet.SetActiveCell(1, 4)
                    Application.DoEvents()
                    Press(grid, Keys.Space)
                    ' Close leaves the old printer in place, while Add with "(未設定)" stores an
                    ' empty DRIVER.
                    Assert.Equal(If(i = 1, "以前のプリンタ", ""), MyUtility.Ini.GetIniString(ini, "発注書", "DRIVER"))
                Next
            End Using
            ' Only the first dialog's five values are checked; the combo is expected to start at
            ' "(未設定)" even though the INI names 以前のプリンタ.
            Assert.Equal({"発注書", "A4", "以前のプリンタ", "(未設定)", "1"}, seen.Take(5))
            Assert.Equal("通常使うプリンタ", sheet.Cells(1, 3).Text)
            ' Registering 発注書 must not write a DRIVER for 本社データ.
            Assert.Equal("", MyUtility.Ini.GetIniString(ini, "本社データ", "DRIVER"))
            Close(f)
        Finally
            File.WriteAllBytes(ini, saved)
        End Try
    End Sub

End Class
