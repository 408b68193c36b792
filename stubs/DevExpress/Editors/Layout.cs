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
    public enum TablePanelEntityStyle { Absolute, Relative, AutoSize, Percent, Share, Separator, Auto }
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
        public void EndInit() { PerformLayout(); }
        /// <summary>The panel lays out its children itself, in place of docking.</summary>
        class Engine : System.Windows.Forms.Layout.LayoutEngine
        {
            public override bool Layout(object container, LayoutEventArgs layoutEventArgs) { ((XtraLayoutPanelBase)container).Arrange(); return false; }
        }
        static readonly Engine engine = new Engine();
        public override System.Windows.Forms.Layout.LayoutEngine LayoutEngine { get { return engine; } }
        protected virtual void Arrange() { }
    }

    /// <summary>Places each child in the cell SetRow / SetColumn give it.</summary>
    public class TablePanel : XtraLayoutPanelBase
    {
        class Cell { public int Row, Column, RowSpan = 1, ColumnSpan = 1; }
        readonly Dictionary<Control, Cell> cells = new Dictionary<Control, Cell>();
        public TablePanel()
        {
            Columns = new TablePanelColumnCollection(); Rows = new TablePanelRowCollection();
            Columns.Changed = () => PerformLayout(); Rows.Changed = () => PerformLayout();
        }
        public TablePanelColumnCollection Columns { get; private set; }
        public TablePanelRowCollection Rows { get; private set; }
        Cell CellOf(Control c) { Cell x; if (!cells.TryGetValue(c, out x)) { x = new Cell(); cells[c] = x; } return x; }
        public void SetRow(Control control, int row) { CellOf(control).Row = row; PerformLayout(); }
        public void SetColumn(Control control, int column) { CellOf(control).Column = column; PerformLayout(); }
        public void SetRowSpan(Control control, int span) { CellOf(control).RowSpan = Math.Max(1, span); PerformLayout(); }
        public void SetColumnSpan(Control control, int span) { CellOf(control).ColumnSpan = Math.Max(1, span); PerformLayout(); }
        public void SetCell(Control control, int row, int column) { var c = CellOf(control); c.Row = row; c.Column = column; PerformLayout(); }
        public int GetRow(Control control) { return CellOf(control).Row; }
        public int GetColumn(Control control) { return CellOf(control).Column; }
        public int GetRowSpan(Control control) { return CellOf(control).RowSpan; }
        public int GetColumnSpan(Control control) { return CellOf(control).ColumnSpan; }
        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); cells.Remove(e.Control); }
        static void Distribute<T>(IList<T> items, int total, Func<T, int> autoSize) where T : TablePanelEntity
        {
            float relative = 0; int used = 0;
            foreach (var i in items)
            {
                if (!i.Visible) { i.Actual = 0; continue; }
                switch (i.Style)
                {
                    case TablePanelEntityStyle.Absolute: case TablePanelEntityStyle.Separator: i.Actual = (int)i.Size; used += i.Actual; break;
                    case TablePanelEntityStyle.AutoSize: case TablePanelEntityStyle.Auto: i.Actual = autoSize(i); used += i.Actual; break;
                    default: relative += Math.Max(0f, i.Size); break;
                }
            }
            int rest = Math.Max(0, total - used);
            foreach (var i in items)
                if (i.Visible && i.Style != TablePanelEntityStyle.Absolute && i.Style != TablePanelEntityStyle.Separator && i.Style != TablePanelEntityStyle.AutoSize && i.Style != TablePanelEntityStyle.Auto)
                    i.Actual = relative > 0 ? (int)(rest * Math.Max(0f, i.Size) / relative) : 0;
            // Space that no relative entity takes stretches the last entity when it is an absolute one.
            T last = default(T);
            foreach (var i in items) if (i.Visible) last = i;
            if (relative == 0 && last != null && last.Style == TablePanelEntityStyle.Absolute) last.Actual += rest;
        }
        protected override void Arrange()
        {
            if (Columns.Count == 0 && Rows.Count == 0) return;
            var area = DisplayRectangle; area = new Rectangle(area.Left + Padding.Left, area.Top + Padding.Top, Math.Max(0, area.Width - Padding.Horizontal), Math.Max(0, area.Height - Padding.Vertical));
            var cols = Columns.Count > 0 ? (IList<TablePanelColumn>)Columns : new[] { new TablePanelColumn() };
            var rows = Rows.Count > 0 ? (IList<TablePanelRow>)Rows : new[] { new TablePanelRow() };
            Distribute(cols, area.Width, c => { int k = cols.IndexOf(c), w = 0; foreach (Control ch in Controls) { var x = CellOf(ch); if (ch.Visible && x.Column == k && x.ColumnSpan == 1) w = Math.Max(w, ch.Width + ch.Margin.Horizontal); } return w; });
            Distribute(rows, area.Height, r => { int k = rows.IndexOf(r), h = 0; foreach (Control ch in Controls) { var x = CellOf(ch); if (ch.Visible && x.Row == k && x.RowSpan == 1) h = Math.Max(h, ch.Height + ch.Margin.Vertical); } return h; });
            foreach (Control ch in Controls)
            {
                var x = CellOf(ch);
                int c0 = Math.Min(Math.Max(0, x.Column), cols.Count - 1), r0 = Math.Min(Math.Max(0, x.Row), rows.Count - 1);
                int left = area.Left, top = area.Top, w = 0, h = 0;
                for (int i = 0; i < c0; i++) left += cols[i].Actual;
                for (int i = 0; i < r0; i++) top += rows[i].Actual;
                for (int i = c0; i < Math.Min(cols.Count, c0 + x.ColumnSpan); i++) w += cols[i].Actual;
                for (int i = r0; i < Math.Min(rows.Count, r0 + x.RowSpan); i++) h += rows[i].Actual;
                var cell = new Rectangle(left + ch.Margin.Left, top + ch.Margin.Top, Math.Max(0, w - ch.Margin.Horizontal), Math.Max(0, h - ch.Margin.Vertical));
                if (ch.Dock == DockStyle.Fill) { ch.SetBounds(cell.Left, cell.Top, cell.Width, cell.Height); continue; }
                int cw = ch.Width, chh = ch.Height, cx = cell.Left, cy = cell.Top;
                var a = ch.Anchor;
                bool l = (a & AnchorStyles.Left) != 0, r = (a & AnchorStyles.Right) != 0, t = (a & AnchorStyles.Top) != 0, b = (a & AnchorStyles.Bottom) != 0;
                if (ch.Dock == DockStyle.Top || ch.Dock == DockStyle.Bottom) { l = r = true; t = ch.Dock == DockStyle.Top; b = !t; }
                if (ch.Dock == DockStyle.Left || ch.Dock == DockStyle.Right) { t = b = true; l = ch.Dock == DockStyle.Left; r = !l; }
                if (l && r) cw = cell.Width; else if (r) cx = cell.Right - cw; else if (!l) cx = cell.Left + (cell.Width - cw) / 2;
                if (t && b) chh = cell.Height; else if (b) cy = cell.Bottom - chh; else if (!t) cy = cell.Top + (cell.Height - chh) / 2;
                ch.SetBounds(cx, cy, cw, chh);
            }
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
