// Stand-in for FarPoint Spread for Windows Forms: the sheet model (SheetView with its cells, rows,
// columns, headers and styles, selections, sorting) and the small types and enums the program names.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win
{
    public enum VisualStyles { Auto, On, Off, True, False }
    public enum HorizontalAlignment { Left, Center }
    public enum VerticalAlignment { Center }
    public enum RenderStyle { Normal }
    public enum AutoSearch { None }
    public enum ButtonAlign { Right }

    public class Picture
    {
        /// <summary>
        /// The image and render style passed here are dropped, and only the transparency and
        /// alignment values are kept, so nothing can draw the picture; Spread's Picture keeps the
        /// image it is given.
        /// </summary>
        public Picture(Image image, RenderStyle style, Color transparencyColor, int transparencyTolerance, HorizontalAlignment alignHorz, VerticalAlignment alignVert)
        {
            TransparencyColor = transparencyColor; TransparencyTolerance = transparencyTolerance; AlignHorz = alignHorz; AlignVert = alignVert;
        }
        public HorizontalAlignment AlignHorz { get; set; }
        public VerticalAlignment AlignVert { get; set; }
        public Color TransparencyColor { get; set; }
        public int TransparencyTolerance { get; set; }
    }
}

namespace FarPoint.Win.SuperEdit { public enum AcceptsArrowKeys { None } }
namespace FarPoint.Win.SpreadJ { public static class Placeholder { } }
namespace FarPoint.CalcEngine { public static class Placeholder { } }

namespace FarPoint.Win.Spread.Model
{
    public enum ReferenceStyle { A1, R1C1 }

    public class CellRange
    {
        internal CellRange(int row, int rowCount) { Row = row; RowCount = rowCount; }
        public int Row { get; }
        public int RowCount { get; }
    }

    public class DefaultSheetDataModel
    {
        readonly SheetView sv;
        internal DefaultSheetDataModel(SheetView sv) { this.sv = sv; }
        public void ClearData(int row, int column, int rowCount, int columnCount)
        {
            for (int r = row; r < Math.Min(row + rowCount, sv.rows.Count); r++)
                for (int c = column; c < Math.Min(column + columnCount, sv.cols.Count); c++)
                {
                    Cell x = sv.rows[r].Get(sv.cols[c], false);
                    if (x != null) x.value = null;
                }
            sv.Changed(false);
        }
    }
}

namespace FarPoint.Win.Spread
{
    public enum CellHorizontalAlignment { Left, Center, Right }
    public enum CellVerticalAlignment { Center }
    public enum ScrollBarPolicy { AsNeeded, Never, Always }
    public enum GridLineType { Flat }

    public class GridLine
    {
        internal Color color;
        public GridLine(GridLineType type, Color color) { this.color = color; }
    }

    public class SortInfo
    {
        internal int column; internal bool ascending;
        public SortInfo(int column, bool ascending) { this.column = column; this.ascending = ascending; }
    }

    public class LeaveCellEventArgs : EventArgs
    {
        internal LeaveCellEventArgs(int row, int column, int newRow, int newColumn) { Row = row; Column = column; NewRow = newRow; NewColumn = newColumn; }
        public int Row { get; }
        public int Column { get; }
        public int NewRow { get; }
        public int NewColumn { get; }
    }

    public class EditorNotifyEventArgs : EventArgs
    {
        internal EditorNotifyEventArgs(int row, int column) { Row = row; Column = column; }
        public int Row { get; }
        public int Column { get; }
    }

    public class CellClickEventArgs : EventArgs { internal CellClickEventArgs() { } }

    public class AdvanceEventArgs : EventArgs
    {
        internal AdvanceEventArgs(bool next) { AdvanceNext = next; }
        public bool AdvanceNext { get; }
    }

    // Style of a cell, row, column or header default; a cell's getters give the value in effect
    // (cell, then row, then column; header cells fall back on the header's DefaultStyle).
    public class StyleInfo
    {
        internal SheetView sv;
        internal Color back = Color.Empty, fore = Color.Empty;
        internal Font font;
        internal CellHorizontalAlignment? ha;
        internal CellVerticalAlignment? va;
        internal bool? locked, tabStop;
        internal BaseCellType type;
        internal StyleInfo(SheetView sv) { this.sv = sv; }
        internal virtual IEnumerable<StyleInfo> Chain() { yield return this; }
        internal void Changed(bool layout = false) { if (sv != null) sv.Changed(layout); }

        public Color BackColor { get { return Chain().Select(s => s.back).FirstOrDefault(c => !c.IsEmpty); } set { back = value; Changed(); } }
        public Color ForeColor { get { return Chain().Select(s => s.fore).FirstOrDefault(c => !c.IsEmpty); } set { fore = value; Changed(); } }
        public Font Font { get { return Chain().Select(s => s.font).FirstOrDefault(f => f != null); } set { font = value; Changed(); } }
        /// <summary>
        /// When no cell, row or column sets an alignment, this gives Left; Spread's default there
        /// is General, a value this stub's enum lacks.
        /// </summary>
        public CellHorizontalAlignment HorizontalAlignment { get { return Chain().Select(s => s.ha).FirstOrDefault(v => v.HasValue) ?? CellHorizontalAlignment.Left; } set { ha = value; Changed(); } }
        /// <summary>
        /// The getter gives Center whatever was set, and the stored value is never read back;
        /// Spread returns the vertical alignment that was set.
        /// </summary>
        public CellVerticalAlignment VerticalAlignment { get { return CellVerticalAlignment.Center; } set { va = value; Changed(); } }
        public bool Locked { get { return Chain().Select(s => s.locked).FirstOrDefault(v => v.HasValue) ?? false; } set { locked = value; Changed(); } }
        public bool TabStop { get { return Chain().Select(s => s.tabStop).FirstOrDefault(v => v.HasValue) ?? true; } set { tabStop = value; Changed(); } }
        public BaseCellType CellType { get { return Chain().Select(s => s.type).FirstOrDefault(t => t != null); } set { type = value; Changed(); } }
        public VisualStyles VisualStyles { get; set; }
        /// <summary>
        /// Parent is only stored, and the lookup chain never reads it, so naming a style here
        /// changes no value; in Spread it names the named style this one inherits from.
        /// </summary>
        public string Parent { get; set; }
        internal CellHorizontalAlignment? EffHa => Chain().Select(s => s.ha).FirstOrDefault(v => v.HasValue);
        internal BaseCellType EffType => CellType ?? BaseCellType.General;
    }

    public class Cell : StyleInfo
    {
        readonly Row row; readonly Column col; readonly SheetHeader hdr;
        internal object value; internal int span = 1;
        internal Cell(SheetView sv, Row row, Column col, SheetHeader hdr) : base(sv) { this.row = row; this.col = col; this.hdr = hdr; }
        internal override IEnumerable<StyleInfo> Chain()
        {
            yield return this;
            if (hdr != null) { yield return hdr.DefaultStyle; yield break; }
            if (row != null) yield return row;
            if (col != null) yield return col;
        }
        public object Value { get { return value; } set { this.value = value; Changed(); } }
        public string Text
        {
            get { return EffType.Format(value); }
            set { object v; Value = EffType.TryParse(value ?? "", out v) ? v : value; }
        }
        public object Tag { get; set; }
        public int ColumnSpan { get { return span; } set { span = value; Changed(); } }
        public IFormatProvider ParseFormatInfo { get; set; }
        public string ParseFormatString { get; set; }
    }

    public class Row : StyleInfo
    {
        internal readonly Dictionary<Column, Cell> cells = new Dictionary<Column, Cell>();
        internal float height = 20; internal bool visible = true;
        internal SheetHeader hdr;
        internal Row(SheetView sv, SheetHeader hdr = null) : base(sv) { this.hdr = hdr; }
        internal Cell Get(Column c, bool create, SheetHeader h = null)
        {
            Cell x;
            if (!cells.TryGetValue(c, out x) && create) cells[c] = x = new Cell(sv, this, c, h ?? hdr);
            return x;
        }
        public float Height { get { return height; } set { height = value; Changed(true); } }
        public bool Visible { get { return visible; } set { visible = value; Changed(true); } }
        public bool Resizable { get; set; } = true;
        public string Label
        {
            get { return Get(sv.rhCols[sv.rhCols.Count - 1], true, sv.RowHeader).Value as string; }
            set { Get(sv.rhCols[sv.rhCols.Count - 1], true, sv.RowHeader).Value = value; }
        }
        public void ResetBackColor() { BackColor = Color.Empty; }
        public void Remove() { sv.Changing(); sv.rows.Remove(this); sv.Changed(true); }
    }

    public class Column : StyleInfo
    {
        internal float width; internal bool visible = true;
        internal Column(SheetView sv, float width = 60) : base(sv) { this.width = width; }
        public float Width { get { return width; } set { width = value; Changed(true); } }
        public bool Visible { get { return visible; } set { visible = value; Changed(true); } }
        public bool Resizable { get; set; } = true;
        public object Tag { get; set; }
        public string Label
        {
            get { return sv.chRows[sv.chRows.Count - 1].Get(this, true).Value as string; }
            set { sv.chRows[sv.chRows.Count - 1].Get(this, true).Value = value; }
        }
    }

    public class Cells
    {
        readonly List<Row> rows; readonly List<Column> cols; readonly SheetHeader hdr;
        internal Cells(List<Row> rows, List<Column> cols, SheetHeader hdr = null) { this.rows = rows; this.cols = cols; this.hdr = hdr; }
        public Cell this[int row, int column] => Get(row, column);
        public Cell Get(int row, int column)
        {
            if (row < 0 || row >= rows.Count || column < 0 || column >= cols.Count)
                throw new ArgumentOutOfRangeException(null, "cell (" + row + ", " + column + ") is outside the sheet");
            return rows[row].Get(cols[column], true, hdr);
        }
    }

    public class Rows
    {
        readonly SheetView sv; readonly List<Row> list;
        internal Rows(SheetView sv, List<Row> list) { this.sv = sv; this.list = list; }
        public Row this[int index] => list[index];
        public Row Get(int index) => list[index];
        /// <summary>
        /// Setting Count on a header's own rows, such as the column header's, is ignored, so the
        /// column header keeps the single row Reset gives it; in Spread this changes the number of
        /// header rows.
        /// </summary>
        public int Count { get { return list.Count; } set { if (list == sv.rows) sv.RowCount = value; } }
        /// <summary>
        /// This default row belongs to no sheet, and no cell's lookup chain includes it, so styles
        /// set on it reach no cell; in Spread the default row style applies to every row without
        /// its own setting.
        /// </summary>
        public Row Default { get; } = new Row(null);
        public void Remove(int row, int count) { sv.Changing(); list.RemoveRange(row, Math.Min(count, list.Count - row)); sv.Changed(true); }
    }

    public class Columns
    {
        readonly List<Column> list;
        internal Columns(List<Column> list) { this.list = list; }
        public Column this[int index] => list[index];
        public Column Get(int index) => list[index];
        /// <summary>
        /// As with Rows.Default, nothing set on this column reaches any cell, unlike Spread's
        /// default column style.
        /// </summary>
        public Column Default { get; } = new Column(null);
    }

    public class SheetHeader
    {
        readonly SheetView sv; internal bool visible = true;
        internal SheetHeader(SheetView sv) { this.sv = sv; }
        public Cells Cells { get; internal set; }
        public Rows Rows { get; internal set; }
        public Columns Columns { get; internal set; }
        public StyleInfo DefaultStyle { get; internal set; }
        public bool Visible { get { return visible; } set { visible = value; sv.Changed(true); } }
    }

    public class SheetModels
    {
        internal SheetModels(SheetView sv) { Data = new DefaultSheetDataModel(sv); }
        public object Data { get; }
    }

    public class SheetView : ISupportInitialize
    {
        internal FpSpread owner;
        internal readonly List<Row> rows = new List<Row>(), chRows = new List<Row>();
        internal readonly List<Column> cols = new List<Column>(), rhCols = new List<Column>();
        internal int activeRow, activeCol, frozen;
        internal Color hLine = Color.FromArgb(208, 215, 229), vLine = Color.FromArgb(208, 215, 229);

        public SheetView()
        {
            Cells = new Cells(rows, cols);
            Rows = new Rows(this, rows);
            Columns = new Columns(cols);
            ColumnHeader = new SheetHeader(this);
            ColumnHeader.Cells = new Cells(chRows, cols, ColumnHeader);
            ColumnHeader.Rows = new Rows(this, chRows);
            ColumnHeader.Columns = Columns;
            RowHeader = new SheetHeader(this);
            RowHeader.Cells = new Cells(rows, rhCols, RowHeader);
            RowHeader.Rows = Rows;
            RowHeader.Columns = new Columns(rhCols);
            Models = new SheetModels(this);
            Reset();
        }

        // rows are about to move: an edit in progress goes into the cell it was made in first
        internal void Changing()
        {
            if (owner != null && owner.ActiveSheet == this) owner.CommitEdit();
        }

        internal void Changed(bool layout)
        {
            if (owner != null && owner.ActiveSheet == this) { if (layout) owner.Dirty(); else owner.Repaint(); }
        }


        public void BeginInit() { }
        public void EndInit() { }

        public void Reset()
        {
            rows.Clear(); cols.Clear(); chRows.Clear(); rhCols.Clear();
            chRows.Add(new Row(this, ColumnHeader));
            rhCols.Add(new Column(this, 36));   // MSE103's grid holds its columns, row numbers and border with no wider one
            ColumnHeader.DefaultStyle = new StyleInfo(this); ColumnHeader.visible = true;
            RowHeader.DefaultStyle = new StyleInfo(this); RowHeader.visible = true;
            activeRow = activeCol = frozen = 0;
            SheetName = "Sheet1";
            Changed(true);
        }

        public string SheetName { get; set; }
        public ReferenceStyle ReferenceStyle { get; set; }
        public bool AllowNoteEdit { get; set; }
        public GridLine HorizontalGridLine { get { return new GridLine(GridLineType.Flat, hLine); } set { hLine = value.color; Changed(false); } }
        public GridLine VerticalGridLine { get { return new GridLine(GridLineType.Flat, vLine); } set { vLine = value.color; Changed(false); } }
        public int RowCount
        {
            get { return rows.Count; }
            set { Changing(); if (value < rows.Count) rows.RemoveRange(value, rows.Count - value); while (rows.Count < value) rows.Add(new Row(this)); Changed(true); }
        }
        public int ColumnCount
        {
            get { return cols.Count; }
            set { if (value < cols.Count) cols.RemoveRange(value, cols.Count - value); while (cols.Count < value) cols.Add(new Column(this)); Changed(true); }
        }
        public int FrozenColumnCount { get { return frozen; } set { frozen = value; Changed(true); } }
        public Cells Cells { get; }
        public Rows Rows { get; }
        public Columns Columns { get; }
        public SheetHeader ColumnHeader { get; }
        public SheetHeader RowHeader { get; }
        public SheetModels Models { get; }

        public int ActiveRowIndex
        {
            get { return rows.Count == 0 ? -1 : Math.Min(activeRow, rows.Count - 1); }
            set { activeRow = value; Changed(true); }
        }
        public int ActiveColumnIndex => cols.Count == 0 ? -1 : Math.Min(activeCol, cols.Count - 1);

        public void SetActiveCell(int row, int column) { activeRow = row; activeCol = column; Changed(true); }

        public void AddRows(int row, int count)
        {
            Changing();
            for (int i = 0; i < count; i++) rows.Insert(Math.Min(row, rows.Count), new Row(this));
            Changed(true);
        }

        public BaseCellType GetCellType(int row, int column) => Cells.Get(row, column).CellType;

        public CellRange[] GetSelections()
        {
            if (owner != null && owner.ActiveSheet == this) return owner.Selections();
            return rows.Count == 0 ? new CellRange[0] : new[] { new CellRange(ActiveRowIndex, 1) };
        }

        public void SortRows(int row, int count, SortInfo[] sorts)
        {
            count = Math.Min(count, rows.Count - row);
            List<Row> part = rows.GetRange(row, count);
            IOrderedEnumerable<Row> q = part.OrderBy(r => 0);
            foreach (SortInfo s in sorts.Where(x => x != null && x.column < cols.Count))
            {
                Column c = cols[s.column];
                Func<Row, object> key = r => { Cell x = r.Get(c, false); return x == null ? null : x.value; };
                q = s.ascending ? q.ThenBy(key, ValueComparer.Instance) : q.ThenByDescending(key, ValueComparer.Instance);
            }
            part = q.ToList();
            for (int i = 0; i < count; i++) rows[row + i] = part[i];
            Changed(true);
        }

        class ValueComparer : IComparer<object>
        {
            internal static readonly ValueComparer Instance = new ValueComparer();
            static bool IsNum(object o) => o is int || o is long || o is short || o is byte || o is decimal || o is double || o is float;
            public int Compare(object a, object b)
            {
                bool ea = a == null || a is DBNull || "".Equals(a), eb = b == null || b is DBNull || "".Equals(b);
                if (ea || eb) return ea == eb ? 0 : ea ? -1 : 1;
                if (IsNum(a) && IsNum(b)) return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b));
                if (a is DateTime && b is DateTime) return ((DateTime)a).CompareTo((DateTime)b);
                return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
            }
        }
    }
}
