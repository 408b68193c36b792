// Stands in for the DevExpress XtraPdfViewer PdfViewer: shows which PDF file is loaded, its size and
// page count, and opens it in the system's PDF viewer on request.
using System;
using System.Drawing;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraPdfViewer
{
    public enum PdfNavigationPanePageVisibility { Default, None, Bookmarks, Thumbnails, Attachments }
    public enum PdfZoomMode { Custom, ActualSize, PageLevel, FitToWidth, FitToVisible }

    public class PdfViewer : UserControl
    {
        readonly LinkLabel info = new LinkLabel { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter };
        string path;

        public PdfViewer()
        {
            Controls.Add(info);
            info.LinkClicked += (s, e) => { if (path != null && File.Exists(path)) try { System.Diagnostics.Process.Start(path); } catch (Exception) { } };
        }

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public Color HighlightedFormFieldColor { get; set; }
        public PdfNavigationPanePageVisibility NavigationPanePageVisibility { get; set; }
        public PdfZoomMode ZoomMode { get; set; }
        int PageCount;

        public void LoadDocument(string filePath)
        {
            path = filePath;
            var bytes = File.ReadAllBytes(filePath);
            PageCount = Regex.Matches(System.Text.Encoding.GetEncoding(28591).GetString(bytes), @"/Type\s*/Page[^s]").Count;
            info.Text = Path.GetFileName(filePath) + Environment.NewLine + (bytes.Length / 1024) + " KB, " + PageCount + " page(s)" + Environment.NewLine + "Open";
            info.LinkArea = new LinkArea(info.Text.Length - 4, 4);
        }

    }
}
