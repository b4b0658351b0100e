// Stand-in for Excel's automation objects (ProgId Excel.Application) that frmExcel drives late-bound: the members it calls, over real .xls/.xlsx files through NPOI.
using System;
using System.Collections;
using System.Globalization;
using System.IO;
using System.Runtime.InteropServices;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;

namespace Excel
{
    [ComVisible(true), ProgId("Excel.Application")]
    public class Application
    {
        public Workbooks Workbooks { get; } = new Workbooks();
        public void Quit() { }
    }

    public class Workbooks
    {
        public Workbook Open(string path) { return new Workbook(WorkbookFactory.Create(new MemoryStream(File.ReadAllBytes(path))), path); }

        // template xlWBATWorksheet (-4167): a workbook of one worksheet, in the Excel 97-2003 format
        public Workbook Add(object template)
        {
            var wb = new HSSFWorkbook();
            wb.CreateSheet("Sheet1");
            return new Workbook(wb, null);
        }
    }

    public class Workbook
    {
        internal readonly IWorkbook Wb;
        string path;
        internal Workbook(IWorkbook wb, string path) { Wb = wb; this.path = path; }

        public Sheets Worksheets { get { return new Sheets(this); } }
        public Worksheet ActiveSheet { get { return new Worksheet(Wb.GetSheetAt(Wb.ActiveSheetIndex)); } }
        public void SaveAs(string path) { this.path = path; Save(); }
        public void Save() { using (var f = File.Create(path)) Wb.Write(f); }
        public void Close(bool saveChanges) { if (saveChanges) Save(); }
    }

    public class Sheets : IEnumerable
    {
        readonly Workbook book;
        internal Sheets(Workbook book) { this.book = book; }

        public Worksheet Item(object index)
        {
            var wb = book.Wb;
            int i = index is string ? wb.GetSheetIndex((string)index) : Convert.ToInt32(index) - 1;
            if (i < 0 || i >= wb.NumberOfSheets) throw new COMException("Invalid index.", unchecked((int)0x8002000B));
            return new Worksheet(wb.GetSheetAt(i));
        }

        // a new sheet before the active one, which it becomes
        public Worksheet Add()
        {
            var wb = book.Wb;
            int n = wb.NumberOfSheets + 1;
            while (wb.GetSheet("Sheet" + n) != null) n++;
            var sheet = wb.CreateSheet("Sheet" + n);
            int at = wb.ActiveSheetIndex;
            wb.SetSheetOrder(sheet.SheetName, at);
            wb.SetActiveSheet(at);
            wb.SetSelectedTab(at);
            return new Worksheet(sheet);
        }

        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < book.Wb.NumberOfSheets; i++) yield return new Worksheet(book.Wb.GetSheetAt(i));
        }
    }

    public class Worksheet
    {
        internal readonly ISheet Sheet;
        internal Worksheet(ISheet sheet) { Sheet = sheet; }

        public string Name
        {
            get { return Sheet.SheetName; }
            set { Sheet.Workbook.SetSheetName(Sheet.Workbook.GetSheetIndex(Sheet), value); }
        }

        public Range Cells
        {
            get { var v = Sheet.Workbook.SpreadsheetVersion; return new Range(Sheet, 0, 0, v.LastRowIndex, v.LastColumnIndex); }
        }

        // from the first to the last cell in use; A1 alone on an empty sheet
        public Range UsedRange
        {
            get
            {
                int r1 = int.MaxValue, c1 = int.MaxValue, r2 = 0, c2 = 0;
                foreach (IRow row in Sheet)
                    if (row.FirstCellNum >= 0)
                    {
                        r1 = Math.Min(r1, row.RowNum); r2 = Math.Max(r2, row.RowNum);
                        c1 = Math.Min(c1, row.FirstCellNum); c2 = Math.Max(c2, row.LastCellNum - 1);
                    }
                return r1 == int.MaxValue ? new Range(Sheet, 0, 0, 0, 0) : new Range(Sheet, r1, c1, r2, c2);
            }
        }
    }

    public class RangeCount
    {
        public int Count { get; }
        internal RangeCount(int n) { Count = n; }
    }

    // A block of cells, rows r1..r2 and columns c1..c2 (0-based, as NPOI counts). Its default member is Cells(row, column), 1-based from its top-left corner.
    public class Range
    {
        readonly ISheet sheet;
        readonly int r1, c1, r2, c2;
        internal Range(ISheet sheet, int r1, int c1, int r2, int c2) { this.sheet = sheet; this.r1 = r1; this.c1 = c1; this.r2 = r2; this.c2 = c2; }

        public RangeCount Rows { get { return new RangeCount(r2 - r1 + 1); } }
        public RangeCount Columns { get { return new RangeCount(c2 - c1 + 1); } }
        public Range Cells { get { return this; } }

        // ws.Cells(r, c) = value assigns the cell's Value
        public object this[int row, int column]
        {
            get { return new Range(sheet, r1 + row - 1, c1 + column - 1, r1 + row - 1, c1 + column - 1); }
            set { ((Range)this[row, column]).Value = value; }
        }

        ICell Cell(bool create)
        {
            var row = sheet.GetRow(r1) ?? (create ? sheet.CreateRow(r1) : null);
            var cell = row?.GetCell(c1);
            if (cell == null && create)
            {
                cell = row.CreateCell(c1);
                var style = sheet.GetColumnStyle(c1);
                if (style != null) cell.CellStyle = style;
            }
            return cell;
        }

        // numbers as Double, texts as String, an empty cell as Nothing
        public object Value
        {
            get
            {
                var cell = Cell(false);
                if (cell == null) return null;
                var type = cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;
                switch (type)
                {
                    case CellType.Numeric: return cell.NumericCellValue;
                    case CellType.String: return cell.StringCellValue;
                    case CellType.Boolean: return cell.BooleanCellValue;
                    default: return null;
                }
            }
            set
            {
                if (value == null || value is DBNull) { Cell(false)?.SetBlank(); return; }
                var cell = Cell(true);
                var s = value as string;
                if (value is bool) cell.SetCellValue((bool)value);
                else if (s != null) cell.SetCellValue(s.StartsWith("'") ? s.Substring(1) : s); // a leading ' only marks the entry as text
                else cell.SetCellValue(Convert.ToDouble(value, CultureInfo.InvariantCulture));
            }
        }

        // the displayed text
        public string Text
        {
            get { var cell = Cell(false); return cell == null ? "" : new DataFormatter(CultureInfo.CurrentCulture).FormatCellValue(cell); }
        }

        public void Clear()
        {
            for (int r = r1; r <= Math.Min(r2, sheet.LastRowNum); r++)
            {
                var row = sheet.GetRow(r);
                if (row == null) continue;
                for (int c = Math.Max(c1, row.FirstCellNum); c <= Math.Min(c2, row.LastCellNum - 1); c++)
                    if (row.GetCell(c) != null) row.RemoveCell(row.GetCell(c));
                if (row.FirstCellNum < 0) sheet.RemoveRow(row);
            }
        }

        // xlLeft -4131, xlCenter -4108, xlRight -4152, xlGeneral 1
        public int HorizontalAlignment
        {
            set
            {
                var style = sheet.Workbook.CreateCellStyle();
                style.Alignment = value == -4131 ? NPOI.SS.UserModel.HorizontalAlignment.Left : value == -4108 ? NPOI.SS.UserModel.HorizontalAlignment.Center
                    : value == -4152 ? NPOI.SS.UserModel.HorizontalAlignment.Right : NPOI.SS.UserModel.HorizontalAlignment.General;
                if (r1 == 0 && r2 == sheet.Workbook.SpreadsheetVersion.LastRowIndex)
                    for (int c = c1; c <= c2; c++) sheet.SetDefaultColumnStyle(c, style);
                for (int r = r1; r <= Math.Min(r2, sheet.LastRowNum); r++)
                    foreach (ICell cell in (IEnumerable)sheet.GetRow(r) ?? new ICell[0])
                        if (cell.ColumnIndex >= c1 && cell.ColumnIndex <= c2) cell.CellStyle = style;
            }
        }
    }
}
