// Stands in for Excel's Workbook: its sheets by number or name, Save, SaveAs (xlsx, or CSV for format 6) and Close.
using System;
using System.IO;
using System.Linq;
using System.Text;
using ClosedXML.Excel;

namespace Excel
{
    public class Workbook
    {
        private const int xlCSV = 6;
        private readonly XLWorkbook book;
        private string fullName;
        private bool readOnly;
        private bool asCsv;

        internal Workbook(XLWorkbook book, string fullName, bool readOnly)
        {
            this.book = book;
            this.fullName = fullName;
            this.readOnly = readOnly;
            Saved = true;
        }

        public bool Saved { get; set; }

        // Index is a 1-based sheet number or a sheet name; a missing sheet throws, as in Excel.
        public Worksheet Worksheets(object Index)
        {
            return new Worksheet(Index is string name ? book.Worksheet(name) : book.Worksheet(Convert.ToInt32(Index)));
        }

        public void Save()
        {
            if (fullName == null || readOnly) throw new IOException("The workbook has no file it may be saved to; use SaveAs.");
            if (asCsv) WriteCsv();
            else
            {
                // ClosedXML reads a saved workbook's stream again at its next save, so that stream stays open.
                var stream = new MemoryStream();
                book.SaveAs(stream);
                File.WriteAllBytes(fullName, stream.ToArray());
            }
            Saved = true;
        }

        public void SaveAs(string Filename, object FileFormat = null)
        {
            fullName = Filename;
            readOnly = false;
            asCsv = FileFormat != null && !(FileFormat is System.Reflection.Missing) && Convert.ToInt32(FileFormat) == xlCSV;
            Save();
        }

        public void Close(object SaveChanges = null)
        {
            if (SaveChanges is bool save && save) Save();
            book.Dispose();
        }

        // Writes the first sheet's used cells as their shown text, a field quoted where it holds a comma, quote or
        // line break.
        private void WriteCsv()
        {
            var text = new StringBuilder();
            var used = book.Worksheet(1).RangeUsed();
            if (used != null)
                foreach (var row in used.Rows())
                    text.Append(string.Join(",", row.Cells().Select(cell => Quote(cell.GetFormattedString())))).Append("\r\n");
            File.WriteAllText(fullName, text.ToString());
        }

        private static string Quote(string field)
        {
            return field.IndexOfAny(new[] { ',', '"', '\r', '\n' }) < 0 ? field : "\"" + field.Replace("\"", "\"\"") + "\"";
        }
    }
}
