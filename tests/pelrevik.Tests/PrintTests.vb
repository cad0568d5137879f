Imports System.IO
Imports ClosedXML.Excel
Imports FormLauncher
Imports MyPrintMaster

''' <summary>frmPrint_901 (得意先マスタ一覧表) opened through Launcher.ShowPrintForm, with its ViewerDialog.</summary>
Public Class PrintTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' frmLogin opens the shared connection again in other tests, so each test here ends with
        ' it closed.
        MySqlDB.SqlDB.Sql_Disconnect()   ' frmLogin opens it again in other tests
    End Sub

    ' This class's customers: 親コード 870 (枝番 1-12, 13 deleted) and 871-01; sales person 8700.
    Private Shared Sub Customers()
        ' Old rows in 87000 to 87199 and staff 8700 are deleted first, so each test starts from
        ' the same 14 customers.
        Db.Exec("DELETE FROM M_TOKUI WHERE 得意先コード BETWEEN 87000 AND 87199")
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = 8700")
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称) VALUES (0, 8700, '印刷営業')")
        For i As Integer = 1 To 14
            ' The customer code is parent × 100 + branch: i from 1 to 13 gives 87001 to 87013, and
            ' i = 14 gives 87101. Row 13 has 削除区分 9. Rows 1 and 2 get the closing-day and billing
            ' values that the preview test looks for on page one.
            Dim oya As Integer = If(i = 14, 871, 870), eda As Integer = If(i = 14, 1, i)
            Db.Exec("INSERT INTO M_TOKUI (得意先コード, 削除区分, 得意先名, 得意先親コード, 得意先枝番, 正式名称１, 締日コード, バンカーサ請求区分, 営業担当者, 請求先親コード, 請求先枝番) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, 8700, 870, 1)",
                    oya * 100 + eda, If(i = 13, 9, 0), "印刷得意先" & i, oya, eda, "正式" & i, If(i = 1, 99, If(i = 2, 20, 0)), If(i = 1, 1, 0))
        Next
    End Sub

    Private Shared Function Open() As frmPrint_901
        ' A fresh system and user object is set for each form, while the colours are only created
        ' if missing. The connection is opened only if it is not already open.
        If Launcher.ColorInfo Is Nothing Then Launcher.ColorInfo = New MyInfo.ColorInfo
        Launcher.MySystem = New MyInfo.MySystem
        Launcher.UserInfo = New MyInfo.UserInfo
        If MySqlDB.SqlDB.Connection.State <> ConnectionState.Open Then MySqlDB.SqlDB.Sql_Connect(True)
        Dim f As New frmPrint_901
        ' Shown with no parent form, then pumped so its load completes before the boxes are used.
        Launcher.ShowPrintForm(Of frmPrint_901, Form)(f, Nothing, False, False)
        Application.DoEvents()
        Return f
    End Function

    ' Types a code into row n's From or To boxes and leaves them, as a user tabs through.
    Private Shared Sub Range(f As frmPrint_901, row As Integer, side As String, oya As String, eda As String)
        ' Box names are built from the side and row, e.g. row 1 From gives txt_From1TKCODE and
        ' txt_From1TKCODEEDA. Moving ActiveControl through code, branch and the preview button
        ' runs each box's enter and leave handling in the order tabbing would.
        Dim code As Control = Find(Of Control)(f, $"txt_{side}{row}TKCODE"), branch As Control = Find(Of Control)(f, $"txt_{side}{row}TKCODEEDA")
        f.ActiveControl = code
        code.Text = oya
        f.ActiveControl = branch
        branch.Text = eda
        f.ActiveControl = Find(Of Control)(f, "FuncPreview")
    End Sub

    Private Shared Function Cells(grid As DataGridView, col As Integer) As String()
        ' Values of one column for every grid row, with empty cells as Nothing.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToArray()
    End Function

    ' Preview: the customers in range, 10 a page, with their names shown beside the typed codes.
    <Fact>
    Public Sub PreviewListsTheCustomersInRangeTenAPage()
        Customers()
        Dim f As frmPrint_901 = Open()
        Try
            Range(f, 1, "From", "870", "1")
            Range(f, 1, "To", "870", "13")
            Assert.Equal("印刷得意先1", Find(Of Label)(f, "lbl_TKNAME1_From").Text)
            ' A deleted customer is still named beside its code, with a 【削除】 prefix.
            Assert.Equal("【削除】印刷得意先13", Find(Of Label)(f, "lbl_TKNAME1_To").Text)

            Dim pages As New List(Of String()), titles As New List(Of String), conditions As New List(Of String)
            Using answers As New Dialogs(DialogResult.Yes)
                answers.OnForm(Of ViewerDialog)(Sub(v)
                                                    For Each p As TabPage In Find(Of TabControl)(v, "tabPages").TabPages
                                                        Dim g As DataGridView = Find(Of DataGridView)(p, "grdPage")
                                                        titles.Add(p.Text)
                                                        ' Row 1, column 1 of each page holds the printed
                                                        ' range condition.
                                                        conditions.Add(CStr(g.Rows(1).Cells(1).Value))
                                                        ' Columns 0, 1, 6, 7 and 8 of a page are merged into
                                                        ' one array, so Contains checks look across all of
                                                        ' them.
                                                        pages.Add(Cells(g, 0).Concat(Cells(g, 1)).Concat(Cells(g, 6)).Concat(Cells(g, 7)).Concat(Cells(g, 8)).ToArray())
                                                    Next
                                                    v.Close()
                                                End Sub)
                Find(Of Button)(f, "FuncPreview").PerformClick()
                ' The only message is the confirmation answered Yes.
                Assert.Single(answers.Texts)
            End Using

            Assert.Equal({"得意先マスタ一覧表", "得意先マスタ一覧表 (2)"}, titles)
            ' 87001 to 87013 without deleted 87013 leaves 12 customers, so 870-01 to 870-10 fill
            ' page 1 and 870-11 and 870-12 fall to page 2.
            Assert.All(conditions, Sub(c) Assert.Equal("[ 87001 ～ 87013 ]", c))
            Assert.Contains("870-01", pages(0))
            Assert.Contains("870-10", pages(0))
            Assert.DoesNotContain("870-11", pages(0))
            Assert.Contains("870-12", pages(1))
            Assert.DoesNotContain("870-13", pages(1))   ' deleted
            Assert.DoesNotContain("871-01", pages(1))   ' out of range
            Assert.DoesNotContain("**得意先コード", pages(1))
            For Each v As String In {"正式1", "末締", "20日締", "対象", "対象外", "印刷営業", "870-01"}
                Assert.Contains(v, pages(0))
            Next
        Finally
            f.Close()
        End Try
    End Sub

    ' Print: no printer here, so the filled list is saved beside the exe under the report's name.
    <Fact>
    Public Sub PrintSavesTheListBesideTheExeWithoutAPrinter()
        Customers()
        Dim saved As String = Path.Combine(Application.StartupPath, "得意先マスタ一覧表.xlsx")
        File.Delete(saved)
        Dim f As frmPrint_901 = Open()
        Try
            Range(f, 1, "From", "871", "1")
            Range(f, 1, "To", "871", "1")
            Using answers As New Dialogs(DialogResult.Yes)
                Find(Of Button)(f, "FuncPrint").PerformClick()
                ' Two messages: the confirmation, then the notice with the folder the list was
                ' saved to.
                Assert.Equal(2, answers.Texts.Count)
                Assert.Contains(Application.StartupPath, answers.Texts(1))
            End Using
            Using book As New XLWorkbook(saved)
                Dim ws As IXLWorksheet = book.Worksheets.Single()
                ' B2 holds the range condition and A7 the first customer. With one customer in
                ' range, A10 stays empty.
                Assert.Equal("[ 87101 ～ 87101 ]", ws.Cell("B2").GetString())
                Assert.Equal("871-01", ws.Cell("A7").GetString())
                Assert.Equal("", ws.Cell("A10").GetString())
            End Using
        Finally
            File.Delete(saved)
            f.Close()
        End Try
    End Sub

    ' Search: the customer search fills 親コード, 枝番 and the name.
    <Fact>
    Public Sub SearchFillsTheCodeAndName()
        Customers()
        Dim f As frmPrint_901 = Open()
        Try
            Using answers As New Dialogs()
                answers.OnForm(Of MySearch.frmSearchTokui)(Sub(s)
                                                               Find(Of Button)(s, "FuncFind").PerformClick()
                                                               Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(s, "spdList").ActiveSheet
                                                               ' The row whose cell shows code 87005 is selected,
                                                               ' and the dialog's Select passes it back to the To
                                                               ' box of row 2.
                                                               Dim row As Integer = Enumerable.Range(0, sheet.RowCount).First(Function(r) Enumerable.Range(0, sheet.ColumnCount).Any(Function(c) sheet.Cells(r, c).Text = "87005"))
                                                               sheet.SetActiveCell(row, 0)
                                                               Find(Of Button)(s, "FuncSelect").PerformClick()
                                                           End Sub)
                Find(Of Button)(f, "btnSearch_TK2_To").PerformClick()
            End Using
            Assert.Equal("870", Find(Of Control)(f, "txt_To2TKCODE").Text)
            ' Leading zeros are trimmed, since the branch box may pad the value.
            Assert.Equal("5", Find(Of Control)(f, "txt_To2TKCODEEDA").Text.Trim("0"c))
            Assert.Equal("印刷得意先5", Find(Of Label)(f, "lbl_TKNAME2_To").Text)
        Finally
            f.Close()
        End Try
    End Sub

    ' Ranges: a From above its To is refused in any row; rows are joined with OR; nothing in range is said.
    <Fact>
    Public Sub RangesAreCheckedAndJoined()
        Customers()
        Dim f As frmPrint_901 = Open()
        Try
            Range(f, 3, "From", "870", "9")
            ' From 870-09 above To 870-08 in row 3 is refused before any preview opens.
            Range(f, 3, "To", "870", "8")
            Dim viewerOpened As Boolean = False
            Using answers As New Dialogs(DialogResult.Yes)
                answers.OnForm(Of ViewerDialog)(Sub(v)
                                                    viewerOpened = True
                                                    v.Close()
                                                End Sub)
                Find(Of Button)(f, "FuncPreview").PerformClick()
                Assert.Equal({"範囲指定が不正です"}, answers.Texts)
            End Using
            Assert.False(viewerOpened)

            Range(f, 3, "To", "870", "9")
            Range(f, 1, "From", "870", "2")
            Range(f, 1, "To", "870", "3")
            Dim codes As String() = Nothing
            Using answers As New Dialogs(DialogResult.Yes)
                answers.OnForm(Of ViewerDialog)(Sub(v)
                                                    ' Only values starting with "87" are kept, which
                                                    ' drops header and condition cells.
                                                    codes = Cells(Find(Of DataGridView)(v, "grdPage"), 0).Where(Function(c) c.StartsWith("87")).ToArray()
                                                    v.Close()
                                                End Sub)
                Find(Of Button)(f, "FuncPreview").PerformClick()
            End Using
            ' Row 1 gives 870-02 and 870-03 and row 3 gives 870-09; the rows combine into one list
            ' in code order.
            Assert.Equal({"870-02", "870-03", "870-09"}, codes)

            ' No branches 50 to 60 exist, and row 3 is emptied, so nothing is in range.
            Range(f, 1, "From", "870", "50")
            Range(f, 1, "To", "870", "60")
            Range(f, 3, "From", "", "")
            Range(f, 3, "To", "", "")
            Using answers As New Dialogs(DialogResult.Yes)
                Find(Of Button)(f, "FuncPreview").PerformClick()
                Assert.Equal("該当データが存在しません。", answers.Texts.Last())
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    ' Cancel clears the ranges and names only when the user agrees.
    <Fact>
    Public Sub CancelClearsOnlyWhenConfirmed()
        Customers()
        Dim f As frmPrint_901 = Open()
        Try
            Range(f, 2, "From", "870", "4")
            ' The first Cancel is answered No and leaves the range, and the second is answered
            ' Yes.
            Using answers As New Dialogs(DialogResult.No, DialogResult.Yes)
                Find(Of Button)(f, "FuncCancel").PerformClick()
                Assert.Equal("870", Find(Of Control)(f, "txt_From2TKCODE").Text)
                Find(Of Button)(f, "FuncCancel").PerformClick()
                Assert.Equal(2, answers.Texts.Count)
            End Using
            ' The agreed Cancel clears both the code box and its name label.
            Assert.Equal("", Find(Of Control)(f, "txt_From2TKCODE").Text)
            Assert.Equal("", Find(Of Label)(f, "lbl_TKNAME2_From").Text)
        Finally
            f.Close()
        End Try
    End Sub

End Class
