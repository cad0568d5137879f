// Stand-in for AdvanceSoftware VB-Report 7 (AdvanceSoftware.VBReport7.Xlsx.XlsxReport): opens the xlsx
// template, makes a copy of the template sheet for every page, writes each value at the cell that
// holds its "**name" (offset by column and row) and gives the filled workbook (ClosedXML) as the document.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using ClosedXML.Excel;

namespace AdvanceSoftware.VBReport7
{
    public enum HorizontalAlignment { Left = 1 }

    public class CellAttr
    {
        private readonly IXLRange _range;
        internal CellAttr(IXLRange range) { _range = range; }

        // Left aligns left; the other values the screens cast (21, 22) centre.
        public HorizontalAlignment HorizontalAlignment
        {
            set => _range.Style.Alignment.Horizontal = value == HorizontalAlignment.Left ? XLAlignmentHorizontalValues.Left : XLAlignmentHorizontalValues.Center;
        }
        public bool MergeCells { set { if (value) _range.Merge(); else _range.Unmerge(); } }
        public double FontPoint { set => _range.Style.Font.FontSize = value; }
        public void Box() => _range.Style.Border.OutsideBorder = XLBorderStyleValues.Thin;
    }

    public class ReportCell
    {
        private readonly IXLRange _range;
        internal ReportCell(IXLRange range) { _range = range; }
        public string Value { set => _range.FirstCell().SetValue(value ?? ""); }
        public CellAttr Attr => new CellAttr(_range);
    }
}

namespace AdvanceSoftware.VBReport7.Xlsx
{
    public class XlsxReport : Component
    {
        private XLWorkbook _book;
        private readonly Dictionary<string, string> _templates = new Dictionary<string, string>();
        private IXLWorksheet _template, _page;
        private Dictionary<string, IXLAddress> _names;
        private readonly List<IXLWorksheet> _pages = new List<IXLWorksheet>();
        private bool _blank;

        public XlsxReport() { Report = new ReportControl(this); Page = new PageControl(this); }
        public XlsxReport(IContainer container) : this() { container?.Add(this); }

        public string FileName { get; set; }
        public ReportControl Report { get; }
        public PageControl Page { get; }

        public class ReportControl
        {
            private readonly XlsxReport _r;
            internal ReportControl(XlsxReport r) { _r = r; }

            // Drops whatever an earlier report made.
            public void Start(string sheetName) { _r._book?.Dispose(); _r._book = null; _r._templates.Clear(); }

            // Opens the template; its sheets are kept aside under other names until the report ends.
            public void File()
            {
                _r._book = new XLWorkbook(_r.FileName);
                var i = 0;
                foreach (var ws in _r._book.Worksheets.ToList())
                {
                    _r._templates[ws.Name] = "~template" + ++i;
                    ws.Name = "~template" + i;
                }
            }

            public void End()
            {
                foreach (var name in _r._templates.Values) _r._book.Worksheet(name).Delete();
                _r._book.Worksheet(1).SetTabActive();
            }
        }

        public class PageControl
        {
            private readonly XlsxReport _r;
            internal PageControl(XlsxReport r) { _r = r; }

            public void Start(string sheetName, string pageName)
            {
                _r._template = _r._book.Worksheet(_r._templates[sheetName]);
                _r._names = new Dictionary<string, IXLAddress>();
                foreach (var c in _r._template.CellsUsed())
                    if (c.GetString().StartsWith("**") && !_r._names.ContainsKey(c.GetString())) _r._names[c.GetString()] = c.Address;
                _r._pages.Clear();
                _r._page = null;
                _r.NewPage(sheetName);
            }

            public void Next(bool newPage) { if (newPage) _r.NewPage(); }

            // Starts the next page for the header to be written again, unless the current page is still blank.
            public void Repeat(int count) => _r.NewPage();

            // Clears the **names that were left unfilled.
            public void End()
            {
                foreach (var page in _r._pages)
                    foreach (var n in _r._names)
                        if (page.Cell(n.Value).GetString() == n.Key) page.Cell(n.Value).Clear(XLClearOptions.Contents);
            }
        }

        private void NewPage(string sheetName = null)
        {
            if (_page != null && _blank) return;
            sheetName = sheetName ?? _templates.First(t => t.Value == _template.Name).Key;
            _page = _template.CopyTo(_pages.Count == 0 ? sheetName : sheetName + " (" + (_pages.Count + 1) + ")");
            _pages.Add(_page);
            _blank = true;
        }

        public ReportCell Cell(string name, int col, int row)
        {
            if (!_names.TryGetValue(name, out var at)) throw new ArgumentException(name + " is not in the template sheet " + _page.Name);
            _blank = false;
            return new ReportCell(_page.Cell(at.RowNumber + row, at.ColumnNumber + col).AsRange());
        }

        public ReportCell Cell(string address) { _blank = false; return new ReportCell(_page.Range(address)); }

        // The filled workbook, opened at the named sheet's first page.
        public XLWorkbook GetDocument(string sheetName)
        {
            if (_book.TryGetWorksheet(sheetName, out var ws)) ws.SetTabActive();
            return _book;
        }
    }
}
