// Stands in for DevExpress XtraReports: XtraReport, its bands, ReportPrintTool, and the layout files
// (SaveLayout/LoadLayout). A report holds its bands and controls, binds DataSource/DataMember and
// the controls' expression bindings row by row, and CreateDocument makes its pages as text; the
// previews show that text, printing goes to the print dialog, exports write it to the named file.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;
using DevExpress.Drawing;
using DevExpress.Utils;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports
{
    public enum ScriptLanguage { CSharp, VisualBasic, JScript }
}

namespace DevExpress.XtraReports.UI
{
    public enum BandKind { TopMargin, ReportHeader, PageHeader, GroupHeader, Detail, DetailReport, GroupFooter, ReportFooter, PageFooter, BottomMargin, SubBand }

    public class Band : XRControl
    {
        public Band() { HeightF = 100; }
        public virtual BandKind BandKind => BandKind.Detail;
        public override float HeightF { get => base.HeightF; set => base.HeightF = value; }
        public bool RepeatEveryPage { get; set; }
        public bool PrintAtBottom { get; set; }
        public bool FillEmptySpace { get; set; }
        public int Level { get; set; }
        public HierarchyPrintOptions HierarchyPrintOptions { get; } = new HierarchyPrintOptions();
        public SubBandCollection SubBands { get; } = new SubBandCollection();
        internal IEnumerable<string> RenderBand(ReportContext ctx)
        {
            if (!Prepare(ctx)) return new string[0];
            var lines = ReportLayout.RenderChildren(this, ctx).ToList();
            foreach (var sb in SubBands) lines.AddRange(sb.RenderBand(ctx));
            return lines;
        }
    }

    public class SubBandCollection : List<SubBand>
    {
        public void AddRange(SubBand[] items) => base.AddRange(items);
    }

    public class DetailBand : Band { public override BandKind BandKind => BandKind.Detail; }
    public class TopMarginBand : Band { public override BandKind BandKind => BandKind.TopMargin; }
    public class BottomMarginBand : Band { public override BandKind BandKind => BandKind.BottomMargin; }
    public class ReportHeaderBand : Band { public override BandKind BandKind => BandKind.ReportHeader; }
    public class ReportFooterBand : Band { public override BandKind BandKind => BandKind.ReportFooter; }
    public class PageHeaderBand : Band { public override BandKind BandKind => BandKind.PageHeader; }
    public class PageFooterBand : Band { public override BandKind BandKind => BandKind.PageFooter; }
    public class GroupHeaderBand : Band { public override BandKind BandKind => BandKind.GroupHeader; }
    public class GroupFooterBand : Band { public override BandKind BandKind => BandKind.GroupFooter; }
    public class SubBand : Band { public override BandKind BandKind => BandKind.SubBand; }

    public class BandCollection : XRControlCollection
    {
        internal BandCollection(XRControl owner) : base(owner) { }
        public new Band this[int index] => (Band)items[index];
        public new Band this[string name] => (Band)items.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        public Band this[BandKind kind] => items.OfType<Band>().FirstOrDefault(b => b.BandKind == kind);
        public void AddRange(Band[] bands) { foreach (var b in bands) Add(b); }
    }

    /// <summary>A report or detail report: bands that print once, per row, and around the rows.</summary>
    public class XtraReportBase : Band
    {
        public BandCollection Bands => (BandCollection)Controls;
        internal override XRControlCollection CreateControls() => new BandCollection(this);
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public override BandKind BandKind => BandKind.DetailReport;

        /// <summary>The rows this report prints its detail for; one empty row without data.</summary>
        internal IList Rows(ReportContext ctx)
        {
            if (DataSource != null) return ComponentText.AsList(DataSource, DataMember);
            if (!string.IsNullOrEmpty(DataMember) && ctx.Row != null)
            {
                object nested = ReportExpression.Field(ctx.Row, DataMember);
                if (nested is System.Data.DataRowView drv && drv.DataView.Table.DataSet != null && drv.DataView.Table.DataSet.Relations.Contains(DataMember))
                    return drv.CreateChildView(DataMember);
                if (nested != null) return ComponentText.AsList(nested, null);
                return new object[0];
            }
            return new object[] { ctx.Row };
        }

        internal IEnumerable<string> RenderBody(ReportContext ctx)
        {
            var lines = new List<string>();
            IEnumerable<Band> Kind(BandKind k) => Bands.items.OfType<Band>().Where(b => b.BandKind == k && !(b is XtraReportBase && k != BandKind.DetailReport));
            foreach (var b in Kind(BandKind.ReportHeader)) lines.AddRange(b.RenderBand(ctx));
            if (ctx.Depth > 0) foreach (var b in Kind(BandKind.PageHeader)) lines.AddRange(b.RenderBand(ctx));
            // Group headers print once, highest Level first, before all rows, and group footers
            // once after them. This stub never splits rows into groups, unlike DevExpress, which
            // repeats a group's header and footer for each group of rows that share its group
            // fields.
            foreach (var b in Kind(BandKind.GroupHeader).OrderByDescending(b => b.Level)) lines.AddRange(b.RenderBand(ctx));
            var rows = Rows(ctx);
            int index = 0;
            foreach (var row in rows)
            {
                var rowCtx = ctx.WithRow(row, index++, rows.Count);
                foreach (var b in Kind(BandKind.Detail)) lines.AddRange(b.RenderBand(rowCtx));
                foreach (var d in Bands.items.OfType<DetailReportBand>().OrderBy(d => d.Level))
                    if (d.Visible) lines.AddRange(d.RenderBody(rowCtx.Child(d)));
            }
            foreach (var b in Kind(BandKind.GroupFooter).OrderBy(b => b.Level)) lines.AddRange(b.RenderBand(ctx));
            foreach (var b in Kind(BandKind.ReportFooter)) lines.AddRange(b.RenderBand(ctx));
            if (ctx.Depth > 0) foreach (var b in Kind(BandKind.PageFooter)) lines.AddRange(b.RenderBand(ctx));
            return lines;
        }
    }

    public class DetailReportBand : XtraReportBase { }

    public class ExportOptions
    {
        public HtmlExportOptions Html { get; } = new HtmlExportOptions();
        public NativeFormatOptions NativeFormat { get; } = new NativeFormatOptions();
    }
    public class HtmlExportOptions { public bool EmbedImagesInHTML { get; set; } public string Title { get; set; } }
    public class NativeFormatOptions { public bool ShowOptionsBeforeSave { get; set; } }
    public class XRDesignerOptions { public bool ShowExportWarnings { get; set; } = true; }

    /// <summary>The report: a page layout, bands and controls, printed as text pages.</summary>
    public class XtraReport : XtraReportBase
    {
        PrintingSystemBase printingSystem;
        public XtraReport() { }
        public string Version { get; set; }
        public string DisplayName { get; set; }
        public DevExpress.Drawing.Printing.DXPaperKind PaperKind { get; set; } = DevExpress.Drawing.Printing.DXPaperKind.A4;
        public string PaperName { get; set; }
        public int PageWidth { get; set; } = 850;
        public int PageHeight { get; set; } = 1100;
        public DXMargins Margins { get; set; } = new DXMargins(100, 100, 100, 100);
        public bool Landscape { get; set; }
        public ReportUnit ReportUnit { get; set; }
        public float SnapGridSize { get; set; }
        public DevExpress.XtraReports.ScriptLanguage ScriptLanguage { get; set; }
        /// <summary>
        /// The script text is only stored and never run, unlike DevExpress, which runs report
        /// scripts while it builds the document.
        /// </summary>
        public string ScriptsSource { get; set; }
        public bool ShowPreviewMarginLines { get; set; } = true;
        public bool ShowPrintMarginsWarning { get; set; } = true;
        public VerticalContentSplitting VerticalContentSplitting { get; set; }
        public HorizontalContentSplitting HorizontalContentSplitting { get; set; }
        public XRWatermarkCollection Watermarks { get; } = new XRWatermarkCollection();
        public XRWatermark Watermark { get; } = new XRWatermark();
        public XRControlStyleSheet StyleSheet { get; } = new XRControlStyleSheet();
        public ExportOptions ExportOptions { get; } = new ExportOptions();
        public XRDesignerOptions DesignerOptions { get; } = new XRDesignerOptions();
        public PrintingSystemBase PrintingSystem => printingSystem ?? (printingSystem = new PrintingSystem());
        /// <summary>
        /// Each page here is a plain string of text, unlike DevExpress, whose Pages collection
        /// holds Page objects.
        /// </summary>
        public PageList Pages => new PageList(PrintingSystem.Document.PageTexts);
        internal string Title => string.IsNullOrEmpty(DisplayName) ? (Name ?? GetType().Name) : DisplayName;

        /// <summary>Builds the text pages: margins, page header and footer on each page, the body between.</summary>
        public void CreateDocument()
        {
            var ctx = new ReportContext(this);
            var body = RenderBody(ctx).ToList();
            List<string> Band(BandKind k) => Bands.items.OfType<Band>().Where(b => b.BandKind == k && !(b is XtraReportBase)).SelectMany(b => b.RenderBand(ctx)).ToList();
            var top = Band(BandKind.TopMargin); var header = Band(BandKind.PageHeader);
            var footer = Band(BandKind.PageFooter); var bottom = Band(BandKind.BottomMargin);
            // Pages are cut by counting text lines: 62 for portrait or 42 for landscape, minus the
            // margin, page header and page footer lines, with a floor of 10. For example, portrait
            // with 2+3+1+2 such lines leaves 54 body lines per page. DevExpress instead lays bands
            // out by their measured heights.
            int room = Math.Max(10, (Landscape ? 42 : 62) - top.Count - header.Count - footer.Count - bottom.Count);
            var chunks = new List<List<string>> { new List<string>() };
            foreach (var line in body)
            {
                if (line == ReportContext.PageBreakMark) { if (chunks.Last().Count > 0) chunks.Add(new List<string>()); continue; }
                if (chunks.Last().Count >= room) chunks.Add(new List<string>());
                chunks.Last().Add(line);
            }
            var pages = PrintingSystem.Document.PageTexts;
            pages.Clear();
            PrintingSystem.Title = Title;
            for (int i = 0; i < chunks.Count; i++)
            {
                var page = top.Concat(header).Concat(chunks[i]).Concat(footer).Concat(bottom);
                var wm = new[] { Watermark }.Concat(Watermarks).Select(w => w.Text).FirstOrDefault(t => !string.IsNullOrEmpty(t));
                // The watermark text (the first non-empty one, taken from Watermark and then from
                // Watermarks) becomes an extra first line "(text)". DevExpress instead draws the
                // watermark on the page, behind or in front of the content.
                if (wm != null) page = new[] { "(" + wm + ")" }.Concat(page);
                pages.Add(string.Join(Environment.NewLine, page)
                    .Replace(ReportContext.PageNumberMark, (i + 1).ToString())
                    .Replace(ReportContext.PageCountMark, chunks.Count.ToString()));
            }
        }

        internal string DocumentText { get { if (PrintingSystem.Document.PageCount == 0) CreateDocument(); return PrintingSystem.Document.AllText; } }

        public void ShowPreview() => TextOutput.Preview(Title, DocumentText, null, false);
        /// <summary>
        /// The look-and-feel argument is ignored, whereas DevExpress applies it to the preview
        /// window.
        /// </summary>
        public void ShowPreview(object lookAndFeel) => ShowPreview();
        public void ShowRibbonPreview() => ShowPreview();
        public void ShowRibbonPreview(object lookAndFeel) => ShowPreview();
        public void ShowPreviewDialog() => TextOutput.Preview(Title, DocumentText, null, true);
        public void ShowRibbonPreviewDialog() => ShowPreviewDialog();
        public void Print() => TextOutput.Print(Title, DocumentText);
        public bool? PrintDialog() => TextOutput.PrintDialog(Title, DocumentText);
        public void ExportToPdf(string path) => TextOutput.WriteFile(path, Title, DocumentText, "pdf");
        /// <summary>
        /// The options argument is ignored, whereas DevExpress applies the PDF export options.
        /// </summary>
        public void ExportToPdf(string path, object options) => ExportToPdf(path);
        public void ExportToXlsx(string path) => TextOutput.WriteFile(path, Title, DocumentText, "xlsx");
        public void ExportToRtf(string path) => TextOutput.WriteFile(path, Title, DocumentText, "rtf");
        /// <summary>
        /// This passes the "rtf" kind, so it writes the same output as ExportToRtf, unlike
        /// DevExpress, which produces a DOCX file.
        /// </summary>
        public void ExportToDocx(string path) => TextOutput.WriteFile(path, Title, DocumentText, "rtf");
        public void ExportToHtml(string path) => TextOutput.WriteFile(path, Title, DocumentText, "html");
        /// <summary>
        /// This passes the "html" kind, so it writes the same output as ExportToHtml, unlike
        /// DevExpress, which produces a single-file MHT archive.
        /// </summary>
        public void ExportToMht(string path) => TextOutput.WriteFile(path, Title, DocumentText, "html");
        public void ExportToCsv(string path) => TextOutput.WriteFile(path, Title, DocumentText, "csv");
        public void ExportToImage(string path) => TextOutput.SaveImage(path, DocumentText, null);
        public void ExportToImage(string path, System.Drawing.Imaging.ImageFormat format) => TextOutput.SaveImage(path, DocumentText, format);
        public void ExportToImage(string path, DXImageFormat format) => TextOutput.SaveImage(path, DocumentText, format?.Format);

        /// <summary>All controls of the report, its bands' and their children's, depth first.</summary>
        internal IEnumerable<XRControl> AllControls()
        {
            var stack = new Stack<XRControl>(); stack.Push(this);
            while (stack.Count > 0)
            {
                var c = stack.Pop();
                if (c != this) yield return c;
                var kids = c.Controls.items;
                for (int i = kids.Count - 1; i >= 0; i--) stack.Push(kids[i]);
                if (c is Band b) foreach (var s in b.SubBands) stack.Push(s);
            }
        }

        public void SaveLayout(string path) { using (var s = File.Create(path)) SaveLayout(s); }
        public void SaveLayout(Stream stream) => ReportLayoutFile.Save(this, stream);
        public void LoadLayout(string path) { using (var s = File.OpenRead(path)) LoadLayout(s); }
        public void LoadLayout(Stream stream) => ReportLayoutFile.Load(this, stream);
        public static XtraReport FromFile(string path, bool loadState)
        {
            var r = new XtraReport();
            r.LoadLayout(path);
            return r;
        }
    }

    public static class XtraReportPreviewExtensions
    {
        public static bool? PrintDialog(this XtraReport report) => report.PrintDialog();
    }

    public class PageList : IEnumerable
    {
        readonly List<string> pages;
        internal PageList(List<string> pages) { this.pages = pages; }
        public int Count => pages.Count;
        public string this[int index] => pages[index];
        public IEnumerator GetEnumerator() => pages.GetEnumerator();
    }

    /// <summary>Wraps a report for preview and printing.</summary>
    public class ReportPrintTool : PrintTool
    {
        public ReportPrintTool(XtraReport report) : this(report, true) { }
        /// <summary>
        /// The createDocument flag is ignored; the document is built on first use through
        /// DocumentText. DevExpress builds it in the constructor when the flag is true.
        /// </summary>
        public ReportPrintTool(XtraReport report, bool createDocument) : base(report.PrintingSystem)
        {
            Report = report;
            Source = () => report.DocumentText;
            Title = () => report.Title;
        }
        public XtraReport Report { get; }
    }

    /// <summary>The state of a print run: the report, the current data row and its position.</summary>
    internal class ReportContext
    {
        internal const string PageNumberMark = "\u0001PN\u0001", PageCountMark = "\u0001PC\u0001", PageBreakMark = "\u0001PB\u0001";
        internal ReportContext(XtraReportBase report) { Report = report; }
        internal XtraReportBase Report;
        internal object Row;
        internal int RowIndex, RowCount;
        internal int Depth;
        internal ReportContext Parent;
        internal ReportContext WithRow(object row, int index, int count) => new ReportContext(Report) { Row = row, RowIndex = index, RowCount = count, Depth = Depth, Parent = Parent };
        internal ReportContext Child(XtraReportBase report) => new ReportContext(report) { Row = Row, Depth = Depth + 1, Parent = this };
    }

    /// <summary>Lays out a container's children: those that share a height print side by side.</summary>
    internal static class ReportLayout
    {
        internal static IEnumerable<string> RenderChildren(XRControl owner, ReportContext ctx)
        {
            var kids = owner.Controls.items.Where(c => !(c is Band)).OrderBy(c => c.TopF).ThenBy(c => c.LeftF).ToList();
            var result = new List<string>();
            int i = 0;
            while (i < kids.Count)
            {
                var group = new List<XRControl> { kids[i] };
                float bottom = kids[i].BottomF;
                i++;
                while (i < kids.Count && kids[i].TopF < bottom - 0.5f) { group.Add(kids[i]); bottom = Math.Max(bottom, kids[i].BottomF); i++; }
                var columns = group.OrderBy(c => c.LeftF).Select(c => c.Render(ctx).ToList()).Where(l => l.Count > 0).ToList();
                if (columns.Any(c => c.Contains(ReportContext.PageBreakMark)) || columns.Count == 1) { foreach (var c in columns) result.AddRange(c); continue; }
                int height = columns.Count == 0 ? 0 : columns.Max(c => c.Count);
                var widths = columns.Select(c => c.Max(l => l.Length)).ToList();
                for (int r = 0; r < height; r++)
                    result.Add(string.Join("  ", columns.Select((c, k) => (r < c.Count ? c[r] : "").PadRight(k == columns.Count - 1 ? 0 : widths[k]))).TrimEnd());
            }
            return result;
        }
    }

    /// <summary>Evaluates the small expressions the reports bind: [Field], literals, Today(), Now(), a + b.</summary>
    internal static class ReportExpression
    {
        internal static object Field(object row, string path)
        {
            object current = row;
            foreach (var part in (path ?? "").Split('.'))
            {
                if (current == null) return null;
                if (current is System.Data.DataRowView drv) { current = drv.Row.Table.Columns.Contains(part) ? drv[part] : null; continue; }
                if (current is System.Data.DataRow dr) { current = dr.Table.Columns.Contains(part) ? dr[part] : null; continue; }
                var p = TypeDescriptor.GetProperties(current).Find(part, true);
                current = p?.GetValue(current);
            }
            return current is DBNull ? null : current;
        }

        internal static object Evaluate(string expression, ReportContext ctx)
        {
            if (string.IsNullOrWhiteSpace(expression)) return null;
            // Only "+" is understood: it sums all-numeric operands and otherwise concatenates
            // their text. Any other operator or function, apart from Today() and Now(), comes back
            // as the expression text itself, unlike the DevExpress expression language, which
            // evaluates them.
            var parts = SplitTop(expression.Trim(), '+');
            if (parts.Count > 1)
            {
                var values = parts.Select(p => Evaluate(p, ctx)).ToList();
                if (values.All(v => v is IConvertible && !(v is string) && !(v is DateTime)))
                    return values.Sum(v => Convert.ToDouble(v));
                return string.Concat(values.Select(v => Format(v, null)));
            }
            var e = expression.Trim();
            if (e.StartsWith("(") && e.EndsWith(")")) return Evaluate(e.Substring(1, e.Length - 2), ctx);
            if (e.StartsWith("'") && e.EndsWith("'") && e.Length >= 2) return e.Substring(1, e.Length - 2).Replace("''", "'");
            if (e.StartsWith("[") && e.EndsWith("]")) return Field(ctx?.Row, e.Substring(1, e.Length - 2));
            if (double.TryParse(e, NumberStyles.Float, CultureInfo.InvariantCulture, out var d)) return d;
            switch (e.ToLowerInvariant())
            {
                case "today()": return DateTime.Today;
                case "now()": return DateTime.Now;
                case "true": return true;
                case "false": return false;
            }
            return e;
        }

        static List<string> SplitTop(string s, char op)
        {
            var parts = new List<string>(); int depth = 0; bool quote = false; int start = 0;
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\'') quote = !quote;
                else if (!quote && (c == '(' || c == '[')) depth++;
                else if (!quote && (c == ')' || c == ']')) depth--;
                else if (!quote && depth == 0 && c == op) { parts.Add(s.Substring(start, i - start)); start = i + 1; }
            }
            parts.Add(s.Substring(start));
            return parts;
        }

        internal static string Format(object value, string format)
        {
            if (value == null) return "";
            if (string.IsNullOrEmpty(format)) return value is DateTime dt && dt.TimeOfDay == TimeSpan.Zero ? dt.ToShortDateString() : Convert.ToString(value);
            try { return string.Format(format, value); } catch (FormatException) { return Convert.ToString(value); }
        }
    }

    /// <summary>Reads and writes a report's layout as XML: each control with its type, name, place and contents.</summary>
    internal static class ReportLayoutFile
    {
        static readonly string[] ChildLists = { "Bands", "Controls", "Rows", "Cells", "SubBands" };

        internal static void Save(XtraReport report, Stream stream)
        {
            // Only the report attributes set here, plus the per-control attributes written by
            // Element, are saved. Expression bindings, fonts and styles are not written, unlike
            // DevExpress, which serializes all of a report's non-default properties.
            var root = Element(report, "XtraReportsLayoutSerializer");
            root.SetAttributeValue("DisplayName", report.DisplayName);
            root.SetAttributeValue("Landscape", report.Landscape);
            root.SetAttributeValue("PageWidth", report.PageWidth);
            root.SetAttributeValue("PageHeight", report.PageHeight);
            new XDocument(root).Save(stream);
        }

        static string ListName(XRControl c) => c is XtraReportBase ? "Bands" : c is XRTable ? "Rows" : c is XRTableRow ? "Cells" : "Controls";

        static XElement Element(XRControl c, string tag)
        {
            var e = new XElement(tag);
            e.SetAttributeValue("ControlType", c.GetType().Namespace == typeof(XRControl).Namespace ? c.GetType().Name : c.GetType().FullName);
            e.SetAttributeValue("Name", c.Name);
            if (!string.IsNullOrEmpty(c.Text) && !(c is XRRichText)) e.SetAttributeValue("Text", c.Text);
            if (c is XRRichText rt && rt.Rtf != null) e.SetAttributeValue("SerializableRtfString", rt.Rtf);
            if (c.Tag != null) e.SetAttributeValue("Tag", Convert.ToString(c.Tag));
            if (!string.IsNullOrEmpty(c.Bookmark)) e.SetAttributeValue("Bookmark", c.Bookmark);
            if (!c.Visible) e.SetAttributeValue("Visible", false);
            e.SetAttributeValue("LocationFloat", F(c.LeftF) + ", " + F(c.TopF));
            e.SetAttributeValue("SizeF", F(c.WidthF) + "," + F(c.HeightF));
            if (c is XRCheckBox cb) e.SetAttributeValue("CheckBoxState", cb.CheckBoxState);
            if (!string.IsNullOrEmpty(c.TextFormatString)) e.SetAttributeValue("TextFormatString", c.TextFormatString);
            if (c is XRPageInfo pi) e.SetAttributeValue("PageInfo", pi.PageInfo);
            if (c is XRTableCell cell) e.SetAttributeValue("Weight", cell.Weight.ToString(CultureInfo.InvariantCulture));
            if (c is XRTableRow row) e.SetAttributeValue("Weight", row.Weight.ToString(CultureInfo.InvariantCulture));
            var edit = c.GetType().GetProperty("EditOptions")?.GetValue(c, null) as EditOptions;
            if (edit != null && edit.Enabled)
                e.Add(new XElement("EditOptions", new XAttribute("Enabled", true), edit.EditorName == null ? null : new XAttribute("EditorName", edit.EditorName), edit.GroupID == null ? null : new XAttribute("GroupID", edit.GroupID)));
            if (c.Controls.Count > 0)
            {
                var list = new XElement(ListName(c));
                int i = 1;
                foreach (XRControl k in c.Controls) list.Add(Element(k, "Item" + i++));
                e.Add(list);
            }
            if (c is Band b && b.SubBands.Count > 0)
            {
                var list = new XElement("SubBands");
                int i = 1;
                foreach (var k in b.SubBands) list.Add(Element(k, "Item" + i++));
                e.Add(list);
            }
            return e;
        }

        static string F(float f) => f.ToString(CultureInfo.InvariantCulture);

        internal static void Load(XtraReport report, Stream stream)
        {
            var root = XDocument.Load(stream).Root;
            if (root == null) return;
            var byName = report.AllControls().Where(c => !string.IsNullOrEmpty(c.Name)).GroupBy(c => c.Name, StringComparer.OrdinalIgnoreCase).ToDictionary(g => g.Key, g => g.First(), StringComparer.OrdinalIgnoreCase);
            // Of the report's own attributes, only DisplayName and Landscape are read back. The
            // PageWidth and PageHeight written by Save are not restored, whereas DevExpress
            // restores every saved property.
            var dn = (string)root.Attribute("DisplayName"); if (dn != null) report.DisplayName = dn;
            var ls = (string)root.Attribute("Landscape"); if (ls != null) report.Landscape = string.Equals(ls, "true", StringComparison.OrdinalIgnoreCase);
            Apply(report, root, byName);
        }

        static void Apply(XRControl target, XElement e, Dictionary<string, XRControl> byName)
        {
            string A(string n) => (string)e.Attribute(n);
            if (A("Text") != null) target.Text = A("Text");
            if (A("SerializableRtfString") != null && target is XRRichText rt) rt.Rtf = A("SerializableRtfString");
            if (A("Tag") != null) target.Tag = A("Tag");
            if (A("Bookmark") != null) target.Bookmark = A("Bookmark");
            if (A("Visible") != null) target.Visible = !string.Equals(A("Visible"), "false", StringComparison.OrdinalIgnoreCase);
            if (A("LocationFloat") != null && !(target is XtraReport))
            {
                var p = Floats(A("LocationFloat"));
                if (p.Length == 2) target.LocationFloat = new PointFloat(p[0], p[1]);
            }
            if (A("SizeF") != null && !(target is XtraReport))
            {
                var s = Floats(A("SizeF"));
                if (s.Length == 2) target.SizeF = new SizeF(s[0], s[1]);
            }
            if (A("HeightF") != null && target is Band && float.TryParse(A("HeightF"), NumberStyles.Float, CultureInfo.InvariantCulture, out var h)) target.HeightF = h;
            if (A("TextFormatString") != null) target.TextFormatString = A("TextFormatString");
            if (target is XRPageInfo pi && Enum.TryParse<PageInfo>(A("PageInfo") ?? "", out var pk)) pi.PageInfo = pk;
            if (target is XRCheckBox cb)
            {
                if (A("CheckBoxState") != null && Enum.TryParse<CheckBoxState>(A("CheckBoxState"), out var st)) cb.CheckBoxState = st;
                else if (A("Checked") != null) cb.Checked = string.Equals(A("Checked"), "true", StringComparison.OrdinalIgnoreCase);
            }
            if (A("Weight") != null && double.TryParse(A("Weight"), NumberStyles.Float, CultureInfo.InvariantCulture, out var w))
            {
                if (target is XRTableCell cell) cell.Weight = w;
                if (target is XRTableRow row) row.Weight = w;
            }
            var editEl = e.Element("EditOptions");
            var edit = target.GetType().GetProperty("EditOptions")?.GetValue(target, null) as EditOptions;
            if (editEl != null && edit != null)
            {
                edit.Enabled = !string.Equals((string)editEl.Attribute("Enabled"), "false", StringComparison.OrdinalIgnoreCase);
                edit.EditorName = (string)editEl.Attribute("EditorName") ?? edit.EditorName;
                edit.GroupID = (string)editEl.Attribute("GroupID") ?? edit.GroupID;
            }
            foreach (var listName in ChildLists)
                foreach (var item in e.Elements(listName).Elements())
                {
                    string name = (string)item.Attribute("Name");
                    XRControl child = null;
                    if (name != null) byName.TryGetValue(name, out child);
                    if (child == null)
                    {
                        child = Create((string)item.Attribute("ControlType"));
                        if (child == null) continue;
                        child.Name = name;
                        if (name != null) byName[name] = child;
                    }
                    if (listName == "SubBands" && target is Band band && child is SubBand sb) { if (!band.SubBands.Contains(sb)) band.SubBands.Add(sb); }
                    else if (child.Parent != target) target.Controls.Add(child);
                    Apply(child, item, byName);
                }
        }

        static float[] Floats(string s)
        {
            var parts = s.Split(',');
            var result = new List<float>();
            foreach (var p in parts)
                if (float.TryParse(p.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out var f)) result.Add(f);
            return result.ToArray();
        }

        static XRControl Create(string controlType)
        {
            if (string.IsNullOrEmpty(controlType)) return null;
            var name = controlType.Split(',')[0].Trim();
            var type = typeof(XRControl).Assembly.GetType(name) ?? typeof(XRControl).Assembly.GetType(typeof(XRControl).Namespace + "." + name);
            if (type == null || !typeof(XRControl).IsAssignableFrom(type) || typeof(XtraReport).IsAssignableFrom(type)) return null;
            try { return (XRControl)Activator.CreateInstance(type); } catch (MissingMethodException) { return null; }
        }
    }
}
