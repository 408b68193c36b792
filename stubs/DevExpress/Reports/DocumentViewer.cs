// Stands in for the DevExpress XtraPrinting DocumentViewer: shows the text pages of its report, and
// lets the user fill the report's editable fields (controls whose EditOptions are enabled), which
// write back into those controls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;

namespace DevExpress.XtraPrinting.Preview
{
    public class DocumentViewer : UserControl
    {
        readonly TextBox text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9f), BackColor = Color.White };
        const int FieldsWidth = 320;
        readonly FlowLayoutPanel fields = new FlowLayoutPanel { Dock = DockStyle.Right, Width = FieldsWidth, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, Visible = false };
        object source;
        float zoom = 1f;

        public DocumentViewer()
        {
            Controls.Add(text); Controls.Add(fields);
            text.DoubleClick += (s, e) => OnDoubleClick(e);
        }

        public object DocumentSource { get => source; set { source = value; ShowDocument(); } }
        public bool IsMetric { get; set; }
        public bool ShowPageMargins { get; set; }
        public float Zoom { get => zoom; set { zoom = Math.Max(0.1f, Math.Min(5f, value)); text.Font = new Font(FontFamily.GenericMonospace, 9f * zoom); } }
        public void ZoomIn() => Zoom = zoom * 1.25f;
        public void ZoomOut() => Zoom = zoom / 1.25f;
        public void ViewWholePage() => Zoom = 1f;
        public void SetDocumentMapVisibility(bool visible) { }
        public void InitiateDocumentCreation() { ShowDocument(); BuildFields(); }

        /// <summary>A viewer too narrow for the page and the fields side by side keeps its fields below the page, a wider one at its right.</summary>
        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            bool narrow = Width < 2 * FieldsWidth;
            fields.Dock = narrow ? DockStyle.Bottom : DockStyle.Right;
            if (narrow) fields.Height = Height / 2; else fields.Width = FieldsWidth;
        }

        void ShowDocument()
        {
            if (source is XtraReport r) { r.CreateDocument(); text.Text = r.DocumentText.Replace("\f", Environment.NewLine + new string('=', 60) + Environment.NewLine); }
            else if (source is LinkBase l) { l.CreateDocument(); text.Text = l.PrintingSystem.Document.AllText.Replace("\f", Environment.NewLine); }
            else text.Text = "";
        }

        static IEnumerable<XRControl> Editable(XtraReport report)
        {
            foreach (var c in report.AllControls())
            {
                if (c is XRSubreport sub && sub.ReportSource != null) foreach (var k in Editable(sub.ReportSource)) yield return k;
                var edit = (c as XRLabel)?.EditOptions ?? (c as XRCheckBox)?.EditOptions;
                if (edit != null && edit.Enabled && !edit.ReadOnly) yield return c;
            }
        }

        void BuildFields()
        {
            fields.SuspendLayout();
            fields.Controls.Clear();
            var list = source is XtraReport r ? Editable(r).ToList() : new List<XRControl>();
            foreach (var c in list)
            {
                var caption = new Label { Text = c.Name, AutoSize = true, Margin = new Padding(3, 6, 3, 0) };
                if (c is XRCheckBox cb)
                {
                    var box = new CheckBox { Text = c.Name, Checked = cb.Checked, AutoSize = true };
                    box.CheckedChanged += (s, e) =>
                    {
                        cb.Checked = box.Checked;
                        var group = cb.EditOptions.GroupID;
                        if (box.Checked && !string.IsNullOrEmpty(group))
                            foreach (var other in fields.Controls.OfType<CheckBox>().Where(o => o != box && (o.Tag as XRCheckBox)?.EditOptions.GroupID == group)) other.Checked = false;
                        ShowDocument();
                    };
                    box.Tag = cb;
                    fields.Controls.Add(box);
                }
                else
                {
                    var edit = new TextBox { Text = c.Text, Width = 290, Multiline = (c as XRLabel)?.Multiline == true, Height = (c as XRLabel)?.Multiline == true ? 60 : 22 };
                    edit.Leave += (s, e) => { c.Text = edit.Text; ShowDocument(); };
                    edit.TextChanged += (s, e) => c.Text = edit.Text;
                    fields.Controls.Add(caption);
                    fields.Controls.Add(edit);
                }
            }
            fields.Visible = list.Count > 0;
            fields.ResumeLayout();
        }
    }
}
