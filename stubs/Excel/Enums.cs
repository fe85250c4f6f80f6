// Stand-in for the Excel enumerations of Microsoft.Office.Interop.Excel that the program names, with only the
// constants it uses (values as Excel has them).
namespace Microsoft.Office.Interop.Excel
{
    public enum XlBordersIndex
    {
        xlInsideVertical = 11,
        xlInsideHorizontal = 12
    }

    public enum XlLineStyle
    {
        xlContinuous = 1
    }

    public enum XlBorderWeight
    {
        xlThin = 2
    }

    public enum XlColorIndex
    {
        xlColorIndexAutomatic = -4105
    }

    public enum XlVAlign
    {
        xlVAlignCenter = -4108
    }

    public enum XlWBATemplate
    {
        xlWBATWorksheet = -4167
    }
}
