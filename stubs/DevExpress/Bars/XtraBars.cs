// Stands in for DevExpress.XtraBars: the bar manager, its bars and items (shown as Windows Forms tool strips
// in the manager's top dock control, raising ItemClick), the dock controls and the form assistant.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; private set; }
        public BarItemLink Link { get; private set; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class BarItemLink
    {
        public BarItemLink(BarItem item) { Item = item; }
        public BarItem Item { get; private set; }
    }

    /// <summary>One command of a bar; shown as a tool strip button whose click raises ItemClick.</summary>
    public class BarItem : Component
    {
        string caption;
        public BarItem() { }
        public int Id { get; set; }
        public string Name { get; set; }
        public string Caption { get { return caption ?? Name; } set { caption = value; } }
        public bool Enabled { get; set; } = true;
        public BarItemVisibility Visibility { get; set; }
        public string Hint { get; set; }
        public object Tag { get; set; }
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public BarManager Manager { get; set; }
        public event ItemClickEventHandler ItemClick;
        public void PerformClick() { OnClick(); }
        protected virtual void OnClick() { if (ItemClick != null) ItemClick(this, new ItemClickEventArgs(this, new BarItemLink(this))); }
        internal virtual ToolStripItem CreateStripItem()
        {
            // The button copies Caption, Enabled, Hint and Visibility once, when the manager
            // builds its strips. Later changes to the item don't show on it here, while in
            // DevExpress a change to an item shows on its links at once. Only Never hides the
            // button here; DevExpress also keeps OnlyInCustomizing items hidden outside
            // customization.
            var b = new ToolStripButton(Caption) { Enabled = Enabled, ToolTipText = Hint, Visible = Visibility != BarItemVisibility.Never };
            b.Click += (s, e) => OnClick();
            return b;
        }
    }
    public class BarButtonItem : BarItem { }
    public class BarStaticItem : BarItem { }
    public class BarCheckItem : BarItem
    {
        public bool Checked { get; set; }
        protected override void OnClick() { Checked = !Checked; base.OnClick(); }
    }
    public class BarEditItem : BarItem
    {
        object editValue;
        public object Edit { get; set; }
        public object EditValue { get { return editValue; } set { if (Equals(editValue, value)) return; editValue = value; OnEditValueChanged(); } }
        public int EditWidth { get; set; }
        public event EventHandler EditValueChanged;
        protected virtual void OnEditValueChanged() { if (EditValueChanged != null) EditValueChanged(this, EventArgs.Empty); }
        internal override ToolStripItem CreateStripItem()
        {
            var combo = Edit as DevExpress.XtraEditors.Repository.RepositoryItemComboBox;
            ToolStripControlHost host;
            if (combo != null)
            {
                var c = new ToolStripComboBox { ToolTipText = Caption };
                foreach (var o in combo.Items) c.Items.Add(o);
                c.Text = Convert.ToString(EditValue);
                c.SelectedIndexChanged += (s, e) => EditValue = c.SelectedItem;
                c.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) EditValue = c.Text; };
                host = c;
            }
            else
            {
                var t = new ToolStripTextBox { Text = Convert.ToString(EditValue), ToolTipText = Caption };
                t.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) EditValue = t.Text; };
                host = t;
            }
            if (EditWidth > 0) host.Width = EditWidth;
            return host;
        }
    }
    public class BarSubItem : BarItem
    {
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        internal override ToolStripItem CreateStripItem()
        {
            var d = new ToolStripDropDownButton(Caption);
            foreach (var l in LinksPersistInfo) if (l.Item != null) d.DropDownItems.Add(l.Item.CreateStripItem());
            return d;
        }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
    }
    public class LinksInfo : List<LinkPersistInfo>
    {
        public void AddRange(LinkPersistInfo[] items) { base.AddRange(items); }
    }

    /// <summary>A tool bar: its items show as one ToolStrip.</summary>
    public class Bar : Component
    {
        public Bar() { }
        public string BarName { get; set; }
        public string Text { get; set; }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public Point FloatLocation { get; set; }
        public int Offset { get; set; }
        public bool Visible { get; set; } = true;
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarManager Manager { get; set; }
        internal virtual void PrepareItems() { }
        internal ToolStrip CreateStrip()
        {
            PrepareItems();
            var s = new ToolStrip { Text = Text ?? BarName, GripStyle = ToolStripGripStyle.Hidden, Dock = System.Windows.Forms.DockStyle.Top };
            foreach (var l in LinksPersistInfo)
            {
                if (l.Item == null) continue;
                if (l.BeginGroup) s.Items.Add(new ToolStripSeparator());
                s.Items.Add(l.Item.CreateStripItem());
            }
            return s;
        }
    }

    /// <summary>The strip of the form that a bar manager docks its bars into.</summary>
    public class BarDockControl : Panel
    {
        public BarDockControl() { AutoSize = true; AutoSizeMode = AutoSizeMode.GrowAndShrink; }
        public BarManager Manager { get; set; }
    }

    public class BarCollection : List<Bar>
    {
        public void AddRange(Bar[] bars) { base.AddRange(bars); }
    }
    public class BarItemCollection : List<BarItem>
    {
        public void AddRange(BarItem[] items) { base.AddRange(items); }
    }
    public class ObjectList : List<object>
    {
        public void AddRange(object[] items) { base.AddRange(items); }
    }

    /// <summary>Keeps the bars and items of a form; at EndInit it shows the docked bars as tool strips.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        public BarManager() { }
        public BarManager(IContainer container) { if (container != null) container.Add(this); }
        public BarCollection Bars { get; } = new BarCollection();
        public BarItemCollection Items { get; } = new BarItemCollection();
        public List<BarDockControl> DockControls { get; } = new List<BarDockControl>();
        public ObjectList RepositoryItems { get; } = new ObjectList();
        public Control Form { get; set; }
        public int MaxItemId { get; set; }
        public object Images { get; set; }
        public object Controller { get; set; }
        public void BeginInit() { }
        public void EndInit()
        {
            // Only visible bars docked at the top are shown by this stub, all in the first top
            // dock control or else the form. DevExpress also places bars docked left, right,
            // bottom and floating.
            var top = DockControls.FirstOrDefault(d => d.Dock == DockStyle.Top);
            Control host = (Control)top ?? Form;
            if (host == null) return;
            foreach (var bar in Bars.Where(b => b.Visible && b.DockStyle == BarDockStyle.Top).OrderByDescending(b => b.DockRow).ThenByDescending(b => b.DockCol))
            {
                bar.Manager = this;
                host.Controls.Add(bar.CreateStrip());
            }
        }
    }

    /// <summary>Gives a form the look of the skin; here it only keeps the form it was given.</summary>
    public class FormAssistant : Component
    {
        public FormAssistant() { }
        public ContainerControl Form { get; set; }
    }
}
