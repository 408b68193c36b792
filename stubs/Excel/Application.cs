// Stands in for Microsoft Excel's automation object "Excel.Application" (no COM and no Excel here): the members that
// the program calls late bound, keeping what it writes and reads in ClosedXML workbooks. Workbooks are read and
// written as xlsx whatever the file's extension; SaveAs with file format 6 (xlCSV) writes the active sheet as CSV.
using System.Runtime.InteropServices;

namespace Excel
{
    [ComVisible(true)]
    [ProgId("Excel.Application")]
    public class Application
    {
        public Workbooks Workbooks { get; } = new Workbooks();

        // Nothing asks the user here, so whether Excel would show its alerts changes nothing.
        public bool DisplayAlerts { get; set; } = true;

        // Nothing runs outside this process, so there is nothing to end.
        public void Quit() { }
    }
}
