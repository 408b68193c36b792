// Stands in for DevExpress.XtraRichEdit and DevExpress.Office: the rich text editor (a Windows Forms RichTextBox
// holding text and RTF: Text, RtfText, LoadDocument, SaveDocument, ShowPrintPreview) with the designer's view and
// option settings kept as plain properties.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;

namespace DevExpress.Office
{
    public enum DocumentUnit { Document, Inch, Millimeter, Centimeter, Point }
}

namespace DevExpress.XtraRichEdit
{
    public enum DocumentFormat { Undefined, PlainText, Rtf, Html, OpenXml, Mht, WordML, OpenDocument, Doc, ePub }
    public enum RichEditViewType { Simple, Draft, PrintLayout }
    public enum DocumentLayoutUnit { Document, Twip, Pixel }
    public enum DocumentCapability { Default, Disabled, Enabled, Hidden }
    public enum RichEditRulerVisibility { Auto, Visible, Hidden }

    public class RichEditAppearance
    {
        public DevExpress.Utils.AppearanceObject Text { get; } = new DevExpress.Utils.AppearanceObject();
    }
    public class RichEditViewBase
    {
        public Padding Padding { get; set; }
        public bool AdjustColorsToSkins { get; set; }
        public Color BackColor { get; set; }
    }
    public class RichEditViewRepository
    {
        public RichEditViewBase SimpleView { get; } = new RichEditViewBase();
        public RichEditViewBase DraftView { get; } = new RichEditViewBase();
        public RichEditViewBase PrintLayoutView { get; } = new RichEditViewBase();
    }
    public class DocumentCapabilitiesOptions
    {
        public DocumentCapability InlinePictures { get; set; }
        public DocumentCapability FloatingObjects { get; set; }
        public DocumentCapability Tables { get; set; }
        public DocumentCapability Hyperlinks { get; set; }
        public DocumentCapability Bookmarks { get; set; }
        public DocumentCapability Numbering { get; set; }
    }
    public class RulerOptions { public RichEditRulerVisibility Visibility { get; set; } }
    public class AutoCorrectOptions { public bool UseSpellCheckerSuggestions { get; set; } }
    public class RichEditControlOptions
    {
        public DocumentCapabilitiesOptions DocumentCapabilities { get; } = new DocumentCapabilitiesOptions();
        public RulerOptions VerticalRuler { get; } = new RulerOptions();
        public RulerOptions HorizontalRuler { get; } = new RulerOptions();
        public AutoCorrectOptions AutoCorrect { get; } = new AutoCorrectOptions();
    }

    /// <summary>A RichTextBox that holds plain text (Text) and RTF (RtfText), loads and saves documents and prints them.</summary>
    public class RichEditControl : RichTextBox, ISupportInitialize
    {
        RichEditViewType viewType;
        public RichEditControl() { BorderStyle = BorderStyle.FixedSingle; Appearance.Text.Changed += (s, e) => { if (Appearance.Text.Options.UseFont) Font = Appearance.Text.Font; }; }
        public string RtfText { get { return Rtf; } set { if (string.IsNullOrEmpty(value)) Clear(); else if (value.TrimStart().StartsWith("{\\rtf")) Rtf = value; else Text = value; } }
        /// <summary>
        /// HTML is handled as plain text in this stub, both when set and when read, unlike
        /// DevExpress, which parses and writes HTML markup.
        /// </summary>
        public string HtmlText { get { return Text; } set { Text = value; } }
        public RichEditAppearance Appearance { get; } = new RichEditAppearance();
        public RichEditControlOptions Options { get; } = new RichEditControlOptions();
        public RichEditViewRepository Views { get; } = new RichEditViewRepository();
        /// <summary>
        /// Only the view type is stored and word wrap turned on, so the layout does not change,
        /// unlike DevExpress, where a print layout view shows pages.
        /// </summary>
        public RichEditViewType ActiveViewType { get { return viewType; } set { viewType = value; WordWrap = true; } }
        public DocumentLayoutUnit LayoutUnit { get; set; }
        public DevExpress.Office.DocumentUnit Unit { get; set; }
        public bool ShowCaretInReadOnly { get; set; } = true;
        public DevExpress.XtraSpellChecker.SpellChecker SpellChecker { get; set; }
        public DevExpress.Utils.ToolTipController ToolTipController { get; set; }
        public object MenuManager { get; set; }

        public void LoadDocument(string fileName) { LoadDocument(fileName, FormatOf(fileName)); }
        /// <summary>
        /// Any format but RTF is read as plain text in this stub, unlike DevExpress, which also
        /// reads formats such as OpenXml and HTML.
        /// </summary>
        public void LoadDocument(string fileName, DocumentFormat format)
        {
            if (format == DocumentFormat.Rtf) LoadFile(fileName, RichTextBoxStreamType.RichText);
            else Text = File.ReadAllText(fileName);
        }
        public void LoadDocument(Stream stream, DocumentFormat format)
        {
            using (var r = new StreamReader(stream)) { var s = r.ReadToEnd(); if (format == DocumentFormat.Rtf) RtfText = s; else Text = s; }
        }
        /// <summary>
        /// Any format but RTF is saved as plain text in this stub, unlike DevExpress, which writes
        /// the format asked for.
        /// </summary>
        public void SaveDocument(string fileName, DocumentFormat format)
        {
            if (format == DocumentFormat.Rtf) File.WriteAllText(fileName, Rtf);
            else File.WriteAllText(fileName, Text);
        }
        public void SaveDocument(Stream stream, DocumentFormat format)
        {
            var w = new StreamWriter(stream); w.Write(format == DocumentFormat.Rtf ? Rtf : Text); w.Flush();
        }
        static DocumentFormat FormatOf(string fileName)
        {
            if (string.Equals(Path.GetExtension(fileName), ".rtf", StringComparison.OrdinalIgnoreCase)) return DocumentFormat.Rtf;
            try { using (var r = new StreamReader(fileName)) { var buf = new char[5]; r.Read(buf, 0, 5); if (new string(buf) == "{\\rtf") return DocumentFormat.Rtf; } } catch (IOException) { }
            return DocumentFormat.PlainText;
        }

        /// <summary>Previews the document's text as printed pages.</summary>
        public void ShowPrintPreview()
        {
            var text = Text; int pos = 0;
            using (var doc = new PrintDocument())
            using (var dlg = new PrintPreviewDialog { Document = doc, Width = 800, Height = 900 })
            {
                doc.BeginPrint += (s, e) => pos = 0;
                doc.PrintPage += (s, e) =>
                {
                    int chars, lines;
                    var rest = text.Substring(pos);
                    e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, out chars, out lines);
                    e.Graphics.DrawString(rest.Substring(0, chars), Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic);
                    pos += Math.Max(chars, 1);
                    e.HasMorePages = pos < text.Length;
                };
                dlg.ShowDialog(FindForm());
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
