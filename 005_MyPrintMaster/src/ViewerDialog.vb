Imports ClosedXML.Excel

''' <summary>
''' 帳票のプレビューと印刷。XlsxReport が埋めたブック（1 ページ 1 シート）をページごとのタブに
''' 読み取り専用の表で見せ、保存する。印刷は Printer.ini で帳票に割り当てたプリンタへ送り、
''' プリンタが無ければ実行ファイルの横に帳票名で保存する。
''' </summary>
Public Class ViewerDialog

    ''' <summary>
    ''' Holds the workbook from GetDocument. PrintOut, PrintPage and btnSave_Click all read it, so
    ''' GetDocument must run before any of them.
    ''' </summary>
    Private _book As XLWorkbook
    Private _title As String = String.Empty
    ''' <summary>
    ''' One-based index of the next sheet to print. PrintOut resets it to 1, and each PrintPage call
    ''' advances it by one.
    ''' </summary>
    Private _printSheet As Integer

    '*********************************************************
    '*　機能：帳票を受け取り、ページごとのタブに表示する
    '*　引数：document 埋めたブック、title 画面タイトル（保存時のファイル名）
    '*********************************************************
    Public Sub GetDocument(ByVal document As XLWorkbook, ByVal title As String, ByVal saveKind As Integer, ByVal flag As Boolean)
        _book = document
        _title = title
        Me.Text = title
        ' Clearing the tabs first means a second call replaces the pages instead of adding to
        ' them.
        Me.tabPages.TabPages.Clear()
        For Each ws As IXLWorksheet In _book.Worksheets
            Dim grid As New DataGridView With {.Name = "grdPage", .Dock = DockStyle.Fill, .ReadOnly = True,
                .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersWidth = 50}
            ' LastRow and LastCol return 0 for an empty sheet, so both loops are skipped and the
            ' tab shows an empty grid.
            Dim rowCount As Integer = LastRow(ws), colCount As Integer = LastCol(ws)
            For c As Integer = 1 To colCount
                grid.Columns.Add("col" & c, XLHelper.GetColumnLetterFromNumber(c))
                ' The sheet column width is multiplied by 8, so a width of 10 gives a grid column
                ' 80 wide.
                grid.Columns(c - 1).Width = CInt(ws.Column(c).Width * 8)
                grid.Columns(c - 1).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            For r As Integer = 1 To rowCount
                Dim values(colCount - 1) As Object
                For c As Integer = 1 To colCount
                    values(c - 1) = ws.Cell(r, c).GetFormattedString()
                Next
                ' Rows.Add returns the new row's index. Every sheet row from 1 upward is added, so
                ' the header number matches the sheet row number.
                grid.Rows(grid.Rows.Add(values)).HeaderCell.Value = r.ToString()
            Next
            Dim page As New TabPage(ws.Name)
            page.Controls.Add(grid)
            Me.tabPages.TabPages.Add(page)
            ' Only the sheet marked active in the workbook gets its tab selected. Otherwise the
            ' first tab stays selected.
            If ws.TabActive Then Me.tabPages.SelectedTab = page
        Next
    End Sub

    '*********************************************************
    '*　機能：帳票の印刷（プリンタは Printer.ini の帳票名セクションの DRIVER、空なら通常使うプリンタ）
    '*　引数：fileName 帳票のテンプレート名（ファイル名が帳票名）
    '*********************************************************
    Public Sub PrintOut(ByVal fileName As String)
        ' For example, "Forms\Invoice.xlsx" gives the report name "Invoice", which is both the
        ' Printer.ini section and the fallback file name.
        Dim report As String = IO.Path.GetFileNameWithoutExtension(fileName.Replace("\"c, "/"c))
        Dim driver As String = MyUtility.Ini.GetIniString(Application.StartupPath & "\Printer.ini", report, "DRIVER")
        Dim doc As New Printing.PrintDocument With {.DocumentName = report}
        ' An empty DRIVER leaves the default printer in place.
        If driver <> "" Then doc.PrinterSettings.PrinterName = driver

        ' Printing needs at least one installed printer and a valid printer name. Otherwise the
        ' workbook is saved to a file instead.
        If Printing.PrinterSettings.InstalledPrinters.Count > 0 AndAlso doc.PrinterSettings.IsValid Then
            ' Resetting to 1 makes every print job start from the first sheet.
            _printSheet = 1
            ' Each call creates a new PrintDocument, so the handler is attached once per job.
            AddHandler doc.PrintPage, AddressOf PrintPage
            doc.Print()
        Else
            Dim saved As String = Application.StartupPath & "\" & report & ".xlsx"
            _book.SaveAs(saved)
            MessageBox.Show("プリンタがないため、帳票を " & saved & " に保存しました。", _title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ' 1 シートを 1 ページに、列幅の比のまま用紙の幅に合わせて印字する
    Private Sub PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim ws As IXLWorksheet = _book.Worksheet(_printSheet)
        Dim colCount As Integer = LastCol(ws)
        Dim total As Double = 0
        For c As Integer = 1 To colCount
            total += ws.Column(c).Width
        Next
        ' Scale is printable width divided by total column width. For example, 650 / 100 gives 6.5
        ' per width unit. Math.Max stops an empty sheet from dividing by zero.
        Dim scale As Single = CSng(e.MarginBounds.Width / Math.Max(total, 1))
        ' The font size is scale × 1.2, capped at 10. A scale of 6.5 gives 7.8.
        Using f As New Font(Me.Font.FontFamily, Math.Min(scale * 1.2F, 10.0F))
            Dim y As Single = e.MarginBounds.Top
            For r As Integer = 1 To LastRow(ws)
                Dim x As Single = e.MarginBounds.Left
                For c As Integer = 1 To colCount
                    Dim w As Single = CSng(ws.Column(c).Width) * scale
                    e.Graphics.DrawString(ws.Cell(r, c).GetFormattedString(), f, Brushes.Black, New RectangleF(x, y, w, f.Height))
                    x += w
                Next
                y += f.Height * 1.2F
            Next
        End Using
        _printSheet += 1
        ' More pages follow while sheets remain. With 3 sheets, after sheet 3 _printSheet is 4, so
        ' printing stops.
        e.HasMorePages = _printSheet <= _book.Worksheets.Count
    End Sub

    Private Function LastRow(ByVal ws As IXLWorksheet) As Integer
        ' A sheet with no used cells returns Nothing here, which is treated as 0 rows.
        Return If(ws.LastRowUsed() Is Nothing, 0, ws.LastRowUsed().RowNumber())
    End Function

    Private Function LastCol(ByVal ws As IXLWorksheet) As Integer
        Return If(ws.LastColumnUsed() Is Nothing, 0, ws.LastColumnUsed().ColumnNumber())
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' The suggested file name is the window title plus .xlsx.
        Me.dlgSave.FileName = _title & ".xlsx"
        If Me.dlgSave.ShowDialog(Me) = DialogResult.OK Then
            _book.SaveAs(Me.dlgSave.FileName)
        End If
    End Sub

End Class
