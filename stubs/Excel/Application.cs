// Stand-in for Microsoft.Office.Interop.Excel.Application, Excel's automation object. There is no Excel
// here: its workbooks live in NPOI (HSSF). Excel shows its workbooks to the user when it is made
// visible and leaves saving to the user; the stand-in, with no screen of its own, writes each open
// workbook to a file of the workbook's name in the temporary folder instead (see Workbook.Show), so
// what the program put into it can be read.
namespace Microsoft.Office.Interop.Excel
{
    public class Application
    {
        private readonly Workbooks _workbooks;
        private bool _visible;

        public Application()
        {
            _workbooks = new Workbooks();
            DisplayAlerts = true;
        }

        public Workbooks Workbooks
        {
            get { return _workbooks; }
        }

        // Excel asks the user before deleting a sheet when this is on; the stand-in asks nothing.
        public bool DisplayAlerts { get; set; }

        public bool Visible
        {
            get { return _visible; }
            set
            {
                _visible = value;
                if (value)
                {
                    _workbooks.Show();
                }
            }
        }

        // Excel closes its workbooks, unsaved changes dropped, and ends.
        public void Quit()
        {
            foreach (Workbook workbook in _workbooks)
            {
                workbook.Close();
            }
        }
    }
}
