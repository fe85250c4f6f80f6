// Stand-in for Microsoft.Office.Interop.Excel.Range: a block of cells of one NPOI sheet. Values are
// stored as Excel stores what is put in through automation: numbers, dates and booleans as such; a
// string as text in a cell formatted "@" and otherwise as a number when it reads as one.
using System;
using System.Collections;
using System.Globalization;
using NPOI.SS.UserModel;
using NPOI.SS.Util;

namespace Microsoft.Office.Interop.Excel
{
    public class Range
    {
        private readonly Worksheet _sheet;
        private readonly int _firstRow;
        private readonly int _firstColumn;
        private readonly int _lastRow;
        private readonly int _lastColumn;

        internal Range(Worksheet sheet, int firstRow, int firstColumn, int lastRow, int lastColumn)
        {
            _sheet = sheet;
            _firstRow = firstRow;
            _firstColumn = firstColumn;
            _lastRow = lastRow;
            _lastColumn = lastColumn;
        }

        // Cells(row, column), counted from 1 at the range's top left; the column may be given by its letters ("AG").
        public object this[object RowIndex, object ColumnIndex]
        {
            // Only a setter is given, so reading Cells(row, column) back as a Range, as Excel
            // allows, is not possible here.
            set
            {
                Put(GetCell(_firstRow + Convert.ToInt32(RowIndex) - 1, _firstColumn + ColumnOf(ColumnIndex)), value);
            }
        }

        // One value goes into every cell; a one-dimensional array fills each row from the left, and the
        // cells it does not reach get #N/A, as in Excel.
        public object Value2
        {
            set
            {
                // A two-dimensional array, which Excel spreads over rows and columns, is not laid
                // out here, because GetValue with one index throws for it.
                Array values = value as Array;
                for (int row = _firstRow; row <= _lastRow; row++)
                {
                    for (int column = _firstColumn; column <= _lastColumn; column++)
                    {
                        ICell cell = GetCell(row, column);
                        if (values == null)
                        {
                            Put(cell, value);
                        }
                        else if (column - _firstColumn < values.Length)
                        {
                            Put(cell, values.GetValue(values.GetLowerBound(0) + column - _firstColumn));
                        }
                        else
                        {
                            cell.SetCellErrorValue(FormulaError.NA.Code);
                        }
                    }
                }
            }
        }

        public object NumberFormat
        {
            set
            {
                string format = value.ToString();
                short index = _sheet.Parent.Book.CreateDataFormat().GetFormat(format);
                Restyle("format " + format, style => style.DataFormat = index);
            }
        }

        // xlVAlignCenter, the one alignment the program sets.
        public object VerticalAlignment
        {
            // The value given is never read, so every value centres the cells, where Excel applies
            // the alignment passed.
            set { Restyle("valign center", style => style.VerticalAlignment = NPOI.SS.UserModel.VerticalAlignment.Center); }
        }

        public Borders Borders
        {
            get { return new Borders(this); }
        }

        // Lines are xlContinuous, xlThin, in the automatic colour: the one kind the program draws.
        public object BorderAround(object LineStyle, XlBorderWeight Weight, XlColorIndex ColorIndex)
        {
            // LineStyle, Weight and ColorIndex are ignored, so any style, weight or colour gives
            // this thin automatic line, where Excel draws what is asked for.
            BorderStyle line = BorderStyle.Thin;
            for (int column = _firstColumn; column <= _lastColumn; column++)
            {
                SetBorder(_firstRow, column, "top", line);
                SetBorder(_lastRow, column, "bottom", line);
            }
            for (int row = _firstRow; row <= _lastRow; row++)
            {
                SetBorder(row, _firstColumn, "left", line);
                SetBorder(row, _lastColumn, "right", line);
            }
            return true;
        }

        // The lines between the cells of the range (Borders(xlInsideHorizontal/xlInsideVertical).LineStyle).
        internal void SetInside(XlBordersIndex index, object lineStyle)
        {
            // The lineStyle argument is ignored, so any style set through Border.LineStyle comes
            // out as a thin line, where Excel uses the style given.
            BorderStyle line = BorderStyle.Thin;
            for (int row = _firstRow; row <= _lastRow; row++)
            {
                for (int column = _firstColumn; column <= _lastColumn; column++)
                {
                    if (index == XlBordersIndex.xlInsideHorizontal)
                    {
                        if (row > _firstRow) SetBorder(row, column, "top", line);
                        if (row < _lastRow) SetBorder(row, column, "bottom", line);
                    }
                    else
                    {
                        if (column > _firstColumn) SetBorder(row, column, "left", line);
                        if (column < _lastColumn) SetBorder(row, column, "right", line);
                    }
                }
            }
        }

        private void SetBorder(int row, int column, string side, BorderStyle line)
        {
            short automatic = IndexedColors.Automatic.Index;
            Action<ICellStyle> apply;
            switch (side)
            {
                case "top": apply = style => { style.BorderTop = line; style.TopBorderColor = automatic; }; break;
                case "bottom": apply = style => { style.BorderBottom = line; style.BottomBorderColor = automatic; }; break;
                case "left": apply = style => { style.BorderLeft = line; style.LeftBorderColor = automatic; }; break;
                default: apply = style => { style.BorderRight = line; style.RightBorderColor = automatic; }; break;
            }
            ICell cell = GetCell(row, column);
            cell.CellStyle = _sheet.Parent.Derive(cell.CellStyle, "border " + side + " " + line, apply);
        }

        // A change of format over the range. Over whole columns it goes to the columns' own format (which
        // cells made later take) and to the cells there are; otherwise to every cell of the range.
        private void Restyle(string change, Action<ICellStyle> apply)
        {
            Workbook workbook = _sheet.Parent;
            ISheet sheet = _sheet.Sheet;
            if (_firstRow == 0 && _lastRow == Worksheet.LastRow)
            {
                for (int column = _firstColumn; column <= _lastColumn; column++)
                {
                    ICellStyle current = sheet.GetColumnStyle(column) ?? workbook.Book.GetCellStyleAt(0x0F);
                    double width = sheet.GetColumnWidth(column);
                    sheet.SetDefaultColumnStyle(column, workbook.Derive(current, change, apply));
                    sheet.SetColumnWidth(column, width);
                }
                IEnumerator rows = sheet.GetRowEnumerator();
                while (rows.MoveNext())
                {
                    foreach (ICell cell in ((IRow)rows.Current).Cells)
                    {
                        if (cell.ColumnIndex >= _firstColumn && cell.ColumnIndex <= _lastColumn)
                        {
                            cell.CellStyle = workbook.Derive(cell.CellStyle, change, apply);
                        }
                    }
                }
            }
            else
            {
                for (int row = _firstRow; row <= _lastRow; row++)
                {
                    for (int column = _firstColumn; column <= _lastColumn; column++)
                    {
                        ICell cell = GetCell(row, column);
                        cell.CellStyle = workbook.Derive(cell.CellStyle, change, apply);
                    }
                }
            }
        }

        private ICell GetCell(int rowIndex, int columnIndex)
        {
            ISheet sheet = _sheet.Sheet;
            IRow row = sheet.GetRow(rowIndex) ?? sheet.CreateRow(rowIndex);
            ICell cell = row.GetCell(columnIndex);
            if (cell == null)
            {
                cell = row.CreateCell(columnIndex);
                ICellStyle columnStyle = sheet.GetColumnStyle(columnIndex);
                if (columnStyle != null)
                {
                    cell.CellStyle = columnStyle;
                }
            }
            return cell;
        }

        private static int ColumnOf(object column)
        {
            string letters = column as string;
            return letters != null ? CellReference.ConvertColStringToIndex(letters) : Convert.ToInt32(column) - 1;
        }

        private static void Put(ICell cell, object value)
        {
            if (value == null || value is DBNull)
            {
                cell.SetBlank();
            }
            else if (value is string)
            {
                string text = (string)value;
                double number;
                if (text.Length == 0)
                {
                    cell.SetBlank();
                }
                else if (cell.CellStyle.GetDataFormatString() != "@" &&
                         double.TryParse(text, NumberStyles.Float | NumberStyles.AllowThousands, CultureInfo.CurrentCulture, out number))
                {
                    cell.SetCellValue(number);
                }
                else
                {
                    cell.SetCellValue(text);
                }
            }
            else if (value is bool)
            {
                cell.SetCellValue((bool)value);
            }
            else if (value is DateTime)
            {
                cell.SetCellValue((DateTime)value);
            }
            else if (value is IConvertible && !(value is char))
            {
                cell.SetCellValue(Convert.ToDouble(value));
            }
            else
            {
                Put(cell, value.ToString());
            }
        }
    }
}
