// Stand-in for the EPPlus spreadsheet API (namespaces OfficeOpenXml and OfficeOpenXml.Style), written
// for this program: only the members CyriNix calls (ExportExcel.vb, Form1.16.vb). The work is done by
// ClosedXML. Worksheets are indexed from 0 (Worksheets(0) is the first sheet); cells and columns from 1.
// LicenseContext is accepted and ignored.
using System;
using System.Globalization;
using System.IO;
using ClosedXML.Excel;
using OfficeOpenXml.Style;

namespace OfficeOpenXml
{
    public enum LicenseContext { Commercial, NonCommercial }

    public class ExcelPackage : IDisposable
    {
        readonly string path;
        readonly XLWorkbook book;

        public static LicenseContext? LicenseContext { get; set; }

        // Opens the file if it exists, else starts an empty workbook that Save() writes there.
        public ExcelPackage(string path)
        {
            this.path = path;
            book = File.Exists(path) ? new XLWorkbook(new MemoryStream(File.ReadAllBytes(path))) : new XLWorkbook();
            Workbook = new ExcelWorkbook(book);
        }

        public ExcelPackage(FileInfo file) : this(file.FullName) { }

        public ExcelWorkbook Workbook { get; private set; }

        public void Save() { book.SaveAs(path); }

        public void Dispose() { book.Dispose(); }
    }

    public class ExcelWorkbook
    {
        internal ExcelWorkbook(XLWorkbook book) { Worksheets = new ExcelWorksheets(book); }

        public ExcelWorksheets Worksheets { get; private set; }
    }

    public class ExcelWorksheets
    {
        readonly XLWorkbook book;

        internal ExcelWorksheets(XLWorkbook book) { this.book = book; }

        public ExcelWorksheet Add(string name) { return new ExcelWorksheet(book.Worksheets.Add(name)); }

        public ExcelWorksheet this[int index] { get { return new ExcelWorksheet(book.Worksheet(index + 1)); } }
    }

    public class ExcelWorksheet
    {
        readonly IXLWorksheet sheet;

        internal ExcelWorksheet(IXLWorksheet sheet)
        {
            this.sheet = sheet;
            Cells = new ExcelCells(sheet);
        }

        public ExcelCells Cells { get; private set; }

        public ExcelColumn Column(int col) { return new ExcelColumn(sheet.Column(col)); }

        // The range from the first to the last cell with a value; null on an empty sheet.
        public ExcelAddressBase Dimension
        {
            get
            {
                IXLRange used = sheet.RangeUsed();
                return used == null ? null : new ExcelAddressBase(used.RowCount(), used.ColumnCount());
            }
        }
    }

    public class ExcelCells
    {
        readonly IXLWorksheet sheet;

        internal ExcelCells(IXLWorksheet sheet) { this.sheet = sheet; }

        public ExcelRange this[int row, int col] { get { return new ExcelRange(sheet.Cell(row, col)); } }
    }

    public class ExcelAddressBase
    {
        internal ExcelAddressBase(int rows, int columns) { Rows = rows; Columns = columns; }

        public int Rows { get; private set; }
        public int Columns { get; private set; }
    }

    public class ExcelColumn
    {
        readonly IXLColumn column;

        internal ExcelColumn(IXLColumn column) { this.column = column; }

        public double Width { get { return column.Width; } set { column.Width = value; } }

        public ExcelStyle Style { get { return new ExcelStyle(column.Style); } }
    }

    // One cell.
    public class ExcelRange
    {
        readonly IXLCell cell;

        internal ExcelRange(IXLCell cell) { this.cell = cell; }

        // null for an empty cell; otherwise string, double, bool, DateTime or TimeSpan.
        public object Value
        {
            get
            {
                XLCellValue v = cell.Value;
                switch (v.Type)
                {
                    case XLDataType.Blank: return null;
                    case XLDataType.Boolean: return v.GetBoolean();
                    case XLDataType.Number: return v.GetNumber();
                    // Dates come back as DateTime here, whereas EPPlus gives a date cell read from
                    // a file as its double serial number.
                    case XLDataType.DateTime: return v.GetDateTime();
                    case XLDataType.TimeSpan: return v.GetTimeSpan();
                    // Error cells come back as text here, whereas EPPlus gives an ExcelErrorValue
                    // object.
                    default: return v.ToString(CultureInfo.CurrentCulture);
                }
            }
            set { cell.Value = XLCellValue.FromObject(value, CultureInfo.CurrentCulture); }
        }

        public T GetValue<T>()
        {
            object v = Value;
            if (v == null) return default(T);
            if (v is T) return (T)v;
            if (typeof(T) == typeof(string)) return (T)(object)Convert.ToString(v, CultureInfo.CurrentCulture);
            return (T)Convert.ChangeType(v, typeof(T), CultureInfo.CurrentCulture);
        }

        public ExcelStyle Style { get { return new ExcelStyle(cell.Style); } }
    }
}

namespace OfficeOpenXml.Style
{
    /// <summary>
    /// This stub has only four values, whereas EPPlus also has CenterContinuous, Distributed, Fill
    /// and Justify, so reading a loaded cell aligned in one of those ways makes the getter's
    /// Enum.Parse throw.
    /// </summary>
    public enum ExcelHorizontalAlignment { General, Left, Center, Right }

    public class ExcelStyle
    {
        readonly IXLStyle style;

        internal ExcelStyle(IXLStyle style) { this.style = style; }

        public ExcelFont Font { get { return new ExcelFont(style.Font); } }

        public ExcelNumberFormat Numberformat { get { return new ExcelNumberFormat(style.NumberFormat); } }

        public ExcelHorizontalAlignment HorizontalAlignment
        {
            get { return (ExcelHorizontalAlignment)Enum.Parse(typeof(ExcelHorizontalAlignment), style.Alignment.Horizontal.ToString()); }
            set { style.Alignment.Horizontal = (XLAlignmentHorizontalValues)Enum.Parse(typeof(XLAlignmentHorizontalValues), value.ToString()); }
        }
    }

    public class ExcelFont
    {
        readonly IXLFont font;

        internal ExcelFont(IXLFont font) { this.font = font; }

        public bool Bold { get { return font.Bold; } set { font.Bold = value; } }
    }

    public class ExcelNumberFormat
    {
        readonly IXLNumberFormat format;

        internal ExcelNumberFormat(IXLNumberFormat format) { this.format = format; }

        public string Format { get { return format.Format; } set { format.Format = value; } }
    }
}
