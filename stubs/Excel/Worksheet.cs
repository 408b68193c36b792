// Stands in for Excel's Worksheet: its name and its ranges by address.
using ClosedXML.Excel;

namespace Excel
{
    public class Worksheet
    {
        private readonly IXLWorksheet sheet;

        internal Worksheet(IXLWorksheet sheet) { this.sheet = sheet; }

        public string Name
        {
            get => sheet.Name;
            set => sheet.Name = value;
        }

        // Cell1 is an address such as "B5" or "A13:A15"; Cell2, when given, is the range's other corner.
        public Range Range(object Cell1, object Cell2 = null)
        {
            var address = Cell2 == null || Cell2 is System.Reflection.Missing ? Cell1.ToString() : Cell1 + ":" + Cell2;
            return new Range(sheet.Range(address));
        }
    }
}
