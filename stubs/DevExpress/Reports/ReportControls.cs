// Stands in for the DevExpress XtraReports controls (XRControl, XRLabel, XRTable with rows and cells,
// XRCheckBox, XRPictureBox, XRSubreport, XRPageInfo, XRPanel, XRChart, XRBarCode, XRRichText, ...).
// Each control holds its settings and renders itself as text lines for the report's text pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
using DevExpress.Drawing;
using DevExpress.Utils;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports.UI
{
    /// <summary>
    /// Report controls here keep their settings as plain properties and print themselves as text
    /// lines. Render first runs Prepare, which fills the properties named by BeforePrint expression
    /// bindings from ReportExpression and raises BeforePrint. If the control stays visible and is
    /// not cancelled, Render then yields the control's own text split at line breaks, followed by
    /// its children's lines. Tables print one line per row, with the visible cells joined by " | ".
    /// Page-info labels print ReportContext's page marks, page breaks yield a break mark, and
    /// subreports print their source report's body in a child context. Adding or inserting a
    /// control first removes it from its old parent's collection.
    /// </summary>
    [Flags] public enum HorizontalAnchorStyles { None = 0, Left = 1, Right = 2, Both = 3 }
    [Flags] public enum VerticalAnchorStyles { None = 0, Top = 1, Bottom = 2, Both = 3 }
    public enum ReportUnit { HundredthsOfAnInch, TenthsOfAMillimeter, Pixels }
    public enum WinControlPrintMode { Default, AsImage, AsBricks }

    public class StylePriority
    {
        public bool UseTextAlignment { get; set; } = true;
        public bool UseFont { get; set; } = true;
        public bool UseBorders { get; set; } = true;
        public bool UsePadding { get; set; } = true;
        public bool UseBackColor { get; set; } = true;
        public bool UseForeColor { get; set; } = true;
        public bool UseBorderColor { get; set; } = true;
        public bool UseBorderWidth { get; set; } = true;
        public bool UseBorderDashStyle { get; set; } = true;
    }

    public class XRControlScripts
    {
        /// <summary>
        /// Scripts are only stored here and are never run, unlike DevExpress, which runs the named
        /// script handlers while the report is built.
        /// </summary>
        public string OnDraw { get; set; }
        public string OnBeforePrint { get; set; }
    }

    /// <summary>Fields the user may fill in the preview.</summary>
    public class EditOptions
    {
        public bool Enabled { get; set; }
        public string EditorName { get; set; }
        public string GroupID { get; set; }
        public bool ReadOnly { get; set; }
    }

    public class HierarchyPrintOptions
    {
        public float Indent { get; set; }
        public bool KeepTogetherWithFirstChild { get; set; }
    }

    public class WindowControlOptions { public WinControlPrintMode PrintMode { get; set; } }

    /// <summary>A property that an expression fills at print time ("[Field]", "Today()", ...).</summary>
    public class ExpressionBinding
    {
        public ExpressionBinding() { EventName = "BeforePrint"; }
        public ExpressionBinding(string propertyName, string expression) : this("BeforePrint", propertyName, expression) { }
        public ExpressionBinding(string eventName, string propertyName, string expression)
        { EventName = eventName; PropertyName = propertyName; Expression = expression; }
        public string EventName { get; set; }
        public string PropertyName { get; set; }
        public string Expression { get; set; }
    }

    public class ExpressionBindingCollection : List<ExpressionBinding>
    {
        public void AddRange(ExpressionBinding[] items) => base.AddRange(items);
    }

    public class XRControlStyle : Component
    {
        public string Name { get; set; }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Color BorderColor { get; set; }
        public BorderSide Borders { get; set; }
        public DXFont Font { get; set; }
        public PaddingInfo Padding { get; set; }
        public TextAlignment TextAlignment { get; set; }
    }

    public class XRControlStyleSheet : List<XRControlStyle>
    {
        public void AddRange(XRControlStyle[] items) => base.AddRange(items);
    }

    public class XRControlCollection : IEnumerable
    {
        internal readonly List<XRControl> items = new List<XRControl>();
        readonly XRControl owner;
        internal XRControlCollection(XRControl owner) { this.owner = owner; }
        public int Count => items.Count;
        public XRControl this[int index] => items[index];
        public XRControl this[string name] => items.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        public virtual void Add(XRControl control)
        {
            if (control == null) return;
            control.Parent?.Controls.items.Remove(control);
            control.Parent = owner;
            items.Add(control);
        }
        public void AddRange(XRControl[] controls) { foreach (var c in controls) Add(c); }
        public void Insert(int index, XRControl control)
        {
            if (control == null) return;
            control.Parent?.Controls.items.Remove(control);
            control.Parent = owner;
            items.Insert(Math.Max(0, Math.Min(index, items.Count)), control);
        }
        public void Remove(XRControl control) { if (items.Remove(control)) control.Parent = null; }
        public void Clear() { foreach (var c in items) c.Parent = null; items.Clear(); }
        public bool Contains(XRControl control) => items.Contains(control);
        public int IndexOf(XRControl control) => items.IndexOf(control);
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
    }

    /// <summary>The base of every report element: place, size, looks, text, tag and children.</summary>
    public class XRControl : Component, ISupportInitialize
    {
        XRControlCollection controls;
        string text = "";
        public XRControl() { }
        public string Name { get; set; }
        public float Dpi { get; set; } = 100f;
        public virtual string Text { get => text; set => text = value ?? ""; }
        public object Tag { get; set; } = "";
        public string Bookmark { get; set; } = "";
        public string Target { get; set; }
        public bool Visible { get; set; } = true;
        public TextAlignment TextAlignment { get; set; } = TextAlignment.TopLeft;
        public StylePriority StylePriority { get; } = new StylePriority();
        public PaddingInfo Padding { get; set; }
        public DXFont Font { get; set; }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Color BorderColor { get; set; }
        public float BorderWidth { get; set; }
        public BorderDashStyle BorderDashStyle { get; set; }
        public BorderSide Borders { get; set; }
        public PointFloat LocationFloat { get; set; }
        public SizeF SizeF { get; set; }
        public float LeftF { get => LocationFloat.X; set => LocationFloat = new PointFloat(value, LocationFloat.Y); }
        public float TopF { get => LocationFloat.Y; set => LocationFloat = new PointFloat(LocationFloat.X, value); }
        public float WidthF { get => SizeF.Width; set => SizeF = new SizeF(value, SizeF.Height); }
        public virtual float HeightF { get => SizeF.Height; set => SizeF = new SizeF(SizeF.Width, value); }
        internal float BottomF => TopF + HeightF;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool KeepTogether { get; set; }
        public bool WordWrap { get; set; } = true;
        public bool Multiline { get; set; }
        public string TextFormatString { get; set; }
        public DXStringTrimming TextTrimming { get; set; }
        public HorizontalAnchorStyles AnchorHorizontal { get; set; }
        public VerticalAnchorStyles AnchorVertical { get; set; }
        public bool LockedInUserDesigner { get; set; }
        public XRControlScripts Scripts { get; } = new XRControlScripts();
        public ExpressionBindingCollection ExpressionBindings { get; } = new ExpressionBindingCollection();
        public XRControlCollection Controls => controls ?? (controls = CreateControls());
        internal virtual XRControlCollection CreateControls() => new XRControlCollection(this);
        public XRControl Parent { get; internal set; }
        public Band Band { get { for (var c = this; c != null; c = c.Parent) if (c is Band b) return b; return null; } }
        public XtraReportBase Report { get { for (var c = Parent; c != null; c = c.Parent) if (c is XtraReportBase x) return x; return this as XtraReportBase; } }
        public void BeginInit() { }
        public void EndInit() { }
        public event EventHandler<CancelEventArgs> BeforePrint;

        /// <summary>Fills the expression-bound properties from the current row, then raises BeforePrint.</summary>
        internal bool Prepare(ReportContext ctx)
        {
            foreach (var b in ExpressionBindings)
            {
                if (b.EventName != null && b.EventName != "BeforePrint") continue;
                object value = ReportExpression.Evaluate(b.Expression, ctx);
                var prop = GetType().GetProperty(b.PropertyName ?? "");
                if (prop == null || !prop.CanWrite) continue;
                try
                {
                    if (prop.PropertyType == typeof(string)) prop.SetValue(this, ReportExpression.Format(value, TextFormatString), null);
                    else if (value != null) prop.SetValue(this, Convert.ChangeType(value, prop.PropertyType), null);
                }
                catch (Exception) { }
            }
            var e = new CancelEventArgs();
            BeforePrint?.Invoke(this, e);
            return Visible && !e.Cancel;
        }

        /// <summary>This control's printed text, one line or several.</summary>
        internal virtual IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx)) yield break;
            var own = RenderText(ctx);
            if (!string.IsNullOrEmpty(own))
                foreach (var l in own.Replace("\r\n", "\n").Split('\n')) yield return l;
            foreach (var l in ReportLayout.RenderChildren(this, ctx)) yield return l;
        }

        internal virtual string RenderText(ReportContext ctx) => Text;
    }

    public class XRFieldEmbeddableControl : XRControl { }

    public class XRLabel : XRFieldEmbeddableControl
    {
        public EditOptions EditOptions { get; } = new EditOptions();
        public bool AutoWidth { get; set; }
        public float Angle { get; set; }
    }

    public class XRTableCell : XRLabel
    {
        public double Weight { get; set; } = 1;
        public int RowSpan { get; set; } = 1;
        internal override string RenderText(ReportContext ctx)
        {
            var inner = string.Join(" ", ReportLayout.RenderChildren(this, ctx).Where(s => s.Trim() != ""));
            return string.IsNullOrEmpty(inner) ? Text : (string.IsNullOrEmpty(Text) ? inner : Text + " " + inner);
        }
        internal override IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx)) return new string[0];
            return new[] { RenderText(ctx) ?? "" };
        }
    }

    public class XRTableCellCollection : XRControlCollection
    {
        internal XRTableCellCollection(XRControl owner) : base(owner) { }
        public new XRTableCell this[int index] => (XRTableCell)items[index];
        public void AddRange(XRTableCell[] cells) { foreach (var c in cells) Add(c); }
    }

    public class XRTableRow : XRControl, IEnumerable
    {
        public IEnumerator GetEnumerator() => Cells.GetEnumerator();
        public double Weight { get; set; } = 1;
        public XRTableCellCollection Cells => (XRTableCellCollection)Controls;
        internal override XRControlCollection CreateControls() => new XRTableCellCollection(this);
        internal override IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx)) return new string[0];
            var cells = Cells.items.Cast<XRTableCell>().Where(c => c.Visible).Select(c => (c.Render(ctx).FirstOrDefault() ?? "").Replace("\r\n", " ").Replace("\n", " ")).ToList();
            return new[] { string.Join(" | ", cells) };
        }
    }

    public class XRTableRowCollection : XRControlCollection
    {
        internal XRTableRowCollection(XRControl owner) : base(owner) { }
        public new XRTableRow this[int index] => (XRTableRow)items[index];
        public void AddRange(XRTableRow[] rows) { foreach (var r in rows) Add(r); }
    }

    public class XRTable : XRControl
    {
        public XRTableRowCollection Rows => (XRTableRowCollection)Controls;
        internal override XRControlCollection CreateControls() => new XRTableRowCollection(this);
        public void AdjustSize() { }

        /// <summary>Adds a cell to every row, just right of the given cell's column.</summary>
        public void InsertColumnToRight(XRTableCell baseCell, bool autoExpandTable)
        {
            // autoExpandTable is ignored in this stub: each row simply gets one new cell with the
            // base cell's weight, and no other cell changes. In DevExpress, that flag chooses
            // whether the table grows wider or its other cells shrink to make room.
            int index = baseCell?.Parent is XRTableRow row ? row.Cells.IndexOf(baseCell) : -1;
            foreach (XRTableRow r in Rows.items)
            {
                var cell = new XRTableCell { Font = baseCell?.Font, Borders = baseCell?.Borders ?? BorderSide.None, TextAlignment = baseCell?.TextAlignment ?? TextAlignment.TopLeft, Weight = baseCell?.Weight ?? 1 };
                r.Cells.Insert(index < 0 ? r.Cells.Count : Math.Min(index + 1, r.Cells.Count), cell);
            }
        }
        internal override IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx)) yield break;
            foreach (XRTableRow r in Rows.items) foreach (var l in r.Render(ctx)) yield return l;
        }
    }

    public class XRPanel : XRControl
    {
    }

    public class XRCheckBox : XRFieldEmbeddableControl
    {
        public EditOptions EditOptions { get; } = new EditOptions();
        public CheckBoxState CheckBoxState { get; set; }
        public bool Checked { get => CheckBoxState == CheckBoxState.Checked; set => CheckBoxState = value ? CheckBoxState.Checked : CheckBoxState.Unchecked; }
        internal override string RenderText(ReportContext ctx) =>
            (CheckBoxState == CheckBoxState.Checked ? "[X]" : CheckBoxState == CheckBoxState.Indeterminate ? "[-]" : "[ ]") + (string.IsNullOrEmpty(Text) ? "" : " " + Text);
    }

    public class XRPictureBox : XRControl
    {
        public DevExpress.XtraPrinting.Drawing.ImageSource ImageSource { get; set; }
        public Image Image { get => ImageSource?.Image; set => ImageSource = value == null ? null : new DevExpress.XtraPrinting.Drawing.ImageSource(value); }
        public ImageSizeMode Sizing { get; set; }
        internal override string RenderText(ReportContext ctx) => ImageSource?.Image != null ? "[image]" : "";
    }

    public class XRPageInfo : XRLabel
    {
        public PageInfo PageInfo { get; set; } = PageInfo.NumberOfTotal;
        public string Format { get => TextFormatString; set => TextFormatString = value; }
        internal override string RenderText(ReportContext ctx)
        {
            string fmt = string.IsNullOrEmpty(TextFormatString) ? null : TextFormatString;
            switch (PageInfo)
            {
                case PageInfo.DateTime: return fmt != null ? string.Format(fmt, DateTime.Now) : DateTime.Now.ToString();
                case PageInfo.UserName: return fmt != null ? string.Format(fmt, Environment.UserName) : Environment.UserName;
                case PageInfo.Number: return fmt != null ? string.Format(fmt, ReportContext.PageNumberMark) : ReportContext.PageNumberMark;
                case PageInfo.NumberOfTotal: return fmt != null ? string.Format(fmt, ReportContext.PageNumberMark, ReportContext.PageCountMark) : ReportContext.PageNumberMark + " / " + ReportContext.PageCountMark;
                case PageInfo.Total: return fmt != null ? string.Format(fmt, ReportContext.PageCountMark) : ReportContext.PageCountMark;
                default: return Text;
            }
        }
    }

    public class XRLine : XRControl
    {
        public float LineWidth { get; set; } = 1;
        internal override string RenderText(ReportContext ctx) => new string('-', 40);
    }

    public class XRShape : XRControl
    {
        public DevExpress.XtraPrinting.Shape.ShapeBase Shape { get; set; }
        public Color FillColor { get; set; }
        public bool Stretch { get; set; }
        public int LineWidth { get; set; } = 1;
    }

    public class XRPageBreak : XRControl
    {
        internal override IEnumerable<string> Render(ReportContext ctx) { yield return ReportContext.PageBreakMark; }
    }

    public class XRRichText : XRFieldEmbeddableControl
    {
        string rtf;
        public string Rtf { get => rtf; set { rtf = value; base.Text = LinkBase.RtfText(value); } }
        public string SerializableRtfString { get => Rtf; set => Rtf = value; }
    }

    public class XRBarCode : XRControl
    {
        public DevExpress.XtraPrinting.BarCode.BarCodeGeneratorBase Symbology { get; set; }
        public float Module { get; set; } = 2;
        public bool AutoModule { get; set; }
        public bool ShowText { get; set; } = true;
        public TextAlignment Alignment { get; set; }
        internal override string RenderText(ReportContext ctx) => "[code: " + Text + "]";
    }

    /// <summary>A report printed inside another at this place.</summary>
    public class XRSubreport : XRControl
    {
        public XtraReport ReportSource { get; set; }
        /// <summary>
        /// GenerateOwnPages is only stored here, and Render below prints the source report inline
        /// within the parent's text either way. In DevExpress, it makes the subreport print on
        /// pages of its own.
        /// </summary>
        public bool GenerateOwnPages { get; set; }
        internal override IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx) || ReportSource == null) return new string[0];
            return ReportSource.RenderBody(ctx.Child(ReportSource));
        }
    }

    /// <summary>Prints a Windows Forms control placed on a report: its rows, or its text.</summary>
    public class WinControlContainer : XRControl
    {
        public System.Windows.Forms.Control WinControl { get; set; }
        public WindowControlOptions WindowControlOptions { get; } = new WindowControlOptions();
        public WinControlPrintMode PrintMode { get => WindowControlOptions.PrintMode; set => WindowControlOptions.PrintMode = value; }
        internal override string RenderText(ReportContext ctx) => ComponentText.Of(WinControl).TrimEnd();
    }

    public class PrintableComponentContainer : WinControlContainer
    {
        public object PrintableComponent { get; set; }
        public bool ClipContent { get; set; }
        internal override string RenderText(ReportContext ctx) => ComponentText.Of(PrintableComponent ?? WinControl).TrimEnd();
    }

    public class XRWatermark : DevExpress.XtraPrinting.Drawing.Watermark { }

    public class XRWatermarkCollection : List<DevExpress.XtraPrinting.Drawing.Watermark>
    {
        public void AddRange(DevExpress.XtraPrinting.Drawing.Watermark[] items) => base.AddRange(items);
    }
}
