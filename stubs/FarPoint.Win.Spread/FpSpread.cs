// Stand-in for FarPoint Spread for Windows Forms: the FpSpread control. It shows its active sheet
// through a DataGridView in virtual mode (the sheet model holds the data, the grid asks for it and
// writes the user's edits back), paints headers and cells itself and raises the spread's events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    /// <summary>
    /// Shows the first sheet of a spread through a virtual-mode DataGridView. The grid asks the
    /// sheet model for each cell's text and writes the user's edits back through the cell type's
    /// parser. Changes to the model or to settings mark the control dirty and post one deferred
    /// SyncNow, which reshapes the columns, rows, headers and current cell. Sideways scrolling uses
    /// the spread's own scroll bar, which hides the visible columns after the frozen ones instead
    /// of letting the grid scroll. Keys, focus, clicks and edits become the spread's LeaveCell,
    /// Advance, ButtonClicked, EditChange, EditModeOn and CellDoubleClick events, and the spread
    /// paints its headers, cells and spanned column headers itself.
    /// </summary>
    public class SheetViewCollection
    {
        readonly FpSpread sp;
        internal SheetViewCollection(FpSpread sp) { this.sp = sp; }
        public void AddRange(SheetView[] sheets)
        {
            foreach (SheetView s in sheets) { s.owner = sp; sp.sheets.Add(s); }
            sp.Dirty();
        }
    }

    public class FpSpread : Control, ISupportInitialize
    {
        internal readonly List<SheetView> sheets = new List<SheetView>();
        readonly Grid grid;
        readonly HScrollBar hbar = new Bar { Dock = DockStyle.Bottom, LargeChange = 1 };
        bool init, dirty, posted, syncing, initEdit, permanent, replace, entered;
        int busy;
        ScrollBarPolicy hPolicy, vPolicy;
        Control editCtl;

        public event EventHandler<LeaveCellEventArgs> LeaveCell;
        public event EventHandler<EditorNotifyEventArgs> ButtonClicked;
        public event EventHandler<EditorNotifyEventArgs> EditChange;
        public event EventHandler<CellClickEventArgs> CellDoubleClick;
        public event EventHandler<AdvanceEventArgs> Advance;
        public event EventHandler EditModeOn;

        public FpSpread()
        {
            Sheets = new SheetViewCollection(this);
            grid = new Grid(this) { Dock = DockStyle.Fill };
            Controls.Add(grid);
            Controls.Add(hbar);
            hbar.ValueChanged += (o, e) => { CommitEdit(); for (int c = 0; ActiveSheet != null && c < Math.Min(grid.ColumnCount, ActiveSheet.cols.Count); c++) grid.Columns[c].Visible = Shown(c); };
            grid.CellValueNeeded += (o, e) =>
            {
                Cell x = Peek(e.RowIndex, e.ColumnIndex);
                if (x != null) e.Value = x.Text;
            };
            grid.CellValuePushed += (o, e) =>
            {
                if (Peek(e.RowIndex, e.ColumnIndex) == null) return;
                Cell x = ActiveSheet.Cells[e.RowIndex, e.ColumnIndex];
                string t = e.Value == null || e.Value is DBNull ? "" : e.Value.ToString();
                object v;
                if (t != x.Text && x.EffType.TryParse(t, out v)) x.Value = v;
            };
            grid.CellBeginEdit += (o, e) =>
            {
                Cell x = Peek(e.RowIndex, e.ColumnIndex);
                if (x == null || x.Locked || !x.EffType.Editable || !grid.ContainsFocus || !Shown(e.ColumnIndex)) { e.Cancel = true; return; }
                initEdit = true;
                if (IsHandleCreated) BeginInvoke(new Action(() => initEdit = false));
            };
            grid.EditingControlShowing += EditorShowing;
            grid.Enter += (o, e) => { if (permanent && IsHandleCreated) BeginInvoke(new Action(() => { if (grid.ContainsFocus && !grid.IsCurrentCellInEditMode) grid.BeginEdit(replace); })); };
            grid.CurrentCellChanged += CurrentChanged;
            grid.CellPainting += PaintCell;
            grid.Paint += PaintSpans;
            // raised once Mono's grid is done with the click: it reads the clicked cell again after this event
            grid.CellMouseClick += (o, e) => { if (e.Button == MouseButtons.Left && e.RowIndex >= 0 && e.ColumnIndex >= 0) BeginInvoke(new Action(() => ClickCell(e.RowIndex, e.ColumnIndex))); };
            grid.CellDoubleClick += (o, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) CellDoubleClick?.Invoke(this, new CellClickEventArgs()); };
            grid.MouseDown += (o, e) => OnMouseDown(e);
            grid.ColumnWidthChanged += (o, e) => { if (!syncing && ActiveSheet != null && e.Column.Index < ActiveSheet.cols.Count) ActiveSheet.cols[e.Column.Index].width = e.Column.Width; };
        }

        public SheetViewCollection Sheets { get; }
        /// <summary>
        /// The active sheet is always the first one added, however many sheets there are, whereas
        /// FarPoint's FpSpread shows the sheet chosen by its ActiveSheetIndex.
        /// </summary>
        public SheetView ActiveSheet => sheets.Count > 0 ? sheets[0] : null;
        public bool EditModePermanent { get { return permanent; } set { permanent = value; Dirty(); } }
        public bool EditModeReplace { get { return replace; } set { replace = value; } }
        public ScrollBarPolicy HorizontalScrollBarPolicy { get { return hPolicy; } set { hPolicy = value; Dirty(); } }
        public ScrollBarPolicy VerticalScrollBarPolicy { get { return vPolicy; } set { vPolicy = value; Dirty(); } }
        /// <summary>
        /// The value is only stored and nothing reads it, so unlike in FarPoint's control it does
        /// not let the user drag and drop cells.
        /// </summary>
        public bool AllowDragDrop { get; set; }
        public BorderStyle BorderStyle { get { return grid.BorderStyle; } set { grid.BorderStyle = value; } }
        public Control EditingControl => grid.EditingControl ?? editCtl;

        /// <summary>
        /// The viewport argument is ignored and only the spread's single sideways scroll position
        /// moves, whereas FarPoint's control scrolls the viewport it is given.
        /// </summary>
        public void SetViewportLeftColumn(int viewport, int column)
        {
            SyncNow();
            hbar.Value = Math.Min(hbar.Maximum, Step(column));
        }

        /// <summary>
        /// The viewport argument is ignored here too, and a hidden or out-of-range row leaves the
        /// grid where it is.
        /// </summary>
        public void SetViewportTopRow(int viewport, int row)
        {
            SyncNow();
            if (row >= 0 && row < grid.RowCount && grid.Rows[row].Visible) grid.FirstDisplayedScrollingRowIndex = row;
        }

        public void BeginInit() { init = true; }
        public void EndInit() { init = false; Dirty(); }

        // ---- model to grid ----
        internal void CommitEdit() { if (!syncing && grid.IsCurrentCellInEditMode) grid.EndEdit(); }
        internal void Dirty() { dirty = true; Post(); grid.Invalidate(); }
        internal void Repaint() { grid.Invalidate(); }
        void Post()
        {
            if (!posted && !init && IsHandleCreated && !IsDisposed) { posted = true; BeginInvoke(new Action(SyncNow)); }
        }

        // Mono's grid neither keeps frozen columns nor skips hidden ones when it scrolls sideways: the
        // spread scrolls itself, hiding the first hbar.Value visible columns after the frozen ones
        bool Shown(int c) => ActiveSheet.cols[c].visible && (c < ActiveSheet.frozen || Step(c) >= hbar.Value);

        // how many visible columns after the frozen ones stand before column c: its scroll step
        int Step(int c) => Enumerable.Range(ActiveSheet.frozen, Math.Max(0, c - ActiveSheet.frozen)).Count(i => ActiveSheet.cols[i].visible);

        // scrolls sideways until column c is in view
        void Reveal(int c)
        {
            int k = Step(c);
            if (c >= ActiveSheet.frozen && k < hbar.Value) hbar.Value = k;
            while (k > hbar.Value && grid.GetColumnDisplayRectangle(c, false).Right > grid.ClientSize.Width - grid.VBarWidth) hbar.Value++;
        }

        // the cell at (r, c) of the active sheet, or a blank stand-in that is not stored
        Cell Peek(int r, int c)
        {
            SheetView s = ActiveSheet;
            if (s == null || r < 0 || c < 0 || c >= s.cols.Count || r >= s.rows.Count) return null;
            return s.rows[r].Get(s.cols[c], false) ?? new Cell(null, s.rows[r], s.cols[c], null);
        }

        internal void SyncNow()
        {
            posted = false;
            SheetView s = ActiveSheet;
            if (!dirty || init || s == null || IsDisposed) return;
            if (busy > 0) { Post(); return; }
            dirty = false; syncing = true;
            try
            {
                int nc = s.cols.Count, nr = nc == 0 ? 0 : s.rows.Count;
                hbar.Maximum = Math.Max(0, Step(nc) - 1);
                bool reshape = grid.ColumnCount != nc || grid.RowCount != nr
                    || Enumerable.Range(0, nc).Any(c => grid.Columns[c].Visible != Shown(c))
                    || Enumerable.Range(0, Math.Min(nr, grid.RowCount)).Any(r => grid.Rows[r].Visible != s.rows[r].visible);
                if (reshape) { if (grid.IsCurrentCellInEditMode) grid.CancelEdit(); grid.CurrentCell = null; }
                else if (grid.IsCurrentCellInEditMode) grid.EndEdit();
                grid.EditMode = permanent ? DataGridViewEditMode.EditOnEnter : DataGridViewEditMode.EditOnKeystrokeOrF2;
                grid.ScrollBars = vPolicy == ScrollBarPolicy.Never ? ScrollBars.None : ScrollBars.Vertical;
                grid.AllowUserToResizeColumns = s.Columns.Default.Resizable;
                if (grid.ColumnCount != nc) grid.ColumnCount = nc;
                for (int c = 0; c < nc; c++)
                {
                    Column col = s.cols[c];
                    DataGridViewColumn gc = grid.Columns[c];
                    gc.SortMode = DataGridViewColumnSortMode.NotSortable;
                    gc.Width = Math.Max(2, (int)col.width);
                    gc.Visible = Shown(c);
                }
                if (grid.RowCount != nr) grid.RowCount = nr;
                for (int r = 0; r < nr; r++)
                {
                    Row row = s.rows[r];
                    DataGridViewRow gr = grid.Rows[r];
                    int h = Math.Max(2, (int)row.height);
                    if (gr.Height != h) gr.Height = h;
                    if (gr.Visible != row.visible) gr.Visible = row.visible;
                }
                grid.ColumnHeadersVisible = s.ColumnHeader.visible;
                grid.ColumnHeadersHeight = Math.Max(4, (int)s.chRows.Sum(r => r.height));
                grid.RowHeadersVisible = s.RowHeader.visible;
                grid.RowHeadersWidth = Math.Max(4, (int)s.rhCols.Sum(c => c.width));
                hbar.Visible = hPolicy == ScrollBarPolicy.Always || hPolicy == ScrollBarPolicy.AsNeeded && (grid.RowHeadersVisible ? grid.RowHeadersWidth : 0) + s.cols.Where(c => c.visible).Sum(c => Math.Max(2, (int)c.width)) > ClientSize.Width;
                int ar = s.ActiveRowIndex, ac = s.ActiveColumnIndex;
                // the active cell a screen sets becomes the current cell, scrolled into view
                if (ar >= 0 && ac >= 0 && ar < grid.RowCount && ac < nc && grid.Rows[ar].Visible && s.cols[ac].visible)
                {
                    if (grid.CurrentCell == null || grid.CurrentCell.RowIndex != ar || grid.CurrentCell.ColumnIndex != ac) { Reveal(ac); grid.CurrentCell = grid[ac, ar]; }
                }
                else if (grid.CurrentCell != null) { s.activeRow = grid.CurrentCell.RowIndex; s.activeCol = grid.CurrentCell.ColumnIndex; }
            }
            finally { syncing = false; }
            grid.Invalidate();
        }

        internal CellRange[] Selections()
        {
            SyncNow();
            List<int> rows = grid.SelectedCells.Cast<DataGridViewCell>().Select(x => x.RowIndex).Where(r => r >= 0).Distinct().OrderBy(r => r).ToList();
            var res = new List<CellRange>();
            for (int i = 0; i < rows.Count;)
            {
                int j = i;
                while (j + 1 < rows.Count && rows[j + 1] == rows[j] + 1) j++;
                res.Add(new CellRange(rows[i], j - i + 1));
                i = j + 1;
            }
            return res.ToArray();
        }

        // ---- grid to model: focus, keys, clicks, edits ----
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); dirty = true; SyncNow(); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); grid.Focus(); }
        protected override void OnTabStopChanged(EventArgs e) { base.OnTabStopChanged(e); grid.TabStop = TabStop; }

        // Mono raises Enter again whenever focus moves between the grid and its editor: only the first counts
        protected override void OnEnter(EventArgs e) { if (!entered) { entered = true; base.OnEnter(e); } }

        // Mono raises Leave on the spread when it activates the window again and re-selects the screen
        // that holds it, although the focus stays in the spread: only a leave that takes the window's
        // active control out of the spread counts
        protected override void OnLeave(EventArgs e)
        {
            Control a = TopLevelControl;
            while (a is ContainerControl k && k.ActiveControl != null) a = k.ActiveControl;
            if (a == this || Contains(a)) return;
            entered = false;
            SheetView s = ActiveSheet;
            if (s != null && s.ActiveRowIndex >= 0)
            {
                if (grid.IsCurrentCellInEditMode) grid.EndEdit();
                LeaveCell?.Invoke(this, new LeaveCellEventArgs(s.ActiveRowIndex, s.ActiveColumnIndex, -1, -1));
            }
            base.OnLeave(e);
        }

        void CurrentChanged(object o, EventArgs e)
        {
            SheetView s = ActiveSheet;
            DataGridViewCell cc = grid.CurrentCell;
            if (s != null && cc != null) Reveal(cc.ColumnIndex);
            if (syncing || s == null || cc == null) return;
            int r0 = s.ActiveRowIndex, c0 = s.ActiveColumnIndex;
            if (cc.RowIndex == r0 && cc.ColumnIndex == c0) return;
            busy++;
            try { LeaveCell?.Invoke(this, new LeaveCellEventArgs(r0, c0, cc.RowIndex, cc.ColumnIndex)); }
            finally { busy--; }
            if (s.activeRow == r0 && s.activeCol == c0 || r0 < 0) { s.activeRow = cc.RowIndex; s.activeCol = cc.ColumnIndex; }
        }

        internal bool Key(Keys k)
        {
            var e = new KeyEventArgs(k);
            OnKeyDown(e);
            if (e.Handled || IsDisposed) return true;
            DataGridViewCell cc = grid.CurrentCell;
            Keys code = k & Keys.KeyCode, mod = k & Keys.Modifiers;
            if (ActiveSheet == null || cc == null || (mod != Keys.None && mod != Keys.Shift)) return false;
            // Mono's grid moves Left and Right only onto the next column, and not onto a hidden one: the
            // spread moves to the next shown column and scrolls it into view
            if ((code == Keys.Left || code == Keys.Right) && mod == Keys.None && !grid.IsCurrentCellInEditMode)
            {
                int d = code == Keys.Left ? -1 : 1, c = cc.ColumnIndex + d;
                while (c >= 0 && c < ActiveSheet.cols.Count && !ActiveSheet.cols[c].visible) c += d;
                if (c >= 0 && c < ActiveSheet.cols.Count) Go(cc.RowIndex, c);
                return true;
            }
            // Mono leaves the focus in the hidden editor after Escape, where keys typed are lost
            if (code == Keys.Escape && grid.IsCurrentCellInEditMode) { grid.CancelEdit(); grid.Focus(); return true; }
            if (code == Keys.Tab || code == Keys.Enter) { MoveCell(cc.RowIndex, cc.ColumnIndex, mod == Keys.None, code == Keys.Tab); return true; }
            return code == Keys.Space && mod == Keys.None && !grid.IsCurrentCellInEditMode && ClickCell(cc.RowIndex, cc.ColumnIndex);
        }

        internal bool Preview(ref Message m) => ProcessKeyPreview(ref m);

        // Tab runs through the cells row by row (skipping hidden and TabStop = False cells) and raises
        // Advance past the last or before the first; Enter moves to the next or previous row.
        void MoveCell(int r, int c, bool forward, bool tab)
        {
            SheetView s = ActiveSheet;
            int n = s.rows.Count, m = s.cols.Count, d = forward ? 1 : -1;
            if (tab)
            {
                for (int i = r * m + c + d; i >= 0 && i < n * m; i += d)
                    if (s.rows[i / m].visible && s.cols[i % m].visible && Peek(i / m, i % m).TabStop) { Go(i / m, i % m); return; }
                Advance?.Invoke(this, new AdvanceEventArgs(forward));
            }
            else
                for (int i = r + d; i >= 0 && i < n; i += d)
                    if (s.rows[i].visible) { Go(i, c); return; }
        }

        void Go(int r, int c)
        {
            SyncNow();
            if (r < grid.RowCount && c < grid.ColumnCount && ActiveSheet.cols[c].visible) { Reveal(c); grid.CurrentCell = grid[c, r]; }
        }

        bool ClickCell(int r, int c)
        {
            Cell x = Peek(r, c);
            if (x == null || x.Locked || !(x.EffType is CheckBoxCellType || x.EffType is ButtonCellType)) return false;
            if (x.EffType is CheckBoxCellType) ActiveSheet.Cells[r, c].Value = BaseCellType.Empty(x.Value) || !CheckBoxCellType.IsChecked(x.Value);
            ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(r, c));
            return true;
        }

        void EditorShowing(object o, DataGridViewEditingControlShowingEventArgs e)
        {
            DataGridViewCell cc = grid.CurrentCell;
            Cell x = cc == null ? null : Peek(cc.RowIndex, cc.ColumnIndex);
            if (x == null) return;
            e.CellStyle.BackColor = x.BackColor.IsEmpty ? Color.White : x.BackColor;
            if (x.Font != null) e.CellStyle.Font = x.Font;
            var tt = x.EffType as TextCellType;
            e.CellStyle.WrapMode = tt != null && tt.Multiline ? DataGridViewTriState.True : DataGridViewTriState.False;
            var tb = e.Control as TextBox;
            if (tb != null)
            {
                tb.MaxLength = tt != null && tt.MaxLength > 0 ? tt.MaxLength : 32767;
                tb.PasswordChar = tt != null ? tt.PasswordChar : '\0';
                if (editCtl != tb) tb.TextChanged += EditText;
                if (IsHandleCreated) BeginInvoke(new Action(() => { if (replace) tb.SelectAll(); else tb.Select(tb.TextLength, 0); }));
            }
            editCtl = e.Control;
            EditModeOn?.Invoke(this, EventArgs.Empty);
        }

        void EditText(object o, EventArgs e)
        {
            DataGridViewCell cc = grid.CurrentCell;
            if (!initEdit && cc != null && grid.IsCurrentCellInEditMode) EditChange?.Invoke(this, new EditorNotifyEventArgs(cc.RowIndex, cc.ColumnIndex));
        }

        // ---- painting ----
        static string ColName(int c)
        {
            string n = "";
            for (int i = c + 1; i > 0; i = (i - 1) / 26) n = (char)('A' + (i - 1) % 26) + n;
            return n;
        }

        static TextFormatFlags Flags(CellHorizontalAlignment ha, bool wrap)
        {
            return TextFormatFlags.NoPrefix | TextFormatFlags.VerticalCenter
                | (wrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis)
                | (ha == CellHorizontalAlignment.Left ? TextFormatFlags.Left : ha == CellHorizontalAlignment.Right ? TextFormatFlags.Right : TextFormatFlags.HorizontalCenter);
        }

        void PaintHeader(Graphics g, Rectangle b, StyleInfo h, string text)
        {
            using (var br = new SolidBrush(h.BackColor.IsEmpty ? SystemColors.Control : h.BackColor)) g.FillRectangle(br, b);
            using (var p = new Pen(SystemColors.ControlDark))
            {
                g.DrawLine(p, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1);
                g.DrawLine(p, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1);
            }
            TextRenderer.DrawText(g, text, h.Font ?? grid.Font, Rectangle.Inflate(b, -2, -1), h.ForeColor.IsEmpty ? SystemColors.ControlText : h.ForeColor, Flags(h.EffHa ?? CellHorizontalAlignment.Center, true));
        }

        void PaintCell(object o, DataGridViewCellPaintingEventArgs e)
        {
            SheetView s = ActiveSheet;
            if (s == null || e.RowIndex >= s.rows.Count || e.ColumnIndex >= s.cols.Count) return;
            e.Handled = true;
            Graphics g = e.Graphics;
            Rectangle b = e.CellBounds;
            if (e.RowIndex < 0 || e.ColumnIndex < 0)
            {
                Cell h = e.RowIndex < 0 && e.ColumnIndex >= 0 ? s.chRows[s.chRows.Count - 1].Get(s.cols[e.ColumnIndex], false)
                    : e.RowIndex >= 0 ? s.rows[e.RowIndex].Get(s.rhCols[s.rhCols.Count - 1], false) : null;
                string text = h != null && h.Value != null ? h.Text : e.ColumnIndex >= 0 ? ColName(e.ColumnIndex) : e.RowIndex >= 0 ? (e.RowIndex + 1).ToString() : "";
                PaintHeader(g, b, (StyleInfo)h ?? (e.RowIndex < 0 ? s.ColumnHeader.DefaultStyle : s.RowHeader.DefaultStyle), text);
                return;
            }
            Cell x = Peek(e.RowIndex, e.ColumnIndex);
            BaseCellType t = x.EffType;
            Color back = x.BackColor.IsEmpty ? Color.White : x.BackColor;
            if ((e.State & DataGridViewElementStates.Selected) != 0)
            {
                Color hi = SystemColors.Highlight;
                back = Color.FromArgb((back.R * 3 + hi.R) / 4, (back.G * 3 + hi.G) / 4, (back.B * 3 + hi.B) / 4);
            }
            using (var br = new SolidBrush(back)) g.FillRectangle(br, b);
            using (var p = new Pen(s.vLine)) g.DrawLine(p, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1);
            using (var p = new Pen(s.hLine)) g.DrawLine(p, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1);
            var r = new Rectangle(b.X + 1, b.Y + 1, b.Width - 3, b.Height - 3);
            Color fore = x.ForeColor.IsEmpty ? Color.Black : x.ForeColor;
            Font font = x.Font ?? grid.Font;
            CellHorizontalAlignment? ha = x.EffHa;
            if (t is CheckBoxCellType)
            {
                bool on = !BaseCellType.Empty(x.Value) && CheckBoxCellType.IsChecked(x.Value);
                string label = on ? ((CheckBoxCellType)t).TextTrue : null;
                int bx = !string.IsNullOrEmpty(label) || ha == CellHorizontalAlignment.Left ? r.X + 2 : ha == CellHorizontalAlignment.Right ? r.Right - 15 : r.X + (r.Width - 13) / 2;
                ControlPaint.DrawCheckBox(g, bx, r.Y + (r.Height - 13) / 2, 13, 13, on ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                if (!string.IsNullOrEmpty(label))
                    TextRenderer.DrawText(g, label, font, new Rectangle(bx + 16, r.Y, Math.Max(0, r.Right - bx - 16), r.Height), fore, Flags(CellHorizontalAlignment.Left, false));
            }
            else if (t is ButtonCellType)
            {
                var bt = (ButtonCellType)t;
                Rectangle bb = Rectangle.Inflate(r, -1, -1);
                using (var br = new SolidBrush(bt.ButtonColor.IsEmpty ? SystemColors.Control : bt.ButtonColor)) g.FillRectangle(br, bb);
                ControlPaint.DrawBorder3D(g, bb, Border3DStyle.Raised);
                if (bt.Picture != null) g.DrawImage(bt.Picture, bb.X + (bb.Width - bt.Picture.Width) / 2, bb.Y + (bb.Height - bt.Picture.Height) / 2, bt.Picture.Width, bt.Picture.Height);
                else TextRenderer.DrawText(g, x.Text, font, bb, fore, Flags(CellHorizontalAlignment.Center, false));
            }
            else
            {
                var tt = t as TextCellType;
                string text = x.Text;
                if (tt != null && tt.PasswordChar != '\0') text = new string(tt.PasswordChar, text.Length);
                bool num = t.RightAligned || x.Value is int || x.Value is decimal || x.Value is double || x.Value is long;
                TextRenderer.DrawText(g, text, font, Rectangle.Inflate(r, -1, 0), fore, Flags(ha ?? (num ? CellHorizontalAlignment.Right : CellHorizontalAlignment.Left), tt != null && (tt.Multiline || tt.WordWrap)));
            }
            if (grid.CurrentCellAddress == new Point(e.ColumnIndex, e.RowIndex))
                using (var p = new Pen(Color.Black, 2)) g.DrawRectangle(p, b.X + 1, b.Y + 1, b.Width - 3, b.Height - 3);
        }

        // Column header cells with ColumnSpan > 1 are painted again over the columns they span.
        void PaintSpans(object o, PaintEventArgs e)
        {
            SheetView s = ActiveSheet;
            if (s == null || !grid.ColumnHeadersVisible) return;
            Row hr = s.chRows[s.chRows.Count - 1];
            for (int c = 0; c < Math.Min(s.cols.Count, grid.ColumnCount); c++)
            {
                Cell h = hr.Get(s.cols[c], false);
                if (h == null || h.span < 2) continue;
                Rectangle b = Rectangle.Empty;
                for (int k = c; k < Math.Min(c + h.span, grid.ColumnCount); k++)
                {
                    Rectangle rk = grid.GetCellDisplayRectangle(k, -1, false);
                    if (!rk.IsEmpty) b = b.IsEmpty ? rk : Rectangle.Union(b, rk);
                }
                if (!b.IsEmpty) PaintHeader(e.Graphics, b, h, h.Value != null ? h.Text : ColName(c));
            }
        }

        // the spread's own sideways scroll bar; a click on it leaves the focus in the grid
        class Bar : HScrollBar { internal Bar() { SetStyle(ControlStyles.Selectable, false); } }

        class Grid : DataGridView
        {
            readonly FpSpread sp;
            internal Grid(FpSpread sp)
            {
                this.sp = sp;
                VirtualMode = true;
                AllowUserToAddRows = false;
                AllowUserToDeleteRows = false;
                AllowUserToResizeRows = false;
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing;
                BackgroundColor = SystemColors.AppWorkspace;
                DoubleBuffered = true;
                ShowCellToolTips = false;
                RowTemplate.Height = 20;
                HorizontalScrollBar.ValueChanged += (o, e) => HorizontalScrollBar.Value = 0;   // the spread scrolls sideways itself
            }
            internal int VBarWidth => VerticalScrollBar.Visible ? VerticalScrollBar.Width : 0;
            protected override bool ProcessCmdKey(ref Message msg, Keys keyData) => sp.Key(keyData) || base.ProcessCmdKey(ref msg, keyData);
            // Mono's grid withholds from the form's KeyPreview every key its editor takes; F1-F12 go on to
            // the form, after the edit goes into its cell as a click on a button does
            protected override bool ProcessKeyPreview(ref Message m)
            {
                if (m.Msg != 0x100 || (Keys)(int)m.WParam < Keys.F1 || (Keys)(int)m.WParam > Keys.F12) return base.ProcessKeyPreview(ref m);
                sp.CommitEdit();
                return sp.Preview(ref m);
            }
        }
    }
}
