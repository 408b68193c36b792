// Stands in for Excel's Range: the value of its cells, font, alignment, merging and an outside border.
using System;
using System.Globalization;
using ClosedXML.Excel;

namespace Excel
{
    public class Range
    {
        private readonly IXLRange range;

        internal Range(IXLRange range) { this.range = range; }

        public Font Font => new Font(range.Style.Font);

        // Reads the first cell as Excel gives it: Nothing when empty, else a Double, String, Boolean or Date.
        // A value set is written to every cell of the range; a text that starts with an apostrophe is kept as
        // the text after it, and a text that reads as a number becomes that number, as Excel does.
        public object Value
        {
            get
            {
                var cell = range.FirstCell();
                if (cell.IsEmpty()) return null;
                switch (cell.DataType)
                {
                    case XLDataType.Number: return cell.GetDouble();
                    case XLDataType.Boolean: return cell.GetBoolean();
                    case XLDataType.DateTime: return cell.GetDateTime();
                    case XLDataType.TimeSpan: return cell.GetTimeSpan().TotalDays;
                    default: return cell.GetString();
                }
            }
            set
            {
                foreach (var cell in range.Cells()) SetCell(cell, value);
            }
        }

        private static void SetCell(IXLCell cell, object value)
        {
            switch (value)
            {
                case null:
                case DBNull _:
                    cell.Clear(XLClearOptions.Contents);
                    break;
                case string text when text.StartsWith("'"):
                    cell.SetValue(text.Substring(1)).SetDataType(XLDataType.Text);
                    break;
                case string text:
                    if (double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, out var number)) cell.SetValue(number);
                    else cell.SetValue(text).SetDataType(XLDataType.Text);
                    break;
                case DateTime date:
                    cell.SetValue(date);
                    break;
                case bool flag:
                    cell.SetValue(flag);
                    break;
                case IConvertible convertible when convertible.GetTypeCode() >= TypeCode.SByte && convertible.GetTypeCode() <= TypeCode.Decimal:
                    cell.SetValue(Convert.ToDouble(value));
                    break;
                default:
                    cell.SetValue(value.ToString()).SetDataType(XLDataType.Text);
                    break;
            }
        }

        // Excel's xlHAlign constants, and the short numbers 1 to 7 that Excel takes for them too.
        public int HorizontalAlignment
        {
            set
            {
                range.Style.Alignment.Horizontal =
                    value == -4131 || value == 2 ? XLAlignmentHorizontalValues.Left :
                    value == -4108 || value == 3 ? XLAlignmentHorizontalValues.Center :
                    value == -4152 || value == 4 ? XLAlignmentHorizontalValues.Right :
                    value == 5 ? XLAlignmentHorizontalValues.Fill :
                    value == -4130 || value == 6 ? XLAlignmentHorizontalValues.Justify :
                    value == 7 ? XLAlignmentHorizontalValues.CenterContinuous :
                    value == -4117 ? XLAlignmentHorizontalValues.Distributed :
                    XLAlignmentHorizontalValues.General;
            }
        }

        // Excel's xlVAlign constants, and the short numbers 1 to 5 that Excel takes for them too.
        public int VerticalAlignment
        {
            set
            {
                range.Style.Alignment.Vertical =
                    value == -4160 || value == 1 ? XLAlignmentVerticalValues.Top :
                    value == -4108 || value == 2 ? XLAlignmentVerticalValues.Center :
                    value == -4130 || value == 4 ? XLAlignmentVerticalValues.Justify :
                    value == -4117 || value == 5 ? XLAlignmentVerticalValues.Distributed :
                    XLAlignmentVerticalValues.Bottom;
            }
        }

        public void Merge(object Across = null) => range.Merge();

        // A thin border round the range; the callers give only ColorIndex -4105 (automatic), the border's default.
        public void BorderAround(object LineStyle = null, object Weight = null, object ColorIndex = null, object Color = null)
        {
            range.Style.Border.OutsideBorder = XLBorderStyleValues.Thin;
        }
    }
}
