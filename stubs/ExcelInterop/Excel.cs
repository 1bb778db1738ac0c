// Stand-in for Microsoft.Office.Interop.Excel (Excel is a host program that cannot run here): the
// members 020 calls, kept in ClosedXML workbooks. Showing Excel (Visible = True) writes each
// workbook that has no file yet to the temp folder; Quit closes them. The objects are managed, so
// the first Application patches Marshal.ReleaseComObject / FinalReleaseComObject (Lib.Harmony) to
// release them as Excel's wrappers are released (count 0) instead of refusing them.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using ClosedXML.Excel;
using HarmonyLib;

namespace Microsoft.Office.Interop.Excel
{
    public class Application : _Application
    {
        static Application()
        {
            var release = new HarmonyMethod(typeof(Application), nameof(Release));
            var harmony = new Harmony(typeof(Application).FullName);
            harmony.Patch(typeof(Marshal).GetMethod(nameof(Marshal.ReleaseComObject)), release);
            harmony.Patch(typeof(Marshal).GetMethod(nameof(Marshal.FinalReleaseComObject)), release);
        }

        /// <summary>The objects of this assembly have no reference count left to release: 0.</summary>
        private static bool Release(object o, ref int __result)
        {
            if (o == null || o.GetType().Assembly != typeof(Application).Assembly)
                return true;
            __result = 0;
            return false;
        }
    }

    /// <summary>What Application offers; a type cannot hold a member of its own name.</summary>
    public class _Application
    {
        private readonly Workbooks workbooks = new Workbooks();

        public Application Application => (Application)this;

        public Workbooks Workbooks => workbooks;

        public bool Visible
        {
            set
            {
                if (value)
                    workbooks.ShowUnsaved();
            }
        }

        /// <summary>The stand-in asks nothing, so there is no alert to turn off.</summary>
        public bool DisplayAlerts { get; set; }

        public void Quit()
        {
            workbooks.CloseAll();
        }
    }

    public class Workbooks
    {
        private readonly List<Workbook> books = new List<Workbook>();
        private static int created;

        public Workbook Add()
        {
            var book = new Workbook("Libro" + ++created);
            books.Add(book);
            return book;
        }

        internal void ShowUnsaved()
        {
            foreach (var book in books)
                if (book.FullName == null)
                    book.SaveAs(Path.Combine(Path.GetTempPath(), book.Name + ".xlsx"));
        }

        internal void CloseAll()
        {
            foreach (var book in books)
                book.Book.Dispose();
            books.Clear();
        }
    }

    public class Workbook
    {
        internal readonly XLWorkbook Book = new XLWorkbook();

        internal Workbook(string name)
        {
            Name = name;
            Worksheets = new Sheets(this);
            Worksheets.Add();
        }

        internal string Name { get; }

        internal string FullName { get; private set; }

        public Sheets Worksheets { get; }

        public Sheets Sheets => Worksheets;

        internal Worksheet ActiveSheet { get; set; }

        public void SaveAs(string Filename)
        {
            FullName = Path.GetFullPath(Filename);
            Book.SaveAs(FullName);
        }
    }

    public class Sheets
    {
        private readonly Workbook book;
        private int created;

        internal Sheets(Workbook book)
        {
            this.book = book;
        }

        /// <summary>By 1-based position.</summary>
        public object this[object Index] => new Worksheet(book.Book.Worksheet(Convert.ToInt32(Index)));

        /// <summary>A new sheet goes before the active one and becomes active, as in Excel.</summary>
        public object Add()
        {
            string name;
            do
                name = "Hoja" + ++created;
            while (book.Book.Worksheets.Contains(name));
            var position = book.ActiveSheet?.Sheet.Position ?? 1;
            book.ActiveSheet = new Worksheet(book.Book.Worksheets.Add(name, position));
            return book.ActiveSheet;
        }
    }

    public class Worksheet
    {
        internal readonly IXLWorksheet Sheet;

        internal Worksheet(IXLWorksheet sheet)
        {
            Sheet = sheet;
        }

        public string Name
        {
            set => Sheet.Name = value;
        }

        public Range Cells => new Range(Sheet, RangeKind.Cells);

        public Range Rows => new Range(Sheet, RangeKind.Rows);

        public Range Columns => new Range(Sheet, RangeKind.Columns);
    }

    internal enum RangeKind
    {
        Cells,
        Rows,
        Columns
    }

    /// <summary>
    /// All cells of a sheet, its rows, its columns, one row or column, or one cell.
    /// </summary>
    public class Range
    {
        private readonly IXLWorksheet sheet;
        private readonly RangeKind kind;
        private readonly IXLCell cell;
        private readonly IXLRow row;
        private readonly IXLColumn column;

        internal Range(IXLWorksheet sheet, RangeKind kind)
        {
            this.sheet = sheet;
            this.kind = kind;
        }

        private Range(IXLCell cell) { this.cell = cell; }

        private Range(IXLRow row) { this.row = row; }

        private Range(IXLColumn column) { this.column = column; }

        private IXLStyle Style => cell?.Style ?? row?.Style ?? column?.Style ?? sheet.Style;

        /// <summary>
        /// Cells(row, column) is one cell; Rows(n) and Columns(n) are one row or column. Setting it
        /// sets the cell's value, as does Value.
        /// </summary>
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                var index = Convert.ToInt32(RowIndex);
                if (ColumnIndex != null)
                    return new Range(sheet.Cell(index, Convert.ToInt32(ColumnIndex)));
                if (kind == RangeKind.Columns)
                    return new Range(sheet.Column(index));
                return new Range(sheet.Row(index));
            }
            set => ((Range)this[RowIndex, ColumnIndex]).Value = value;
        }

        public object Value
        {
            set
            {
                if (cell != null)
                    cell.Value = XLCellValue.FromObject(value is DBNull ? null : value);
                else
                    throw new NotSupportedException("Value of more than one cell");
            }
        }

        public Font Font => new Font(Style.Font);

        /// <summary>Excel's alignment codes: 1 general, 2 left, 3 center, 4 right, or the xlHAlign values.</summary>
        public object HorizontalAlignment
        {
            set
            {
                switch (Convert.ToInt32(value))
                {
                    case 2: case -4131: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left; break;
                    case 3: case -4108: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center; break;
                    case 4: case -4152: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right; break;
                    case 5: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Fill; break;
                    case 6: case -4130: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Justify; break;
                    case 7: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.CenterContinuous; break;
                    case -4117: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Distributed; break;
                    default: Style.Alignment.Horizontal = XLAlignmentHorizontalValues.General; break;
                }
            }
        }

        /// <summary>Fits the used columns (or rows) of the sheet to their contents.</summary>
        public object AutoFit()
        {
            if (kind == RangeKind.Rows)
                sheet.Rows().AdjustToContents();
            else
                sheet.Columns().AdjustToContents();
            return true;
        }
    }

    public class Font
    {
        private readonly IXLFont font;

        internal Font(IXLFont font)
        {
            this.font = font;
        }

        public object Bold
        {
            set => font.Bold = Convert.ToBoolean(value);
        }
    }
}
