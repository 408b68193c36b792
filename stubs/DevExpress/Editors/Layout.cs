// Stands in for DevExpress.Utils.Layout: TablePanel (children placed in rows and columns of absolute,
// relative or auto sizes) and StackPanel (children placed one after another in a direction).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.Utils.Layout
{
    public enum TablePanelEntityStyle { Absolute, Relative, AutoSize, Separator }
    public enum StackPanelLayoutDirection { LeftToRight, RightToLeft, TopDown, BottomUp }

    public abstract class TablePanelEntity
    {
        internal Action Changed;
        TablePanelEntityStyle style; float size; bool visible = true;
        protected TablePanelEntity(TablePanelEntityStyle style, float size, bool visible) { this.style = style; this.size = size; this.visible = visible; }
        public TablePanelEntityStyle Style { get { return style; } set { style = value; Changed?.Invoke(); } }
        public bool Visible { get { return visible; } set { visible = value; Changed?.Invoke(); } }
        internal float Size { get { return size; } set { size = value; Changed?.Invoke(); } }
        public Padding Padding { get; set; }
        internal int Actual;
    }
    public class TablePanelColumn : TablePanelEntity
    {
        public TablePanelColumn() : this(TablePanelEntityStyle.Relative, 1f) { }
        public TablePanelColumn(TablePanelEntityStyle style, float width) : base(style, width, true) { }
        public TablePanelColumn(TablePanelEntityStyle style, float width, bool visible) : base(style, width, visible) { }
        public float Width { get { return Size; } set { Size = value; } }
    }
    public class TablePanelRow : TablePanelEntity
    {
        public TablePanelRow() : this(TablePanelEntityStyle.Relative, 1f) { }
        public TablePanelRow(TablePanelEntityStyle style, float height) : base(style, height, true) { }
        public TablePanelRow(TablePanelEntityStyle style, float height, bool visible) : base(style, height, visible) { }
        public float Height { get { return Size; } set { Size = value; } }
    }
    public class TablePanelEntityCollection<T> : Collection<T> where T : TablePanelEntity
    {
        internal Action Changed;
        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, T item) { item.Changed = () => Changed?.Invoke(); base.InsertItem(index, item); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }
    public class TablePanelColumnCollection : TablePanelEntityCollection<TablePanelColumn> { }
    public class TablePanelRowCollection : TablePanelEntityCollection<TablePanelRow> { }

    /// <summary>Base of the layout panels.</summary>
    public class XtraLayoutPanelBase : Panel, ISupportInitialize
    {
        public XtraLayoutPanelBase() { Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => { if (Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty) BackColor = Appearance.BackColor; if (Appearance.Options.UseFont) Font = Appearance.Font; }; }
        public AppearanceObject Appearance { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public bool UseSkinIndents { get; set; }
        public bool FireScrollEventOnMouseWheel { get; set; }
        public bool ShowGrid { get; set; }
        public void BeginInit() { }
        public virtual void EndInit() { PerformLayout(); }
        /// <summary>Windows Forms scales a control's minimum size with the control, all but its border; Mono's scaling leaves it
        /// as designed.</summary>
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified) { MinimumSize = ScaledMinimum(this, factor); base.ScaleControl(factor, specified); }
        internal static Size ScaledMinimum(Control control, SizeF factor)
        {
            Size min = control.MinimumSize, frame = control.Size - control.ClientSize;
            return min.IsEmpty ? min : Size.Round(new SizeF((min.Width - frame.Width) * factor.Width, (min.Height - frame.Height) * factor.Height)) + frame;
        }
        /// <summary>The panel lays out its children itself, in place of docking.</summary>
        class Engine : System.Windows.Forms.Layout.LayoutEngine
        {
            public override bool Layout(object container, LayoutEventArgs layoutEventArgs) { ((XtraLayoutPanelBase)container).Arrange(); return false; }
        }
        static readonly Engine engine = new Engine();
        public override System.Windows.Forms.Layout.LayoutEngine LayoutEngine { get { return engine; } }
        /// <summary>Mono measures the scroll range from where the children stand before the layout engine places them (and
        /// again after it only for its own FlowLayoutPanel): a panel that scrolls measures again once they are placed.</summary>
        protected override void OnLayout(LayoutEventArgs e) { base.OnLayout(e); if (AutoScroll) base.OnLayout(e); }
        protected virtual void Arrange() { }
    }

    /// <summary>Places each child in the cell SetRow / SetColumn give it; a hidden row or column takes no room and hides the
    /// children in it. An AutoSize row or column takes the largest
    /// preferred or designed size (the size last given to the child by anything but this panel) of the children in it
    /// that the program has not hidden; Absolute sizes scale with the form as its fonts do.</summary>
    public class TablePanel : XtraLayoutPanelBase
    {
        // The size of an AutoSize row or column with no child in it.
        const int EmptyAutoSize = 20;
        class Cell { public int Row, Column, RowSpan = 1, ColumnSpan = 1; public bool RowSet, ColumnSet; public Size Designed; }
        readonly Dictionary<Control, Cell> cells = new Dictionary<Control, Cell>();
        // The children that this panel hides because their row or column is hidden.
        readonly HashSet<Control> hidden = new HashSet<Control>();
        bool arranging;
        public TablePanel()
        {
            Columns = new TablePanelColumnCollection(); Rows = new TablePanelRowCollection();
            Columns.Changed = () => PerformLayout(); Rows.Changed = () => PerformLayout();
        }
        public TablePanelColumnCollection Columns { get; private set; }
        public TablePanelRowCollection Rows { get; private set; }
        Cell CellOf(Control c) { Cell x; if (!cells.TryGetValue(c, out x)) { x = new Cell { Designed = c.Size }; cells[c] = x; } return x; }
        public void SetRow(Control control, int row) { var c = CellOf(control); c.Row = row; c.RowSet = true; PerformLayout(); }
        public void SetColumn(Control control, int column) { var c = CellOf(control); c.Column = column; c.ColumnSet = true; PerformLayout(); }
        public void SetRowSpan(Control control, int span) { CellOf(control).RowSpan = Math.Max(1, span); PerformLayout(); }
        public void SetColumnSpan(Control control, int span) { CellOf(control).ColumnSpan = Math.Max(1, span); PerformLayout(); }
        public void SetCell(Control control, int row, int column) { var c = CellOf(control); c.Row = row; c.Column = column; c.RowSet = c.ColumnSet = true; PerformLayout(); }
        public int GetRow(Control control) { return CellOf(control).Row; }
        public int GetColumn(Control control) { return CellOf(control).Column; }
        public int GetRowSpan(Control control) { return CellOf(control).RowSpan; }
        public int GetColumnSpan(Control control) { return CellOf(control).ColumnSpan; }
        protected override void OnControlAdded(ControlEventArgs e) { CellOf(e.Control); e.Control.SizeChanged += ChildSizeChanged; base.OnControlAdded(e); }
        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); e.Control.SizeChanged -= ChildSizeChanged; cells.Remove(e.Control); hidden.Remove(e.Control); }
        void ChildSizeChanged(object sender, EventArgs e)
        {
            var c = (Control)sender; var x = CellOf(c);
            if (arranging || x.Designed == c.Size) return;
            x.Designed = c.Size; PerformLayout();
        }
        protected override void OnVisibleChanged(EventArgs e) { base.OnVisibleChanged(e); PerformLayout(); }
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified)
        {
            base.ScaleControl(factor, specified);
            foreach (var c in Columns) if (c.Style == TablePanelEntityStyle.Absolute) c.Width *= factor.Width;
            foreach (var r in Rows) if (r.Style == TablePanelEntityStyle.Absolute) r.Height *= factor.Height;
        }
        /// <summary>A child that no SetRow / SetColumn placed goes to the row (column) after those of the children that
        /// its designed place lies below (right of).</summary>
        void PlaceByDesign()
        {
            var placed = new List<Control>(); var rest = new List<Control>();
            foreach (Control ch in Controls) { var x = CellOf(ch); (x.RowSet && x.ColumnSet ? placed : rest).Add(ch); }
            rest.Sort((a, b) => a.Top != b.Top ? a.Top.CompareTo(b.Top) : a.Left.CompareTo(b.Left));
            foreach (var ch in rest)
            {
                var x = CellOf(ch);
                foreach (var p in placed)
                {
                    var y = CellOf(p);
                    if (!x.RowSet && p.Bottom + p.Margin.Bottom <= ch.Top - ch.Margin.Top + 2) x.Row = Math.Max(x.Row, y.Row + y.RowSpan);
                    if (!x.ColumnSet && p.Right + p.Margin.Right <= ch.Left - ch.Margin.Left + 2) x.Column = Math.Max(x.Column, y.Column + y.ColumnSpan);
                }
                x.RowSet = x.ColumnSet = true; placed.Add(ch);
            }
        }
        public override void EndInit() { PlaceByDesign(); base.EndInit(); }
        static void Distribute<T>(IList<T> items, int total, Func<T, int> autoSize) where T : TablePanelEntity
        {
            float relative = 0; int used = 0;
            foreach (var i in items)
            {
                if (!i.Visible) { i.Actual = 0; continue; }
                switch (i.Style)
                {
                    case TablePanelEntityStyle.Absolute: case TablePanelEntityStyle.Separator: i.Actual = (int)i.Size; used += i.Actual; break;
                    case TablePanelEntityStyle.AutoSize: i.Actual = autoSize(i); used += i.Actual; break;
                    default: relative += Math.Max(0f, i.Size); break;
                }
            }
            int rest = Math.Max(0, total - used);
            foreach (var i in items)
                if (i.Visible && i.Style == TablePanelEntityStyle.Relative)
                    i.Actual = relative > 0 ? (int)(rest * Math.Max(0f, i.Size) / relative) : 0;
            // Space that no relative entity takes stretches the last entity when it is an absolute one.
            T last = default(T);
            foreach (var i in items) if (i.Visible) last = i;
            if (relative == 0 && last != null && last.Style == TablePanelEntityStyle.Absolute) last.Actual += rest;
        }
        /// <summary>The largest designed size, margins included, of the shown children in entity k of one direction.</summary>
        int Measure(int k, bool row)
        {
            int size = 0; bool any = false;
            foreach (Control ch in Controls)
            {
                var x = CellOf(ch);
                if ((row ? x.Row : x.Column) != k || (row ? x.RowSpan : x.ColumnSpan) != 1 || (Visible && !ch.Visible)) continue;
                any = true;
                size = Math.Max(size, row ? x.Designed.Height + ch.Margin.Vertical : x.Designed.Width + ch.Margin.Horizontal);
            }
            return any ? size : EmptyAutoSize;
        }
        protected override void Arrange()
        {
            if (Columns.Count == 0 && Rows.Count == 0) return;
            var area = DisplayRectangle; area = new Rectangle(area.Left + Padding.Left, area.Top + Padding.Top, Math.Max(0, area.Width - Padding.Horizontal), Math.Max(0, area.Height - Padding.Vertical));
            var cols = Columns.Count > 0 ? (IList<TablePanelColumn>)Columns : new[] { new TablePanelColumn() };
            var rows = Rows.Count > 0 ? (IList<TablePanelRow>)Rows : new[] { new TablePanelRow() };
            Distribute(cols, area.Width, c => Measure(cols.IndexOf(c), false));
            Distribute(rows, area.Height, r => Measure(rows.IndexOf(r), true));
            arranging = true;
            try
            {
                foreach (Control ch in Controls)
                {
                    var x = CellOf(ch);
                    int c0 = Math.Min(Math.Max(0, x.Column), cols.Count - 1), r0 = Math.Min(Math.Max(0, x.Row), rows.Count - 1);
                    // A hidden row or column shows none of its children.
                    if (!rows[r0].Visible || !cols[c0].Visible) { if (hidden.Add(ch)) ch.Visible = false; continue; }
                    if (hidden.Remove(ch)) ch.Visible = true;
                    int left = area.Left, top = area.Top, w = 0, h = 0;
                    for (int i = 0; i < c0; i++) left += cols[i].Actual;
                    for (int i = 0; i < r0; i++) top += rows[i].Actual;
                    for (int i = c0; i < Math.Min(cols.Count, c0 + x.ColumnSpan); i++) w += cols[i].Actual;
                    for (int i = r0; i < Math.Min(rows.Count, r0 + x.RowSpan); i++) h += rows[i].Actual;
                    var cell = new Rectangle(left + ch.Margin.Left, top + ch.Margin.Top, Math.Max(0, w - ch.Margin.Horizontal), Math.Max(0, h - ch.Margin.Vertical));
                    if (ch.Dock == DockStyle.Fill) { ch.SetBounds(cell.Left, cell.Top, cell.Width, cell.Height); continue; }
                    int cw = x.Designed.Width, chh = x.Designed.Height, cx = cell.Left, cy = cell.Top;
                    var a = ch.Anchor;
                    bool l = (a & AnchorStyles.Left) != 0, r = (a & AnchorStyles.Right) != 0, t = (a & AnchorStyles.Top) != 0, b = (a & AnchorStyles.Bottom) != 0;
                    if (ch.Dock == DockStyle.Top || ch.Dock == DockStyle.Bottom) { l = r = true; t = ch.Dock == DockStyle.Top; b = !t; }
                    if (ch.Dock == DockStyle.Left || ch.Dock == DockStyle.Right) { t = b = true; l = ch.Dock == DockStyle.Left; r = !l; }
                    if (l && r) cw = cell.Width; else if (r) cx = cell.Right - cw; else if (!l) cx = cell.Left + (cell.Width - cw) / 2;
                    if (t && b) chh = cell.Height; else if (b) cy = cell.Bottom - chh; else if (!t) cy = cell.Top + (cell.Height - chh) / 2;
                    ch.SetBounds(cx, cy, cw, chh);
                }
            }
            finally { arranging = false; }
        }
    }

    /// <summary>Places its children one after another in LayoutDirection, each at its own size.</summary>
    public class StackPanel : XtraLayoutPanelBase
    {
        StackPanelLayoutDirection direction;
        readonly HashSet<Control> stretched = new HashSet<Control>();
        public StackPanelLayoutDirection LayoutDirection { get { return direction; } set { direction = value; PerformLayout(); } }
        public void SetStretched(Control control, bool value) { if (value) stretched.Add(control); else stretched.Remove(control); PerformLayout(); }
        public bool GetStretched(Control control) { return stretched.Contains(control); }
        protected override void Arrange()
        {
            var area = DisplayRectangle; area = new Rectangle(area.Left + Padding.Left, area.Top + Padding.Top, Math.Max(0, area.Width - Padding.Horizontal), Math.Max(0, area.Height - Padding.Vertical));
            bool horizontal = direction == StackPanelLayoutDirection.LeftToRight || direction == StackPanelLayoutDirection.RightToLeft;
            int pos = direction == StackPanelLayoutDirection.RightToLeft ? area.Right : direction == StackPanelLayoutDirection.BottomUp ? area.Bottom : horizontal ? area.Left : area.Top;
            for (int i = 0; i < Controls.Count; i++)
            {
                var c = Controls[i];
                if (!c.Visible) continue;
                var m = c.Margin;
                if (horizontal)
                {
                    int h = stretched.Contains(c) ? area.Height - m.Vertical : c.Height;
                    int y = area.Top + m.Top + (stretched.Contains(c) ? 0 : Math.Max(0, (area.Height - m.Vertical - h) / 2));
                    if (direction == StackPanelLayoutDirection.LeftToRight) { c.SetBounds(pos + m.Left, y, c.Width, h); pos += c.Width + m.Horizontal; }
                    else { c.SetBounds(pos - m.Right - c.Width, y, c.Width, h); pos -= c.Width + m.Horizontal; }
                }
                else
                {
                    int w = stretched.Contains(c) ? area.Width - m.Horizontal : c.Width;
                    int x = area.Left + m.Left;
                    if (direction == StackPanelLayoutDirection.TopDown) { c.SetBounds(x, pos + m.Top, w, c.Height); pos += c.Height + m.Vertical; }
                    else { c.SetBounds(x, pos - m.Bottom - c.Height, w, c.Height); pos -= c.Height + m.Vertical; }
                }
            }
        }
    }
}
