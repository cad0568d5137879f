// Stand-in for Microsoft.Office.Interop.Excel (Excel automation): Application/ApplicationClass, Workbooks.Open,
// Workbook.Sheets(n) and Close, Worksheet.Cells(r, c).Value and Rows.Count, DisplayAlerts, Quit.
// The workbook (.xls/.xlsx) is read whole with ExcelDataReader. Application, Workbook and Worksheet are
// handed out as COM wrappers (Mono's RCW over its own COM-callable wrapper of the managed object), so that
// Marshal.FinalReleaseComObject accepts them as it does Excel's objects.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using ExcelDataReader;

namespace Microsoft.Office.Interop.Excel
{
    [ComImport, Guid("000208D5-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface _Application
    {
        Workbooks Workbooks { get; }
        bool DisplayAlerts { get; set; }
        void Quit();
    }

    [ComImport, Guid("000208DB-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface Workbooks
    {
        Workbook Open(string Filename);
    }

    [ComImport, Guid("000208DA-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface Workbook
    {
        Sheets Sheets { get; }
        void Close();
    }

    [ComImport, Guid("000208D7-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface Sheets
    {
        object this[object Index] { get; }
    }

    [ComImport, Guid("000208D8-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface Worksheet
    {
        Range Cells { get; }
        Range Rows { get; }
    }

    [ComImport, Guid("00020846-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface Range
    {
        Range this[object RowIndex, object ColumnIndex] { get; }
        object Value { get; }
        int Count { get; }
    }

    [ComImport, Guid("000208D5-0000-0000-C000-000000000047"), CoClass(typeof(ApplicationClass))]
    public interface Application : _Application { }

    [ComImport, Guid("00024500-0000-0000-C000-000000000046")]
    public class ApplicationClass : Application
    {
        public extern virtual Workbooks Workbooks { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; }
        public extern virtual bool DisplayAlerts
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set;
        }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public extern virtual void Quit();
    }

    [ComImport, Guid("00024500-0000-0000-C000-000000000048")]
    internal class Rcw { }

    internal static class Com
    {
        // Mono creates a ComImport class through the creation callback registered for it; the callback hands it
        // the COM interface of a managed Excel application.
        [ModuleInitializer]
        internal static void Init()
        {
            var table = (Hashtable)typeof(ExtensibleClassFactory).GetField("hashtable", BindingFlags.NonPublic | BindingFlags.Static).GetValue(null);
            ObjectCreationDelegate create = outer => Marshal.GetIUnknownForObject(new App());
            table[typeof(ApplicationClass)] = create;
        }

        internal static object Wrap(object o)
        {
            IntPtr unk = Marshal.GetIUnknownForObject(o);
            try { return Marshal.GetTypedObjectForIUnknown(unk, typeof(Rcw)); }
            finally { Marshal.Release(unk); }
        }
    }

    [ComVisible(true)]
    public sealed class App : Application
    {
        public Workbooks Workbooks => new Books();
        public bool DisplayAlerts { get; set; } = true;
        /// <summary>
        /// There is no running application to shut down, so Quit does nothing; Excel's Quit ends
        /// the application.
        /// </summary>
        public void Quit() { }
    }

    [ComVisible(true)]
    public sealed class Books : Workbooks
    {
        public Workbook Open(string Filename)
        {
            var sheets = new List<List<object[]>>();
            using (var stream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
                do
                {
                    var rows = new List<object[]>();
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        for (int i = 0; i < row.Length; i++) row[i] = reader.GetValue(i);
                        rows.Add(row);
                    }
                    sheets.Add(rows);
                } while (reader.NextResult());
            int rowCount = Path.GetExtension(Filename).Equals(".xls", StringComparison.OrdinalIgnoreCase) ? 65536 : 1048576;
            return (Workbook)Com.Wrap(new Book { Data = sheets, RowCount = rowCount });
        }
    }

    [ComVisible(true)]
    public sealed class Book : Workbook, Sheets
    {
        internal List<List<object[]>> Data;
        internal int RowCount;
        public Sheets Sheets => this;
        /// <summary>
        /// Only a numeric index works here: it goes through Convert.ToInt32 and counts from 1, so a
        /// sheet name throws, while Excel's Sheets also accepts a sheet name.
        /// </summary>
        public object this[object Index] => Com.Wrap(new Sheet { Rows = Data[Convert.ToInt32(Index) - 1], RowCount = RowCount });
        public void Close() { Data = null; }
    }

    [ComVisible(true)]
    public sealed class Sheet : Worksheet
    {
        internal List<object[]> Rows;
        internal int RowCount;
        Range Worksheet.Cells => new Cell { Sheet = this, Row = 1, Column = 1 };
        Range Worksheet.Rows => new Cell { Sheet = this, Row = 1, Column = 1 };
    }

    /// <summary>One cell (row, column from 1), or the sheet's rows when counted.</summary>
    [ComVisible(true)]
    public sealed class Cell : Range
    {
        internal Sheet Sheet;
        internal int Row, Column;
        public Range this[object RowIndex, object ColumnIndex] =>
            new Cell { Sheet = Sheet, Row = Row + Convert.ToInt32(RowIndex) - 1, Column = Column + Convert.ToInt32(ColumnIndex) - 1 };
        public object Value => Row <= Sheet.Rows.Count && Column <= Sheet.Rows[Row - 1].Length ? Sheet.Rows[Row - 1][Column - 1] : null;
        public int Count => Sheet.RowCount;
    }
}

namespace System.Runtime.CompilerServices
{
    [AttributeUsage(AttributeTargets.Method, Inherited = false)]
    internal sealed class ModuleInitializerAttribute : Attribute { }
}
