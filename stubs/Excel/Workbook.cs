// Stand-in for Microsoft.Office.Interop.Excel.Workbook: one NPOI HSSF workbook (.xls).
using System;
using System.Collections.Generic;
using System.IO;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;

namespace Microsoft.Office.Interop.Excel
{
    public class Workbook
    {
        private readonly Workbooks _owner;
        private readonly Dictionary<string, ICellStyle> _styles = new Dictionary<string, ICellStyle>();
        internal readonly HSSFWorkbook Book;
        internal readonly string Name;
        private readonly Sheets _worksheets;

        internal Workbook(Workbooks owner, HSSFWorkbook book, string name)
        {
            _owner = owner;
            Book = book;
            Name = name;
            _worksheets = new Sheets(this);
        }

        public Sheets Worksheets
        {
            get { return _worksheets; }
        }

        // Unsaved changes are dropped, as when the user closes Excel's window without saving.
        public void Close()
        {
            _owner.Remove(this);
        }

        // The stand-in has no Save, so SaveChanges (false wherever the program passes it) changes nothing.
        public void Close(bool SaveChanges)
        {
            Close();
        }

        // What Excel shows the user is written to <temporary folder>/<workbook name>(.xls).
        internal void Show()
        {
            string file = Path.Combine(Path.GetTempPath(), Path.HasExtension(Name) ? Name : Name + ".xls");
            using (FileStream stream = new FileStream(file, FileMode.Create, FileAccess.Write))
            {
                Book.Write(stream);
            }
        }

        // A style like the given one with one change; each change of each style is made once, so the
        // workbook stays within the .xls limit on styles.
        internal ICellStyle Derive(ICellStyle from, string change, Action<ICellStyle> apply)
        {
            string key = from.Index + "|" + change;
            ICellStyle style;
            if (!_styles.TryGetValue(key, out style))
            {
                style = Book.CreateCellStyle();
                style.CloneStyleFrom(from);
                apply(style);
                _styles[key] = style;
            }
            return style;
        }
    }
}
