// Stand-in for FarPoint Spread for Windows Forms: the cell types. Each turns a cell's value into
// the text shown (Cell.Text) and parses typed text back into a value, as its properties say.
using System;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text;
using FarPoint.Win.SuperEdit;

namespace FarPoint.Win.Spread.CellType
{
    public enum CharacterSet { AllBMP, AllInput, FullWidth, AllIME, ShiftJIS }
    public enum DateTimeFormat { UserDefined, LongDate }
    public enum DateTimeEditorValue { DateTime }
    public enum EditorValue { ItemData }

    public abstract class BaseCellType
    {
        internal static readonly BaseCellType General = new TextCellType();
        internal static bool Empty(object v) => v == null || v is DBNull || "".Equals(v);
        internal virtual string Format(object v) => v == null || v is DBNull ? "" : Convert.ToString(v);
        // false when the text is not a valid value for this type (the edit is then refused)
        internal virtual bool TryParse(string s, out object v) { v = s; return true; }
        internal virtual bool Editable => true;
        internal virtual bool RightAligned => false;
    }

    public class EditBaseCellType : BaseCellType
    {
        public AcceptsArrowKeys AcceptsArrowKeys { get; set; }
        public Picture BackgroundImage { get; set; }
    }

    public class TextCellType : EditBaseCellType
    {
        public bool Static { get; set; }
        public bool Multiline { get; set; }
        public bool WordWrap { get; set; }
        /// <summary>
        /// CharacterSet, MaxLength and PasswordChar are only stored here. TryParse takes text of
        /// any length and characters, and Format shows it unmasked. The FarPoint TextCellType
        /// limits typing to MaxLength and the chosen character set, and shows PasswordChar in place
        /// of each character.
        /// </summary>
        public CharacterSet CharacterSet { get; set; }
        public int MaxLength { get; set; } = 255;
        public char PasswordChar { get; set; }
        internal override bool Editable => !Static;
    }

    public class NumberCellType : EditBaseCellType
    {
        public int DecimalPlaces { get; set; } = 2;
        public double MinimumValue { get; set; } = -99999999999999;
        public double MaximumValue { get; set; } = 99999999999999;
        public bool FixedPoint { get; set; } = true;
        public string Separator { get; set; } = ",";
        public bool ShowSeparator { get; set; }
        internal override bool RightAligned => true;

        internal override string Format(object v)
        {
            if (Empty(v)) return "";
            double d;
            if (v is string) { if (!double.TryParse((string)v, NumberStyles.Any, CultureInfo.InvariantCulture, out d)) return (string)v; }
            else try { d = Convert.ToDouble(v, CultureInfo.InvariantCulture); } catch (Exception) { return v.ToString(); }
            string f = (ShowSeparator ? "#,0" : "0") + (DecimalPlaces > 0 ? "." + new string(FixedPoint ? '0' : '#', DecimalPlaces) : "");
            string t = d.ToString(f, CultureInfo.InvariantCulture);
            return ShowSeparator ? t.Replace(",", Separator ?? ",") : t;
        }

        internal override bool TryParse(string s, out object v)
        {
            v = null;
            s = (string.IsNullOrEmpty(Separator) ? s : s.Replace(Separator, "")).Trim();
            if (s.Length == 0) return true;
            double d;
            if (!double.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, out d)) return false;
            d = Math.Round(d, Math.Max(0, Math.Min(15, DecimalPlaces)), MidpointRounding.AwayFromZero);
            if (d < MinimumValue || d > MaximumValue) return false;
            v = d;
            return true;
        }
    }

    public class DateTimeCellType : EditBaseCellType
    {
        public DateTimeFormat DateTimeFormat { get; set; }
        public string UserDefinedFormat { get; set; }
        public Calendar Calendar { get; set; }
        public Color CalendarSurroundingDaysColor { get; set; }
        public bool CalendarShowSurroundingDays { get; set; }
        public DateTime DateDefault { get; set; }
        public DateTime TimeDefault { get; set; }
        public TimeSpan MaximumTime { get; set; }
        public DateTimeEditorValue EditorValue { get; set; }
        /// <summary>
        /// DropDownButton is only stored here; the FarPoint DateTimeCellType shows a drop-down
        /// calendar button when it is true.
        /// </summary>
        public bool DropDownButton { get; set; }
        string Pattern => DateTimeFormat == DateTimeFormat.LongDate ? "D" : string.IsNullOrEmpty(UserDefinedFormat) ? "d" : UserDefinedFormat;

        internal override string Format(object v)
        {
            if (Empty(v)) return "";
            object d;
            if (v is string && TryParse((string)v, out d) && d != null) v = d;
            return v is DateTime ? ((DateTime)v).ToString(Pattern, CultureInfo.CurrentCulture) : v.ToString();
        }

        internal override bool TryParse(string s, out object v)
        {
            v = null;
            s = s.Trim();
            if (s.Length == 0) return true;
            DateTime d;
            if (DateTime.TryParseExact(s, new[] { Pattern, "yyyyMMdd", "yyyy/M/d", "yyyy-M-d" }, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out d)
                || DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out d)
                || DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
            {
                v = d;
                return true;
            }
            return false;
        }
    }

    // Mask: '#' takes a digit, any other character of the mask is a literal. The value holds the
    // typed characters; the text shows them in the mask with '_' for the places not filled.
    public class MaskCellType : EditBaseCellType
    {
        public string Mask { get; set; } = "";

        string Raw(string s) => new string(s.Where(ch => ch != '_' && (ch == '#' || Mask.IndexOf(ch) < 0)).ToArray());

        internal override string Format(object v)
        {
            string raw = Empty(v) ? "" : Raw(v.ToString());
            if (raw.Length == 0) return "";
            var sb = new StringBuilder(); int i = 0;
            foreach (char m in Mask) sb.Append(m == '#' ? (i < raw.Length ? raw[i++] : '_') : m);
            return sb.ToString();
        }

        internal override bool TryParse(string s, out object v)
        {
            string raw = Raw(s);
            v = raw;
            return raw.Length <= Mask.Count(m => m == '#') && raw.All(char.IsDigit);
        }
    }

    public class ComboBoxCellType : EditBaseCellType
    {
        public AutoSearch AutoSearch { get; set; }
        public ButtonAlign ButtonAlign { get; set; }
        public EditorValue EditorValue { get; set; }
        public int MaxDrop { get; set; }
        public string[] Items { get; set; } = new string[0];
        public string[] ItemData { get; set; } = new string[0];

        internal override string Format(object v)
        {
            int i = Array.IndexOf(ItemData ?? new string[0], Convert.ToString(v));
            return i >= 0 && Items != null && i < Items.Length ? Items[i] : base.Format(v);
        }

        internal override bool TryParse(string s, out object v)
        {
            int i = Array.IndexOf(Items ?? new string[0], s);
            v = i >= 0 && ItemData != null && i < ItemData.Length ? ItemData[i] : s;
            return true;
        }
    }

    public class ButtonCellType : BaseCellType
    {
        public Color ButtonColor { get; set; }
        public Color ButtonColor2 { get; set; }
        public Image Picture { get; set; }
        public Image PictureDown { get; set; }
        internal override bool Editable => false;
    }

    public class CheckBoxCellType : BaseCellType
    {
        public string TextTrue { get; set; }
        internal override bool Editable => false;
        internal static bool IsChecked(object v)
        {
            if (v is bool) return (bool)v;
            string s = Convert.ToString(v).Trim();
            double d;
            return s.Equals("true", StringComparison.OrdinalIgnoreCase) || (double.TryParse(s, out d) && d != 0);
        }
        internal override string Format(object v) => Empty(v) ? "" : IsChecked(v) ? "True" : "False";
        internal override bool TryParse(string s, out object v) { v = s.Length == 0 ? null : (object)IsChecked(s); return true; }
    }
}
