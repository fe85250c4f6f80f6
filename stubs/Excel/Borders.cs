// Stand-in for Microsoft.Office.Interop.Excel.Borders and Border: Range.Borders(index).LineStyle = style.
namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Setting LineStyle always draws thin lines, whatever style is given, unlike Excel.
    /// </summary>
    public class Borders
    {
        private readonly Range _range;

        internal Borders(Range range)
        {
            _range = range;
        }

        public Border this[XlBordersIndex Index]
        {
            get { return new Border(_range, Index); }
        }
    }

    public class Border
    {
        private readonly Range _range;
        private readonly XlBordersIndex _index;

        internal Border(Range range, XlBordersIndex index)
        {
            _range = range;
            _index = index;
        }

        public object LineStyle
        {
            set { _range.SetInside(_index, value); }
        }
    }
}
