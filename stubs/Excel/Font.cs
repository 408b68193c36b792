// Stands in for Excel's Font of a range: Bold and Size.
using ClosedXML.Excel;

namespace Excel
{
    public class Font
    {
        private readonly IXLFont font;

        internal Font(IXLFont font) { this.font = font; }

        public bool Bold
        {
            get => font.Bold;
            set => font.Bold = value;
        }

        public double Size
        {
            get => font.FontSize;
            set => font.FontSize = value;
        }
    }
}
