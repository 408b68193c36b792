// Stands in for Excel's Workbooks collection: Add and Open, on ClosedXML.
using System.IO;
using ClosedXML.Excel;

namespace Excel
{
    public class Workbooks
    {
        // A new workbook has one sheet, named as the Polish-language Excel that the program is written for names it.
        public Workbook Add(object Template = null)
        {
            var book = new XLWorkbook();
            book.AddWorksheet("Arkusz1");
            return new Workbook(book, null, false);
        }

        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null)
        {
            // The workbook reads its stream again when it is saved, so the stream stays open with it.
            var stream = new MemoryStream(File.ReadAllBytes(Filename));
            return new Workbook(new XLWorkbook(stream), Filename, ReadOnly is bool readOnly && readOnly);
        }
    }
}
