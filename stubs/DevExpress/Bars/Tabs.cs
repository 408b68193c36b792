// Stands in for DevExpress.XtraTab (XtraTabControl, XtraTabPage), DevExpress.XtraTabbedMdi (XtraTabbedMdiManager)
// and DevExpress.XtraBars.Navigation (TabPane, TabNavigationPage): Windows Forms tab controls that show their pages,
// hide the pages set invisible and report the selected page; the MDI manager shows a tab for each MDI child.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraTab
{
    public enum TabHeaderLocation { Top, Bottom, Left, Right }
    public enum ClosePageButtonShowMode { Default, InActiveTabPageHeader, InAllTabPageHeaders, InActiveTabPageHeaderAndOnMouseHover, InAllTabPagesAndTabControlHeader, InTabControlHeader }
    [Flags] public enum TabButtons { None = 0, Prev = 1, Next = 2, Close = 4, Default = 8, CloseAll = 16 }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; private set; }
        public XtraTabPage Page { get; private set; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    public class PageAppearance
    {
        public DevExpress.Utils.AppearanceObject Header { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject HeaderActive { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject HeaderDisabled { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject HeaderHotTracked { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject PageClient { get; } = new DevExpress.Utils.AppearanceObject();
    }
    public class TabPageImageOptions
    {
        readonly TabPage page;
        internal TabPageImageOptions(TabPage page) { this.page = page; }
        public int ImageIndex { get { return page.ImageIndex; } set { page.ImageIndex = value; } }
        /// <summary>
        /// Stored only: this stub never shows this image in the header, unlike DevExpress, which
        /// draws a page's Image there. ImageIndex does reach the header through the TabPage.
        /// </summary>
        public Image Image { get; set; }
    }

    /// <summary>A page of an XtraTabControl; PageVisible takes it off the tab strip, PageEnabled keeps it from selection.</summary>
    public class XtraTabPage : TabPage
    {
        bool pageVisible = true;
        public XtraTabPage() { UseVisualStyleBackColor = true; ImageOptions = new TabPageImageOptions(this); }
        public bool PageEnabled { get { return Enabled; } set { Enabled = value; } }
        public bool PageVisible
        {
            get { return pageVisible; }
            set { if (pageVisible == value) return; pageVisible = value; if (Owner != null) Owner.SyncPages(); }
        }
        internal XtraTabControl Owner { get; set; }
        public PageAppearance Appearance { get; } = new PageAppearance();
        public string Tooltip { get { return ToolTipText; } set { ToolTipText = value; } }
        /// <summary>
        /// TooltipIconType, TooltipTitle and SuperTip are stored only. This stub shows just the
        /// plain Tooltip text, and only while the tab control's ShowToolTips is on, unlike
        /// DevExpress, which shows super tips and titled tips.
        /// </summary>
        public DevExpress.Utils.ToolTipIconType TooltipIconType { get; set; }
        public string TooltipTitle { get; set; }
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public TabPageImageOptions ImageOptions { get; private set; }
        public bool ShowCloseButton { get; set; }
    }

    public class XtraTabPageCollection : IEnumerable<XtraTabPage>
    {
        readonly XtraTabControl owner;
        internal readonly List<XtraTabPage> list = new List<XtraTabPage>();
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public XtraTabPage this[int index] { get { return list[index]; } }
        public void Add(XtraTabPage page) { if (!list.Contains(page)) { list.Add(page); page.Owner = owner; owner.SyncPages(); } }
        public XtraTabPage Add(string text) { var p = new XtraTabPage { Text = text }; Add(p); return p; }
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) if (!list.Contains(p)) { list.Add(p); p.Owner = owner; } owner.SyncPages(); }
        public void Remove(XtraTabPage page) { list.Remove(page); owner.SyncPages(); }
        public void Clear() { list.Clear(); owner.SyncPages(); }
        public int IndexOf(XtraTabPage page) { return list.IndexOf(page); }
        public bool Contains(XtraTabPage page) { return list.Contains(page); }
        public IEnumerator<XtraTabPage> GetEnumerator() { return list.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>A Windows Forms TabControl keeping all its pages, showing the visible ones, raising SelectedPageChanged.</summary>
    public class XtraTabControl : TabControl, ISupportInitialize
    {
        XtraTabPage lastSelected;
        bool syncing;
        object images;
        public XtraTabControl() { TabPages = new XtraTabPageCollection(this); }
        public new XtraTabPageCollection TabPages { get; private set; }
        /// <summary>
        /// Appearance and AppearancePage, and a page's own Appearance, are stored but never applied
        /// to fonts or colours in this stub, unlike DevExpress, which paints headers and pages with
        /// them.
        /// </summary>
        public new DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public TabHeaderLocation HeaderLocation
        {
            get { return (TabHeaderLocation)(int)Alignment; }
            set { Alignment = value == TabHeaderLocation.Bottom ? TabAlignment.Bottom : value == TabHeaderLocation.Left ? TabAlignment.Left : value == TabHeaderLocation.Right ? TabAlignment.Right : TabAlignment.Top; }
        }
        public object Images { get { return images; } set { images = value; var il = value as ImageList ?? (value is DevExpress.Utils.ImageCollection ? ((DevExpress.Utils.ImageCollection)value).ImageList : null); if (il != null) ImageList = il; } }
        public bool UseDisabledStatePainter { get; set; }
        /// <summary>
        /// HeaderButtons, ClosePageButtonShowMode and CustomHeaderButtons are only stored: this
        /// control draws no header buttons or page Close buttons, unlike DevExpress.
        /// </summary>
        public TabButtons HeaderButtons { get; set; }
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public DevExpress.XtraTab.Buttons.CustomHeaderButtonCollection CustomHeaderButtons { get; } = new DevExpress.XtraTab.Buttons.CustomHeaderButtonCollection();
        public event TabPageChangedEventHandler SelectedPageChanged;
        /// <summary>
        /// Raised here only through RaiseCustomHeaderButtonClick, since no header button is drawn;
        /// in DevExpress a click on a custom header button raises it.
        /// </summary>
        public event DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventHandler CustomHeaderButtonClick;
        public XtraTabPage SelectedTabPage
        {
            get { return SelectedTab as XtraTabPage; }
            set { if (value != null && !value.PageVisible) return; SelectedTab = value; }
        }
        public int SelectedTabPageIndex { get { return SelectedTabPage == null ? -1 : TabPages.IndexOf(SelectedTabPage); } set { SelectedTabPage = TabPages[value]; } }
        public void RaiseCustomHeaderButtonClick(DevExpress.XtraTab.Buttons.CustomHeaderButton button)
        {
            if (CustomHeaderButtonClick != null) CustomHeaderButtonClick(this, new DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventArgs(button, SelectedTabPage));
        }
        protected override Control.ControlCollection CreateControlsInstance() { return new PageControls(this); }
        class PageControls : TabControl.ControlCollection
        {
            readonly XtraTabControl owner;
            public PageControls(XtraTabControl owner) : base(owner) { this.owner = owner; }
            public override void Add(Control value)
            {
                if (Contains(value)) return;
                var p = value as XtraTabPage;
                if (p != null && !owner.syncing && !owner.TabPages.Contains(p)) { owner.TabPages.list.Add(p); p.Owner = owner; }
                if (p != null && !p.PageVisible) return;
                base.Add(value);
            }
        }
        internal void SyncPages()
        {
            var selected = SelectedTabPage;
            syncing = true;
            try
            {
                var want = TabPages.list.Where(p => p.PageVisible).ToList();
                var have = base.TabPages.Cast<TabPage>().ToList();
                if (!want.SequenceEqual(have))
                {
                    SuspendLayout();
                    base.TabPages.Clear();
                    foreach (var p in want) base.TabPages.Add(p);
                    ResumeLayout();
                    if (selected != null && want.Contains(selected)) SelectedTab = selected;
                }
            }
            finally { syncing = false; }
            RaiseChanged();
        }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            var p = e.TabPage as XtraTabPage;
            if (p != null && !p.PageEnabled && !syncing) e.Cancel = true;
            base.OnSelecting(e);
        }
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); RaiseChanged(); }
        void RaiseChanged()
        {
            var now = SelectedTabPage;
            if (now == lastSelected) return;
            var prev = lastSelected; lastSelected = now;
            if (SelectedPageChanged != null) SelectedPageChanged(this, new TabPageChangedEventArgs(prev, now));
        }
        public void BeginInit() { }
        public void EndInit() { SyncPages(); }
    }
}

namespace DevExpress.XtraTab.ViewInfo
{
    public class CustomHeaderButtonEventArgs : EventArgs
    {
        public CustomHeaderButtonEventArgs(DevExpress.XtraTab.Buttons.CustomHeaderButton button, XtraTabPage page) { Button = button; ActivePage = page; }
        public DevExpress.XtraTab.Buttons.CustomHeaderButton Button { get; private set; }
        public XtraTabPage ActivePage { get; private set; }
    }
    public delegate void CustomHeaderButtonEventHandler(object sender, CustomHeaderButtonEventArgs e);

}

namespace DevExpress.XtraTab.Buttons
{
    /// <summary>A button the tab control shows in its header; the designer gives it kind, caption, tool tip and tag.</summary>
    public class CustomHeaderButton
    {
        public CustomHeaderButton() { }
        public CustomHeaderButton(DevExpress.XtraEditors.Controls.ButtonPredefines kind, string caption, int width, bool enabled, bool visible,
            object imageOptions, object appearance, string toolTip, object tag, DevExpress.Utils.SuperToolTip superTip)
        {
            Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; ImageOptions = imageOptions;
            Appearance = appearance; ToolTip = toolTip; Tag = tag; SuperTip = superTip;
        }
        public DevExpress.XtraEditors.Controls.ButtonPredefines Kind { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public object ImageOptions { get; set; }
        public object Appearance { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public int Index { get; internal set; }
    }
    public class CustomHeaderButtonCollection : List<CustomHeaderButton>
    {
        public void AddRange(CustomHeaderButton[] buttons) { foreach (var b in buttons) { b.Index = Count; Add(b); } }
    }
}

namespace DevExpress.XtraTabbedMdi
{
    public class XtraMdiTabPage
    {
        internal XtraMdiTabPage(Form child, TabPage tab) { MdiChild = child; Tab = tab; }
        public Form MdiChild { get; private set; }
        internal TabPage Tab { get; private set; }
        public string Text { get { return MdiChild.Text; } }
    }
    public class MdiTabPageEventArgs : EventArgs
    {
        public MdiTabPageEventArgs(XtraMdiTabPage page) { Page = page; }
        public XtraMdiTabPage Page { get; private set; }
    }
    public delegate void MdiTabPageEventHandler(object sender, MdiTabPageEventArgs e);

    /// <summary>Shows the MDI children of its parent form as tabs: a tab strip on top of the MDI area, one page
    /// a child, maximized children; picking a tab activates its child, closing a child drops its tab, a page's Close
    /// button (ClosePageButtonShowMode) closes its child.</summary>
    public class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        Form mdiParent;
        TabControl strip;
        bool selecting;
        public XtraTabbedMdiManager() { }
        public XtraTabbedMdiManager(IContainer container) { if (container != null) container.Add(this); }
        public List<XtraMdiTabPage> Pages { get; } = new List<XtraMdiTabPage>();
        public DevExpress.XtraTab.ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public DevExpress.XtraTab.TabButtons HeaderButtons { get; set; }
        /// <summary>
        /// HeaderLocation, HeaderButtons, Images and ToolTipController are stored only: the strip
        /// always sits at the top and shows no header images, unlike DevExpress, where
        /// HeaderLocation moves the tabs.
        /// </summary>
        public DevExpress.XtraTab.TabHeaderLocation HeaderLocation { get; set; }
        public DevExpress.Utils.ToolTipController ToolTipController { get; set; }
        public object Images { get; set; }
        public event EventHandler SelectedPageChanged;
        public event MdiTabPageEventHandler PageAdded;
        public event MdiTabPageEventHandler PageRemoved;
        public XtraMdiTabPage SelectedPage
        {
            get { return mdiParent == null ? null : Pages.FirstOrDefault(p => p.MdiChild == mdiParent.ActiveMdiChild); }
            set { if (value != null) value.MdiChild.Activate(); }
        }
        public Form MdiParent
        {
            get { return mdiParent; }
            set
            {
                if (mdiParent == value) return;
                if (mdiParent != null) { mdiParent.MdiChildActivate -= OnChildActivate; if (strip != null) mdiParent.Controls.Remove(strip); }
                mdiParent = value;
                if (mdiParent == null) return;
                if (strip == null)
                {
                    // Owner drawn, so that a page's header can hold its Close button.
                    strip = new TabControl { Dock = DockStyle.Top, Height = 24, DrawMode = TabDrawMode.OwnerDrawFixed, Padding = new Point(12, 3) };
                    strip.DrawItem += DrawHeader;
                    strip.MouseUp += (s, e) =>
                    {
                        for (int i = 0; i < strip.TabCount; i++)
                        {
                            if (e.Button != MouseButtons.Left || !HasCloseButton(i) || !CloseButtonBounds(i).Contains(e.Location)) continue;
                            var p = Pages.FirstOrDefault(x => x.Tab == strip.TabPages[i]);
                            if (p != null) p.MdiChild.Close();
                            break;
                        }
                    };
                    strip.SelectedIndexChanged += (s, e) =>
                    {
                        if (selecting) return;
                        var p = Pages.FirstOrDefault(x => x.Tab == strip.SelectedTab);
                        if (p != null && p.MdiChild != mdiParent.ActiveMdiChild) p.MdiChild.Activate();
                    };
                }
                strip.Visible = false;
                mdiParent.Controls.Add(strip);
                mdiParent.MdiChildActivate += OnChildActivate;
            }
        }
        void OnChildActivate(object sender, EventArgs e)
        {
            var child = mdiParent.ActiveMdiChild;
            if (child != null && !Pages.Any(p => p.MdiChild == child))
            {
                var tab = new TabPage(child.Text);
                var page = new XtraMdiTabPage(child, tab);
                Pages.Add(page);
                strip.TabPages.Add(tab);
                child.TextChanged += (s, a) => tab.Text = child.Text;
                child.FormClosed += (s, a) =>
                {
                    Pages.Remove(page); selecting = true; strip.TabPages.Remove(tab); selecting = false;
                    strip.Visible = Pages.Count > 0;
                    if (PageRemoved != null) PageRemoved(this, new MdiTabPageEventArgs(page));
                };
                if (child.WindowState != FormWindowState.Maximized) child.WindowState = FormWindowState.Maximized;
                if (PageAdded != null) PageAdded(this, new MdiTabPageEventArgs(page));
            }
            var sel = SelectedPage;
            if (sel != null && strip.SelectedTab != sel.Tab) { selecting = true; strip.SelectedTab = sel.Tab; selecting = false; }
            strip.Visible = Pages.Count > 0;
            PlaceStrip();
            if (SelectedPageChanged != null) SelectedPageChanged(this, EventArgs.Empty);
        }
        /// <summary>Whether page i's header shows a Close button, as ClosePageButtonShowMode says.</summary>
        bool HasCloseButton(int i)
        {
            switch (ClosePageButtonShowMode)
            {
                case DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPageHeaders:
                case DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPagesAndTabControlHeader: return true;
                case DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeader:
                case DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeaderAndOnMouseHover: return i == strip.SelectedIndex;
                default: return false;
            }
        }
        Rectangle CloseButtonBounds(int i) { var r = strip.GetTabRect(i); return new Rectangle(r.Right - 18, r.Top + (r.Height - 14) / 2, 14, 14); }
        void DrawHeader(object sender, DrawItemEventArgs e)
        {
            var r = strip.GetTabRect(e.Index);
            TextRenderer.DrawText(e.Graphics, strip.TabPages[e.Index].Text, e.Font, new Rectangle(r.Left + 4, r.Top, r.Width - 22, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            if (HasCloseButton(e.Index)) TextRenderer.DrawText(e.Graphics, "\u00d7", e.Font, CloseButtonBounds(e.Index), SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
        }
        /// <summary>Keeps the tab strip docked innermost, next to the MDI area, inside the form's menus and bars.</summary>
        void PlaceStrip() { if (mdiParent.Controls.GetChildIndex(strip) != 0) strip.BringToFront(); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraBars.Navigation
{
    /// <summary>A page of a TabPane.</summary>
    public class NavigationPageBase : TabPage
    {
        public NavigationPageBase() { UseVisualStyleBackColor = true; }
        public string Caption { get { return Text; } set { Text = value; } }
        public string PageText { get { return Text; } set { Text = value; } }
    }
    public class TabNavigationPage : NavigationPageBase { }

    public class NavigationPageCollection : List<NavigationPageBase>
    {
        readonly TabPane owner;
        internal NavigationPageCollection(TabPane owner) { this.owner = owner; }
        public new void Add(NavigationPageBase page) { if (!Contains(page)) { base.Add(page); owner.Controls.Add(page); } }
        public void AddRange(NavigationPageBase[] pages) { foreach (var p in pages) Add(p); }
    }

    /// <summary>A tab control showing its navigation pages.</summary>
    public class TabPane : TabControl, ISupportInitialize
    {
        public TabPane() { Pages = new NavigationPageCollection(this); }
        public NavigationPageCollection Pages { get; private set; }
        public Size RegularSize { get; set; }
        public NavigationPageBase SelectedPage { get { return SelectedTab as NavigationPageBase; } set { SelectedTab = value; } }
        public int SelectedPageIndex { get { return SelectedIndex; } set { SelectedIndex = value; } }
        protected override Control.ControlCollection CreateControlsInstance() { return new PageControls(this); }
        class PageControls : TabControl.ControlCollection
        {
            public PageControls(TabPane owner) : base(owner) { }
            public override void Add(Control value) { if (!Contains(value)) base.Add(value); }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
