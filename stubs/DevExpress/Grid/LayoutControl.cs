// Stands in for DevExpress.XtraLayout: LayoutControl, a container that shows the controls of its layout
// items where the items place them, and its items and groups (LayoutControlItem, LayoutControlGroup,
// EmptySpaceItem, TabbedControlGroup), which keep the layout settings the designers set.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorz, SupportVert, Custom }
    public enum TextAlignModeItem { UseParentOptions, AutoSize, CustomSize, AutoSizeInLayoutControl }
    public enum TextAlignModeGroup { UseParentOptions, AlignLocal, AlignWithChildren, AutoSize, CustomSize }

    public class OptionsCustomizationForm
    {
        public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; }
        public bool ShowPropertyGrid { get; set; }
    }

    /// <summary>The container of layout items; as a style controller, the appearance its controls share.</summary>
    public class LayoutControl : ContainerControl, ISupportInitialize, DevExpress.XtraEditors.IStyleController
    {
        LayoutControlGroup root;
        readonly AppearanceObject controlAppearance = new AppearanceObject();
        AppearanceObject DevExpress.XtraEditors.IStyleController.Appearance { get { return controlAppearance; } }

        public LayoutControl() { }
        /// <summary>
        /// Root starts null in this stub, so until it is set, AddItem puts the control in Controls
        /// but adds its item to no group. In DevExpress, a new LayoutControl already has a root
        /// group.
        /// </summary>
        public LayoutControlGroup Root
        {
            get { return root; }
            set { root = value; if (value != null) value.Owner = this; }
        }
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public List<BaseLayoutItem> HiddenItems { get; } = new List<BaseLayoutItem>();
        public bool AllowCustomization { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() { SuspendLayout(); }
        public void EndUpdate() { ResumeLayout(); }
        public LayoutControlItem AddItem(string text, Control control)
        {
            Controls.Add(control);
            var item = new LayoutControlItem { Text = text, Control = control };
            if (root != null) root.Items.Add(item);
            return item;
        }
    }

    /// <summary>A part of a layout: its place, size and caption.</summary>
    public abstract class BaseLayoutItem : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string Name { get; set; }
        public string Text { get; set; }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public Size TextSize { get; set; }
        public bool TextVisible { get; set; } = true;
        public Locations TextLocation { get; set; }
        public int TextToControlDistance { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public bool AllowHotTrack { get; set; } = true;
        public Utils.Padding Padding { get; set; }
        public Utils.Padding Spacing { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public LayoutGroup Parent { get; internal set; }
        public object Tag { get; set; }
        public string Tooltip { get; set; }
        public bool Visible { get { return Visibility != Utils.LayoutVisibility.Never; } }
        public virtual Utils.LayoutVisibility Visibility { get; set; }
        public int Width { get { return Size.Width; } set { Size = new Size(value, Size.Height); } }
        public int Height { get { return Size.Height; } set { Size = new Size(Size.Width, value); } }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public Control Control
        {
            get { return control; }
            set { control = value; if (control != null) control.Visible = Visibility != Utils.LayoutVisibility.Never; }
        }
        public override Utils.LayoutVisibility Visibility
        {
            get { return base.Visibility; }
            set { base.Visibility = value; if (control != null) control.Visible = value != Utils.LayoutVisibility.Never; }
        }
        public VertAlignment ContentVertAlignment { get; set; }
        public HorzAlignment ContentHorzAlignment { get; set; }
        public TextAlignModeItem TextAlignMode { get; set; }
        public AppearanceObject AppearanceItemCaptionDisabled { get; } = new AppearanceObject();
    }

    public class EmptySpaceItem : BaseLayoutItem { }
    public class SimpleSeparator : BaseLayoutItem { }
    public class SimpleLabelItem : BaseLayoutItem { }
    public class SplitterItem : BaseLayoutItem { }

    public class LayoutGroupItemCollection : List<BaseLayoutItem>
    {
        readonly LayoutGroup group;
        internal LayoutGroupItemCollection(LayoutGroup group) { this.group = group; }
        public new void Add(BaseLayoutItem item) { base.Add(item); item.Parent = group; }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
    }

    public class OptionsItemText
    {
        public bool AlignControlsWithHiddenText { get; set; }
        public int TextToControlDistance { get; set; }
        public TextAlignModeGroup TextAlignMode { get; set; }
    }

    public class LayoutGroup : BaseLayoutItem
    {
        public LayoutGroup() { Items = new LayoutGroupItemCollection(this); }
        public LayoutGroupItemCollection Items { get; private set; }
        public bool GroupBordersVisible { get; set; } = true;
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public GroupElementLocation HeaderButtonsLocation { get; set; }
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        public bool ExpandButtonVisible { get; set; }
        public bool Expanded { get; set; } = true;
        internal LayoutControl Owner { get; set; }
        /// <summary>
        /// This adds the item only to the group's list. Its control is not put into any
        /// LayoutControl's Controls, so it is not shown unless it is added there separately. In
        /// DevExpress, the layout control takes in the controls of the items it holds.
        /// </summary>
        public LayoutControlItem AddItem(string text, Control control)
        {
            var item = new LayoutControlItem { Text = text, Control = control };
            Items.Add(item);
            return item;
        }
        public LayoutControlGroup AddGroup(string text) { var g = new LayoutControlGroup { Text = text }; Items.Add(g); return g; }
    }

    public class LayoutControlGroup : LayoutGroup { }

    public class TabbedGroup : BaseLayoutItem
    {
        public List<LayoutControlGroup> TabPages { get; } = new List<LayoutControlGroup>();
        public LayoutControlGroup SelectedTabPage { get; set; }
        public int SelectedTabPageIndex { get { return SelectedTabPage == null ? -1 : TabPages.IndexOf(SelectedTabPage); } }
    }

    public class TabbedControlGroup : TabbedGroup { }
}

namespace DevExpress.XtraLayout.Utils
{
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }

    /// <summary>Space around a layout item, as the designers set it.</summary>
    public struct Padding
    {
        public Padding(int all) : this(all, all, all, all) { }
        public Padding(int left, int right, int top, int bottom) : this() { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get { return Left; } set { Left = Right = Top = Bottom = value; } }
        public static readonly Padding Empty = new Padding(0);
    }
}
