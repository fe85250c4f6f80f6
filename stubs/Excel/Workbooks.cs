// Stand-in for Microsoft.Office.Interop.Excel.Workbooks, the open workbooks of one Excel: Open reads an
// .xls file with NPOI, Add makes a new one of one worksheet named Book1, Book2, ... as Excel does.
using System.Collections;
using System.Collections.Generic;
using System.IO;
using NPOI.HSSF.UserModel;

namespace Microsoft.Office.Interop.Excel
{
    public class Workbooks : IEnumerable
    {
        private readonly List<Workbook> _books = new List<Workbook>();
        private int _added;

        internal Workbooks()
        {
        }

        // The opened file itself is never written (the stand-in has no Save), so ReadOnly changes nothing.
        // The program's paths use '\'; the workbook's name is what follows the last one.
        public Workbook Open(string Filename, bool ReadOnly = false)
        {
            string path = Filename;
            if (Path.DirectorySeparatorChar != '\\')
            {
                path = path.Replace('\\', Path.DirectorySeparatorChar);
            }
            HSSFWorkbook book;
            using (FileStream stream = new FileStream(path, FileMode.Open, FileAccess.Read))
            {
                book = new HSSFWorkbook(stream);
            }
            Workbook workbook = new Workbook(this, book, Path.GetFileName(path));
            _books.Add(workbook);
            return workbook;
        }

        public Workbook Add(XlWBATemplate Template)
        {
            HSSFWorkbook book = new HSSFWorkbook();
            book.CreateSheet("Sheet1");
            _added++;
            Workbook workbook = new Workbook(this, book, "Book" + _added);
            _books.Add(workbook);
            return workbook;
        }

        // Over a copy, so a loop may close the workbooks it walks through.
        public IEnumerator GetEnumerator()
        {
            return _books.ToArray().GetEnumerator();
        }

        internal void Remove(Workbook workbook)
        {
            _books.Remove(workbook);
        }

        internal void Show()
        {
            foreach (Workbook workbook in _books)
            {
                workbook.Show();
            }
        }
    }
}
