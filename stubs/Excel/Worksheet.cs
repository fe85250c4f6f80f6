// Stand-in for Microsoft.Office.Interop.Excel.Worksheet: one NPOI sheet.
using System.Linq;
using NPOI.SS;
using NPOI.SS.UserModel;
using NPOI.SS.Util;

namespace Microsoft.Office.Interop.Excel
{
    public class Worksheet
    {
        internal static readonly int LastRow = SpreadsheetVersion.EXCEL97.LastRowIndex;
        internal static readonly int LastColumn = SpreadsheetVersion.EXCEL97.LastColumnIndex;

        internal readonly Workbook Parent;
        internal readonly ISheet Sheet;

        internal Worksheet(Workbook parent, ISheet sheet)
        {
            Parent = parent;
            Sheet = sheet;
        }

        // Every cell; Cells(row, column) is one of them.
        public Range Cells
        {
            get { return new Range(this, 0, 0, LastRow, LastColumn); }
        }

        // Every column of the sheet.
        public Range Columns
        {
            get { return new Range(this, 0, 0, LastRow, LastColumn); }
        }

        // Range("A6:Q8"), Range("A10"), Range("A10", "CY10").
        public Range Range(object Cell1, object Cell2 = null)
        {
            // The smallest block holding both, whichever way round the corners are given ("A6:Q5" is A5:Q6).
            CellRangeAddress first = CellRangeAddress.ValueOf(Cell1.ToString());
            CellRangeAddress last = Cell2 == null ? first : CellRangeAddress.ValueOf(Cell2.ToString());
            int[] rows = { first.FirstRow, first.LastRow, last.FirstRow, last.LastRow };
            int[] columns = { first.FirstColumn, first.LastColumn, last.FirstColumn, last.LastColumn };
            return new Range(this, rows.Min(), columns.Min(), rows.Max(), columns.Max());
        }

        public void Delete()
        {
            Parent.Book.RemoveSheetAt(Parent.Book.GetSheetIndex(Sheet));
        }
    }
}
