// Stand-in for Microsoft.Office.Interop.Excel.Sheets (Workbook.Worksheets): Worksheets(n) is the n-th
// sheet, counted from 1.
using System;
using System.Collections.Generic;
using NPOI.SS.UserModel;

namespace Microsoft.Office.Interop.Excel
{
    public class Sheets
    {
        private readonly Workbook _workbook;
        private readonly Dictionary<ISheet, Worksheet> _sheets = new Dictionary<ISheet, Worksheet>();

        internal Sheets(Workbook workbook)
        {
            _workbook = workbook;
        }

        public object this[object Index]
        {
            get
            {
                // A sheet name as Index fails here, since Convert.ToInt32 takes only numbers;
                // Excel's Sheets also accepts a sheet's name.
                ISheet sheet = _workbook.Book.GetSheetAt(Convert.ToInt32(Index) - 1);
                Worksheet worksheet;
                if (!_sheets.TryGetValue(sheet, out worksheet))
                {
                    worksheet = new Worksheet(_workbook, sheet);
                    _sheets[sheet] = worksheet;
                }
                return worksheet;
            }
        }
    }
}
