// Stand-in for GrapeCity InputMan for Windows Forms (GrapeCity.Win.Editors): GcTextBox, GcNumber and
// GcDate as plain TextBoxes that hold, format and return their values, the GcShortcut and
// DropDownButton components, and the settings and enums that pelrevik's designers set.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace GrapeCity.Win.Editors
{
    public enum EditMode { Insert, Overwrite }
    public enum HighlightText { None = 0, All = 2 }

    public class DropDownSettings { public bool AllowDrop { get; set; } = true; }
    public class SpinSettings { public bool AllowSpin { get; set; } = true; }
    public class PopUpCalculatorSettings { public bool AllowPopUp { get; set; } = true; }
    public class IntegerPartField { public int MinDigits { get; set; } = 1; }
    public class DecimalPartField { public int MaxDigits { get; set; } }
    public class NumberFields
    {
        public IntegerPartField IntegerPart { get; } = new IntegerPartField();
        public DecimalPartField DecimalPart { get; } = new DecimalPartField();
    }

    /// <summary>Text box; Overwrite mode replaces the character after the caret, HighlightText selects all on entry.</summary>
    public class GcTextBox : TextBox, ISupportInitialize
    {
        private ContentAlignment _align = ContentAlignment.MiddleLeft;
        public DropDownSettings DropDown { get; } = new DropDownSettings();
        public bool HighlightText { get; set; }
        public EditMode EditMode { get; set; }

        public ContentAlignment ContentAlignment
        {
            get { return _align; }
            set { _align = value; TextAlign = Align.Horizontal(value); }
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            if (HighlightText) Align.SelectAllLater(this);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (EditMode == EditMode.Overwrite && !char.IsControl(e.KeyChar) && SelectionLength == 0 && SelectionStart < TextLength)
                SelectionLength = 1;
            base.OnKeyPress(e);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>Number box: Value (null when empty) kept within MinValue..MaxValue and rounded to DecimalPart.MaxDigits.</summary>
    public class GcNumber : TextBox, ISupportInitialize
    {
        public GcNumber() { TextAlign = HorizontalAlignment.Right; }
        public DropDownSettings DropDown { get; } = new DropDownSettings();
        public NumberFields Fields { get; } = new NumberFields();
        /// <summary>
        /// AllowPopUp and DropDown.AllowDrop are only stored, and no calculator or drop-down ever
        /// opens, whereas InputMan's GcNumber can drop down a calculator.
        /// </summary>
        public PopUpCalculatorSettings PopUpCalculator { get; } = new PopUpCalculatorSettings();
        public bool HighlightText { get; set; }
        public decimal MaxValue { get; set; } = 99999999m;
        public decimal MinValue { get; set; } = -99999999m;

        public decimal? Value
        {
            get
            {
                decimal d;
                if (!decimal.TryParse(Text.Trim(), NumberStyles.Number, CultureInfo.InvariantCulture, out d)) return null;
                return Fit(d);
            }
            set { Text = Show(value == null ? (decimal?)null : Fit(value.Value), !Focused); }
        }

        private decimal Fit(decimal d)
        {
            return Math.Round(Math.Max(MinValue, Math.Min(MaxValue, d)), Fields.DecimalPart.MaxDigits, MidpointRounding.AwayFromZero);
        }

        private string Show(decimal? v, bool grouped)
        {
            if (v == null) return "";
            string f = (grouped ? "#,##" : "") + new string('0', Math.Max(1, Fields.IntegerPart.MinDigits));
            if (Fields.DecimalPart.MaxDigits > 0) f += "." + new string('0', Fields.DecimalPart.MaxDigits);
            return v.Value.ToString(f, CultureInfo.InvariantCulture);
        }

        protected override void OnEnter(EventArgs e)
        {
            Text = Show(Value, false);
            base.OnEnter(e);
            if (HighlightText) Align.SelectAllLater(this);
        }

        protected override void OnLeave(EventArgs e)
        {
            Text = Show(Value, true);
            base.OnLeave(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            char c = e.KeyChar;
            bool ok = char.IsControl(c) || (c >= '0' && c <= '9')
                || (c == '.' && Fields.DecimalPart.MaxDigits > 0 && !Text.Remove(SelectionStart, SelectionLength).Contains("."))
                || (c == '-' && MinValue < 0 && SelectionStart == 0);
            if (!ok) e.Handled = true;
            base.OnKeyPress(e);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>Date box: Value (null when empty) shown with DateFormat; accepts yyyyMMdd, yyMMdd, MMdd or a date with slashes.</summary>
    public class GcDate : TextBox, ISupportInitialize
    {
        private string _format = "yyyy/MM/dd";
        public SpinSettings Spin { get; } = new SpinSettings();
        public HighlightText HighlightText { get; set; }

        public string DateFormat
        {
            get { return _format; }
            set { DateTime? v = Value; _format = value; Value = v; }
        }

        public DateTime? Value
        {
            get { return Parse(Text.Trim()); }
            set { Text = value == null ? "" : value.Value.ToString(_format, CultureInfo.InvariantCulture); }
        }

        private DateTime? Parse(string s)
        {
            if (s.Length == 0) return null;
            DateTime d;
            string[] forms = { _format, "yyyyMMdd", "yyMMdd", "yyyy/M/d", "yy/M/d" };
            if (DateTime.TryParseExact(s, forms, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)) return d;
            if (DateTime.TryParseExact(s, new[] { "MMdd", "M/d" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                return new DateTime(DateTime.Today.Year, d.Month, d.Day);
            return null;
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            if (HighlightText == HighlightText.All) Align.SelectAllLater(this);
        }

        protected override void OnLeave(EventArgs e)
        {
            DateTime? v = Value;
            if (v != null) Value = v;
            base.OnLeave(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (Spin.AllowSpin && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down) && e.Modifiers == Keys.None)
            {
                Value = (Value ?? DateTime.Today).AddDays(e.KeyCode == Keys.Up ? 1 : -1);
                e.Handled = true;
            }
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '/') e.Handled = true;
            base.OnKeyPress(e);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>Keyboard shortcut component; the program configures none.</summary>
    public class GcShortcut : Component
    {
        public GcShortcut() { }
        public GcShortcut(IContainer container) { container.Add(this); }
    }

    /// <summary>Side button for an editor's drop-down part.</summary>
    public class DropDownButton : Component
    {
        public string Name { get; set; }
    }

    internal static class Align
    {
        internal static HorizontalAlignment Horizontal(ContentAlignment a)
        {
            if ((a & (ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight)) != 0) return HorizontalAlignment.Right;
            if ((a & (ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter)) != 0) return HorizontalAlignment.Center;
            return HorizontalAlignment.Left;
        }

        internal static void SelectAllLater(TextBox box)
        {
            if (box.IsHandleCreated) box.BeginInvoke((Action)box.SelectAll);
        }
    }
}
