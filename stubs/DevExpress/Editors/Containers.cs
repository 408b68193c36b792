// Stands in for the DevExpress.XtraEditors buttons, labels and containers: SimpleButton, CheckButton, LabelControl,
// HyperlinkLabelControl, PanelControl, GroupControl (with custom header buttons), SidePanel, SplitContainerControl,
// SeparatorControl, XtraScrollableControl, ListBoxControl, CheckedListBoxControl, and the header-button types of
// DevExpress.XtraEditors.ButtonPanel / ButtonsPanelControl and DevExpress.XtraBars.Docking2010 that GroupControl uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles;
using ItemCheckEventHandler = DevExpress.XtraEditors.Controls.ItemCheckEventHandler;
using ItemCheckEventArgs = DevExpress.XtraEditors.Controls.ItemCheckEventArgs;

namespace DevExpress.XtraBars.Docking2010
{
    public enum ButtonStyle { PushButton, CheckButton }
    public class BaseButtonEventArgs : EventArgs
    {
        public BaseButtonEventArgs(DevExpress.XtraEditors.ButtonPanel.IBaseButton button) { Button = button; }
        public DevExpress.XtraEditors.ButtonPanel.IBaseButton Button { get; private set; }
    }
    public delegate void BaseButtonEventHandler(object sender, BaseButtonEventArgs e);
}

namespace DevExpress.XtraEditors.ButtonPanel
{
    public enum ImageLocation { Default, BeforeText, AfterText, AboveText, BelowText }
    public interface IButtonProperties
    {
        string Caption { get; set; }
        bool Visible { get; set; }
        bool Enabled { get; set; }
        bool Checked { get; set; }
        int VisibleIndex { get; set; }
        object Tag { get; set; }
        string ToolTip { get; set; }
        int GroupIndex { get; set; }
        DevExpress.XtraBars.Docking2010.ButtonStyle Style { get; set; }
        Image Image { get; set; }
    }
    public interface IBaseButton { IButtonProperties Properties { get; } bool IsChecked { get; } }

    public class ButtonProperties : IButtonProperties
    {
        internal Action Changed;
        bool visible = true, enabled = true, isChecked;
        public string Caption { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Changed?.Invoke(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Changed?.Invoke(); } }
        public bool Checked { get { return isChecked; } set { isChecked = value; Changed?.Invoke(); } }
        public int VisibleIndex { get; set; }
        public object Tag { get; set; }
        public string ToolTip { get; set; }
        public int GroupIndex { get; set; }
        public bool UseCaption { get; set; }
        public bool UseImage { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public DevExpress.XtraBars.Docking2010.ButtonStyle Style { get; set; }
        public Image Image { get; set; }
        public DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions ImageOptions { get; set; }
    }

    public class BaseButtonCollection : Collection<IBaseButton>
    {
        internal Action Changed;
        public void AddRange(IBaseButton[] buttons) { foreach (var b in buttons) Add(b); }
        protected override void InsertItem(int index, IBaseButton item) { base.InsertItem(index, item); var p = item.Properties as ButtonProperties; if (p != null) p.Changed = () => Changed?.Invoke(); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }
}

namespace DevExpress.XtraEditors.ButtonsPanelControl
{
    public class ButtonImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public int ImageIndex { get; set; } = -1;
        public object ImageList { get; set; }
        public DevExpress.XtraEditors.ButtonPanel.ImageLocation Location { get; set; }
    }

    /// <summary>A button in a GroupControl's header.</summary>
    public class GroupBoxButton : DevExpress.XtraEditors.ButtonPanel.IBaseButton
    {
        readonly DevExpress.XtraEditors.ButtonPanel.ButtonProperties props = new DevExpress.XtraEditors.ButtonPanel.ButtonProperties();
        public GroupBoxButton() { props.ImageOptions = new ButtonImageOptions(); props.UseCaption = true; props.UseImage = true; props.GroupIndex = -1; }
        public GroupBoxButton(string caption, bool useCaption, ButtonImageOptions imageOptions, object style, string toolTip, int visibleIndex,
            bool enabled, SuperToolTip superTip, bool useImage, bool isChecked, bool visible, object tag, int groupIndex) : this()
        {
            props.Caption = caption; props.UseCaption = useCaption; props.ImageOptions = imageOptions ?? new ButtonImageOptions();
            props.Image = props.ImageOptions.Image;
            props.Style = style is DevExpress.XtraBars.Docking2010.ButtonStyle ? (DevExpress.XtraBars.Docking2010.ButtonStyle)style : DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton;
            props.ToolTip = toolTip; props.VisibleIndex = visibleIndex; props.Enabled = enabled; props.SuperTip = superTip; props.UseImage = useImage;
            props.Checked = isChecked; props.Visible = visible; props.Tag = tag; props.GroupIndex = groupIndex;
        }
        public DevExpress.XtraEditors.ButtonPanel.IButtonProperties Properties { get { return props; } }
        public bool IsChecked { get { return props.Checked; } }
        public string Caption { get { return props.Caption; } set { props.Caption = value; } }
        public bool Visible { get { return props.Visible; } set { props.Visible = value; } }
        public bool Enabled { get { return props.Enabled; } set { props.Enabled = value; } }
        public bool Checked { get { return props.Checked; } set { props.Checked = value; } }
        public object Tag { get { return props.Tag; } set { props.Tag = value; } }
        public string ToolTip { get { return props.ToolTip; } set { props.ToolTip = value; } }
        public ButtonImageOptions ImageOptions { get { return props.ImageOptions; } }
        internal Image ShownImage { get { return props.ImageOptions != null && props.ImageOptions.Image != null ? props.ImageOptions.Image : props.Image; } }
    }
}

namespace DevExpress.XtraEditors
{
    using DevExpress.XtraEditors.ButtonPanel;
    using DevExpress.XtraEditors.ButtonsPanelControl;
    using DevExpress.XtraBars.Docking2010;

    internal static class Tips
    {
        static readonly ToolTip tip = new ToolTip();
        /// <summary>
        /// A SuperToolTip is shown here as the plain text of its ToString in an ordinary tool tip.
        /// DevExpress draws it as a rich tip with its own title and items.
        /// </summary>
        public static void Set(Control c, string text, SuperToolTip super) { tip.SetToolTip(c, super != null && !super.IsEmpty ? super.ToString() : text); }
    }

    public enum PaintStyles { Default, Light }

    public class SimpleButtonImageOptions : ImageCollectionImageOptions
    {
        public ImageLocation Location { get; set; }
        public ImageAlignToText ImageToTextAlignment { get; set; }
        public int ImageToTextIndent { get; set; }
        public bool AllowGlyphSkinning { get; set; }
        public ContentAlignment Alignment { get; set; }
    }

    /// <summary>A push button (a Windows Forms Button, so DialogResult and AcceptButton work) with the product's image and tool-tip settings.</summary>
    public class SimpleButton : Button, ISupportInitialize
    {
        string toolTip = ""; SuperToolTip superTip;
        public SimpleButton()
        {
            ImageOptions = new SimpleButtonImageOptions(); ImageOptions.Changed = ApplyImage;
            Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => ApplyAppearance();
            LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            UseVisualStyleBackColor = true; AllowFocus = true;
        }
        public SimpleButtonImageOptions ImageOptions { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        /// <summary>
        /// AppearanceHovered, AppearancePressed and AppearanceDisabled are never applied in this
        /// stub. DevExpress paints the button with them in those states.
        /// </summary>
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public bool AllowFocus { get { return GetStyle(ControlStyles.Selectable); } set { SetStyle(ControlStyles.Selectable, value); } }
        public string ToolTip { get { return toolTip; } set { toolTip = value ?? ""; Tips.Set(this, toolTip, superTip); } }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get { return superTip; } set { superTip = value; Tips.Set(this, toolTip, superTip); } }
        public ToolTipController ToolTipController { get; set; }
        public PaintStyles PaintStyle { get; set; }
        public BorderStyles ButtonStyle { get; set; }
        public IStyleController StyleController { get; set; }
        public bool AutoWidthInLayoutControl { get; set; }
        public bool AllowHtmlDraw { get; set; }
        public DefaultBoolean AllowGlyphSkinning { get; set; }
        public new ImageLocation ImageLocation { get { return ImageOptions.Location; } set { ImageOptions.Location = value; ApplyImage(); } }
        public new Image Image { get { return ImageOptions.Image; } set { ImageOptions.Image = value; } }
        public new int ImageIndex { get { return ImageOptions.ImageIndex; } set { ImageOptions.ImageIndex = value; } }
        public new object ImageList { get { return ImageOptions.ImageList; } set { ImageOptions.ImageList = value; } }
        void ApplyImage()
        {
            base.Image = ImageOptions.Resolve();
            switch (ImageOptions.Location)
            {
                case ImageLocation.TopCenter: ImageAlign = ContentAlignment.TopCenter; TextImageRelation = TextImageRelation.ImageAboveText; break;
                case ImageLocation.MiddleRight: ImageAlign = ContentAlignment.MiddleRight; TextImageRelation = TextImageRelation.TextBeforeImage; break;
                case ImageLocation.MiddleCenter: ImageAlign = ContentAlignment.MiddleCenter; TextImageRelation = string.IsNullOrEmpty(Text) ? TextImageRelation.Overlay : TextImageRelation.ImageBeforeText; break;
                default: ImageAlign = ContentAlignment.MiddleLeft; TextImageRelation = TextImageRelation.ImageBeforeText; break;
            }
        }
        void ApplyAppearance()
        {
            if (Appearance.Options.UseFont) Font = Appearance.Font;
            if (Appearance.Options.UseForeColor && !Appearance.ForeColor.IsEmpty) ForeColor = Appearance.ForeColor;
            if (Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty) BackColor = Appearance.BackColor;
            if (Appearance.Options.UseTextOptions)
            {
                var h = Appearance.TextOptions.HAlignment;
                TextAlign = h == HorzAlignment.Near ? ContentAlignment.MiddleLeft : h == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            }
        }
        public void BeginInit() { }
        public void EndInit() { ApplyImage(); }
        /// <summary>A modal dialog closes with the button's DialogResult after the Click handlers have run, unless they
        /// closed it themselves, as on .NET. Mono's Button gives the form its DialogResult before raising Click, and Mono's
        /// modal form raises its closing events as soon as it has one, before the button's own handler has run.</summary>
        protected override void OnClick(EventArgs e)
        {
            var form = FindForm(); var result = DialogResult;
            if (form == null || !form.Modal || result == DialogResult.None) { base.OnClick(e); return; }
            bool closed = false; FormClosingEventHandler seen = (s, a) => closed = true;
            form.FormClosing += seen; DialogResult = DialogResult.None;
            try { base.OnClick(e); } finally { DialogResult = result; form.FormClosing -= seen; }
            if (!closed && !form.IsDisposed) form.DialogResult = result;
        }
    }

    /// <summary>A toggle button: Checked, CheckedChanged, GroupIndex (one checked per group).</summary>
    public class CheckButton : SimpleButton
    {
        bool isChecked;
        public CheckButton() { GroupIndex = -1; }
        public event EventHandler CheckedChanged;
        public int GroupIndex { get; set; }
        public bool AllowAllUnchecked { get; set; }
        public bool Checked
        {
            get { return isChecked; }
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                if (value && GroupIndex >= 0 && Parent != null) foreach (Control c in Parent.Controls) { var o = c as CheckButton; if (o != null && o != this && o.GroupIndex == GroupIndex) o.Checked = false; }
                FlatStyle = value ? FlatStyle.Flat : FlatStyle.Standard;
                if (value) { FlatAppearance.BorderSize = 2; BackColor = SystemColors.ControlDark; } else { BackColor = Appearance.Options.UseBackColor ? Appearance.BackColor : Color.Empty; UseVisualStyleBackColor = true; }
                CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        protected override void OnClick(EventArgs e)
        {
            if (!(isChecked && GroupIndex >= 0 && !AllowAllUnchecked)) Checked = !isChecked;
            base.OnClick(e);
        }
    }

    public class LabelControlImageOptions : SimpleButtonImageOptions { }

    /// <summary>A label: text with the product's appearance, auto-size and simple HTML (tags are left out of what is drawn).</summary>
    public class LabelControl : Label, ISupportInitialize
    {
        LabelAutoSizeMode autoSizeMode;
        string toolTip = ""; SuperToolTip superTip;
        public LabelControl()
        {
            Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => ApplyAppearance();
            ImageOptions = new LabelControlImageOptions(); ImageOptions.Changed = () => base.Image = ImageOptions.Resolve();
            LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            AutoSize = true;
        }
        public AppearanceObject Appearance { get; private set; }
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public LabelControlImageOptions ImageOptions { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public LabelAutoSizeMode AutoSizeMode { get { return autoSizeMode; } set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; FitHeight(); } }
        public bool AllowHtmlString { get; set; }
        public new BorderStyles BorderStyle { get { return borderStyle; } set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder || value == BorderStyles.Default ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; } }
        BorderStyles borderStyle;
        public string ToolTip { get { return toolTip; } set { toolTip = value ?? ""; Tips.Set(this, toolTip, superTip); } }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get { return superTip; } set { superTip = value; Tips.Set(this, toolTip, superTip); } }
        public ToolTipController ToolTipController { get; set; }
        public ImageAlignToText ImageAlignToText { get; set; }
        /// <summary>
        /// LineVisible, LineOrientation, LineStyle, LineColor and ShowLineShadow are stored but
        /// draw nothing in this stub. DevExpress draws a line beside the label's text when
        /// LineVisible is set.
        /// </summary>
        public bool LineVisible { get; set; }
        public LabelLineOrientation LineOrientation { get; set; }
        public LineStyle LineStyle { get; set; }
        public Color LineColor { get; set; }
        public bool ShowLineShadow { get; set; }
        public IStyleController StyleController { get; set; }
        public HtmlImagesHolder HtmlImages { get; set; }
        public event HyperlinkClickEventHandler HyperlinkClick;
        protected void RaiseHyperlinkClick(HyperlinkClickEventArgs e) { HyperlinkClick?.Invoke(this, e); }
        internal static string StripHtml(string s) { return s == null ? "" : Regex.Replace(Regex.Replace(s, "<br\\s*/?>", "\n", RegexOptions.IgnoreCase), "<[^>]+>", ""); }
        protected string ShownText { get { return AllowHtmlString ? StripHtml(Text) : Text; } }
        void ApplyAppearance()
        {
            if (Appearance.Options.UseFont || !Appearance.IsFontDefault) base.Font = Appearance.Font;
            if (Appearance.Options.UseForeColor && !Appearance.ForeColor.IsEmpty) ForeColor = Appearance.ForeColor;
            if (Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty) { try { BackColor = Appearance.BackColor; } catch (ArgumentException) { } }
            if (Appearance.Image != null) base.Image = Appearance.Image;
            var t = Appearance.TextOptions;
            int col = t.HAlignment == HorzAlignment.Center ? 1 : t.HAlignment == HorzAlignment.Far ? 2 : 0;
            int row = t.VAlignment == VertAlignment.Center ? 1 : t.VAlignment == VertAlignment.Bottom ? 2 : 0;
            TextAlign = (ContentAlignment)(1 << (row * 4 + col));
            FitHeight();
        }
        // A label docked Fill keeps the size its container gives it, as the designers record it (its cell in a TablePanel).
        void FitHeight()
        {
            if (autoSizeMode != LabelAutoSizeMode.Vertical || Dock == DockStyle.Fill || Width <= 0) return;
            var s = TextRenderer.MeasureText(ShownText, Font, new Size(Width - Padding.Horizontal, int.MaxValue), TextFormatFlags.WordBreak);
            int h = s.Height + Padding.Vertical;
            if (h != Height && h > 0) Height = h;
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); FitHeight(); }
        protected override void OnResize(EventArgs e) { base.OnResize(e); FitHeight(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); FitHeight(); }
        public override Size GetPreferredSize(Size proposedSize)
        {
            if (!AllowHtmlString) return base.GetPreferredSize(proposedSize);
            var s = TextRenderer.MeasureText(ShownText, Font); return new Size(s.Width + Padding.Horizontal + 2, s.Height + Padding.Vertical);
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!AllowHtmlString) { base.OnPaint(e); return; }
            var flags = TextFormatFlags.WordBreak;
            if ((TextAlign & (ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter)) != 0) flags |= TextFormatFlags.HorizontalCenter;
            if ((TextAlign & (ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight)) != 0) flags |= TextFormatFlags.Right;
            if ((TextAlign & (ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight)) != 0) flags |= TextFormatFlags.VerticalCenter;
            TextRenderer.DrawText(e.Graphics, ShownText, Font, new Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical), Enabled ? ForeColor : SystemColors.GrayText, flags);
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
    public enum LabelLineOrientation { Default, Horizontal, Vertical }
    public enum LineStyle { Solid, Dash, Dot }
    public class HtmlImagesHolder { }

    public class HyperlinkClickEventArgs : EventArgs
    {
        public HyperlinkClickEventArgs() { }
        public string Link { get; set; }
        public string Text { get; set; }
        public MouseEventArgs MouseArgs { get; set; }
    }
    public delegate void HyperlinkClickEventHandler(object sender, HyperlinkClickEventArgs e);

    /// <summary>A label that reads like a link: a click raises HyperlinkClick with the href of its &lt;href&gt; tag (or the text).</summary>
    public class HyperlinkLabelControl : LabelControl
    {
        public HyperlinkLabelControl() { AllowHtmlString = true; Cursor = Cursors.Hand; ForeColor = Color.Blue; LinkVisited = false; }
        public bool LinkVisited { get; set; }
        public event LinkLabelLinkClickedEventHandler LinkClicked;
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            // Any click on the label counts here, wherever it lands, and only the first href tag
            // is read. DevExpress raises HyperlinkClick for the link under the pointer. MouseArgs
            // is left null in this stub.
            var m = Regex.Match(Text ?? "", "<href\\s*=\\s*\"?([^\">]*)\"?>(.*?)</href>", RegexOptions.IgnoreCase);
            var a = new HyperlinkClickEventArgs { Link = m.Success ? m.Groups[1].Value : Text, Text = m.Success ? m.Groups[2].Value : ShownText };
            RaiseHyperlinkClick(a);
            LinkClicked?.Invoke(this, new LinkLabelLinkClickedEventArgs(null));
        }
    }
}

namespace DevExpress.Utils
{
    public class HyperlinkClickEventArgs : DevExpress.XtraEditors.HyperlinkClickEventArgs { }
}

namespace DevExpress.XtraEditors
{
    using DevExpress.XtraEditors.ButtonPanel;
    using DevExpress.XtraEditors.ButtonsPanelControl;
    using DevExpress.XtraBars.Docking2010;

    /// <summary>A panel with the product's border and appearance settings.</summary>
    public class PanelControl : Panel, ISupportInitialize
    {
        BorderStyles borderStyle;
        public PanelControl()
        {
            Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => { if (Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty) BackColor = Appearance.BackColor; if (Appearance.Options.UseFont) Font = Appearance.Font; };
            LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            BorderStyle = BorderStyles.Default;
        }
        public AppearanceObject Appearance { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
        /// <summary>
        /// ContentImage becomes the Windows Forms background image, with its default tiled layout.
        /// ContentImageAlignment is stored but unused here, where DevExpress draws one copy of the
        /// image at that alignment.
        /// </summary>
        public Image ContentImage { get { return BackgroundImage; } set { BackgroundImage = value; } }
        public ContentAlignment ContentImageAlignment { get; set; }
        public bool UseDisabledStatePainting { get; set; }
        public string ToolTip { get; set; }
        public IStyleController StyleController { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class SidePanel : PanelControl
    {
        public SidePanel() { BorderStyle = BorderStyles.NoBorder; }
        /// <summary>
        /// AllowResize is stored but gives no sizing edge in this stub. DevExpress lets the user
        /// drag the panel's inner edge when it is set.
        /// </summary>
        public bool AllowResize { get; set; }
    }

    public class XtraPanel : PanelControl { }

    /// <summary>A panel whose contents scroll.</summary>
    public class XtraScrollableControl : ScrollableControl, ISupportInitialize
    {
        public XtraScrollableControl() { AutoScroll = true; Appearance = new AppearanceObject(); LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this); }
        public AppearanceObject Appearance { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public bool FireScrollEventOnMouseWheel { get; set; }
        public bool AlwaysScrollActiveControlIntoView { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A thin line that separates its neighbours.</summary>
    public class SeparatorControl : Control, ISupportInitialize
    {
        public SeparatorControl() { SetStyle(ControlStyles.Selectable, false); TabStop = false; Size = new Size(100, 19); Padding = new Padding(9); LineColor = SystemColors.ControlDark; LineThickness = 1; }
        public Orientation LineOrientation { get; set; }
        public Color LineColor { get; set; }
        public int LineThickness { get; set; }
        public DevExpress.Drawing.DXFont Font2 { get; set; }
        public bool AutoSizeMode { get; set; }
        public LineStyle LineStyle { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = ClientRectangle; r = new Rectangle(r.Left + Padding.Left, r.Top + Padding.Top, Math.Max(0, r.Width - Padding.Horizontal), Math.Max(0, r.Height - Padding.Vertical));
            using (var pen = new Pen(LineColor, LineThickness))
                if (LineOrientation == Orientation.Vertical) e.Graphics.DrawLine(pen, r.Left + r.Width / 2, r.Top, r.Left + r.Width / 2, r.Bottom);
                else e.Graphics.DrawLine(pen, r.Left, r.Top + r.Height / 2, r.Right, r.Top + r.Height / 2);
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class GroupCaptionImageOptions : ImageCollectionImageOptions { public GroupElementLocation Location { get; set; } public Padding Padding { get; set; } }

    /// <summary>A panel with a caption bar; the caption bar carries CustomHeaderButtons, whose clicks raise CustomButtonClick.</summary>
    public class GroupControl : PanelControl
    {
        const int HeaderHeight = 22;
        bool showCaption = true;
        readonly List<KeyValuePair<IBaseButton, Rectangle>> buttonRects = new List<KeyValuePair<IBaseButton, Rectangle>>();
        public GroupControl()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            AppearanceCaption = new AppearanceObject(); AppearanceCaption.Changed += (s, e) => Invalidate();
            CaptionImageOptions = new GroupCaptionImageOptions(); CaptionImageOptions.Changed = Invalidate;
            CustomHeaderButtons = new BaseButtonCollection(); CustomHeaderButtons.Changed = Invalidate;
            base.BorderStyle = BorderStyles.Simple;
            Padding = new Padding(2, HeaderHeight + 1, 2, 2);
        }
        public AppearanceObject AppearanceCaption { get; private set; }
        public GroupCaptionImageOptions CaptionImageOptions { get; private set; }
        public Image CaptionImage { get { return CaptionImageOptions.Image; } set { CaptionImageOptions.Image = value; } }
        public BaseButtonCollection CustomHeaderButtons { get; private set; }
        public GroupElementLocation CustomHeaderButtonsLocation { get; set; }
        /// <summary>
        /// CaptionLocation and GroupStyle are stored but unused in this stub. The caption is always
        /// painted as a 22-pixel bar along the top, where DevExpress can place it on any side and
        /// style it by GroupStyle.
        /// </summary>
        public Locations CaptionLocation { get; set; }
        public GroupStyle GroupStyle { get; set; }
        public int ButtonInterval { get; set; } = 2;
        public object Images { get; set; }
        public object HtmlImages { get; set; }
        public bool AllowHtmlText { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public bool ShowCaption { get { return showCaption; } set { showCaption = value; Padding = new Padding(2, value ? HeaderHeight + 1 : 2, 2, 2); Invalidate(); } }
        public event BaseButtonEventHandler CustomButtonClick;
        public event BaseButtonEventHandler CustomButtonChecked;
        public event BaseButtonEventHandler CustomButtonUnchecked;
        public override string Text { get { return base.Text; } set { base.Text = value; Invalidate(); } }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            buttonRects.Clear();
            if (!showCaption) return;
            var g = e.Graphics;
            var header = new Rectangle(0, 0, Width, HeaderHeight);
            using (var b = new SolidBrush(AppearanceCaption.Options.UseBackColor && !AppearanceCaption.BackColor.IsEmpty ? AppearanceCaption.BackColor : SystemColors.ControlLight)) g.FillRectangle(b, header);
            g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight, Width, HeaderHeight);
            int x = 4;
            var img = CaptionImageOptions.Resolve();
            if (img != null) { g.DrawImage(img, new Rectangle(x, (HeaderHeight - 16) / 2, 16, 16)); x += 20; }
            var font = AppearanceCaption.Options.UseFont || !AppearanceCaption.IsFontDefault ? AppearanceCaption.Font : Font;
            // Tags are taken out of the caption here whether or not AllowHtmlText is set.
            // DevExpress shows the tags as plain text unless AllowHtmlText is set.
            var textSize = TextRenderer.MeasureText(LabelControl.StripHtml(Text), font);
            TextRenderer.DrawText(g, LabelControl.StripHtml(Text), font, new Rectangle(x, 0, Math.Max(0, Width - x), HeaderHeight), AppearanceCaption.Options.UseForeColor && !AppearanceCaption.ForeColor.IsEmpty ? AppearanceCaption.ForeColor : ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            int bx = CustomHeaderButtonsLocation == GroupElementLocation.AfterText ? x + textSize.Width + 6 : Width - 4;
            var shown = new List<IBaseButton>(); foreach (var b in CustomHeaderButtons) if (b.Properties.Visible) shown.Add(b);
            if (CustomHeaderButtonsLocation != GroupElementLocation.AfterText) shown.Reverse();
            foreach (var b in shown)
            {
                var gb = b as GroupBoxButton;
                var bimg = gb != null ? gb.ShownImage : b.Properties.Image;
                string cap = gb != null && !((ButtonProperties)gb.Properties).UseCaption ? "" : b.Properties.Caption ?? "";
                int w = (bimg != null ? 18 : 0) + (cap.Length > 0 ? TextRenderer.MeasureText(cap, Font).Width + 4 : 0); if (w == 0) w = 18;
                var r = CustomHeaderButtonsLocation == GroupElementLocation.AfterText ? new Rectangle(bx, 2, w, HeaderHeight - 4) : new Rectangle(bx - w, 2, w, HeaderHeight - 4);
                bx = CustomHeaderButtonsLocation == GroupElementLocation.AfterText ? bx + w + ButtonInterval : bx - w - ButtonInterval;
                if (b.Properties.Checked) g.FillRectangle(SystemBrushes.ControlDark, r);
                // A frame shows where the button is, whatever its image.
                ControlPaint.DrawBorder(g, r, SystemColors.ControlDark, ButtonBorderStyle.Solid);
                if (bimg != null) g.DrawImage(bimg, new Rectangle(r.Left + 1, r.Top + (r.Height - 16) / 2, 16, 16));
                if (cap.Length > 0) TextRenderer.DrawText(g, cap, Font, new Rectangle(r.Left + (bimg != null ? 18 : 0), r.Top, r.Width, r.Height), b.Properties.Enabled ? ForeColor : SystemColors.GrayText, TextFormatFlags.VerticalCenter);
                buttonRects.Add(new KeyValuePair<IBaseButton, Rectangle>(b, r));
            }
        }
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            foreach (var kv in buttonRects)
                if (kv.Value.Contains(e.Location) && kv.Key.Properties.Enabled) { PerformClick(kv.Key); break; }
        }
        /// <summary>Clicks a header button: a check button toggles (raising CustomButtonChecked/Unchecked), then CustomButtonClick.</summary>
        public void PerformClick(IBaseButton button)
        {
            var a = new BaseButtonEventArgs(button);
            if (button.Properties.Style == ButtonStyle.CheckButton)
            {
                button.Properties.Checked = !button.Properties.Checked;
                if (button.Properties.Checked && button.Properties.GroupIndex >= 0)
                    foreach (var o in CustomHeaderButtons) if (o != button && o.Properties.GroupIndex == button.Properties.GroupIndex) o.Properties.Checked = false;
                if (button.Properties.Checked) CustomButtonChecked?.Invoke(this, a); else CustomButtonUnchecked?.Invoke(this, a);
            }
            CustomButtonClick?.Invoke(this, a);
            Invalidate();
        }
        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            foreach (var kv in buttonRects)
                if (kv.Value.Contains(e.Location)) { var t = kv.Key.Properties.ToolTip ?? ""; if (tip.GetToolTip(this) != t) tip.SetToolTip(this, t); return; }
            if (tip.GetToolTip(this) != "") tip.SetToolTip(this, "");
        }
        readonly ToolTip tip = new ToolTip();
    }
    public enum GroupStyle { Default, Standard, Title, Light, Card }

    public class SplitGroupPanel : PanelControl
    {
        public SplitGroupPanel() { BorderStyle = BorderStyles.NoBorder; }
        public bool ShowCaption { get; set; }
        public GroupCaptionImageOptions CaptionImageOptions { get; } = new GroupCaptionImageOptions();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        /// <summary>
        /// MinSize is stored but never limits the splitter in this stub. ShowCaption and the
        /// caption settings draw no caption on the panel either, unlike DevExpress.
        /// </summary>
        public int MinSize { get; set; }
    }

    /// <summary>Two panels beside (Horizontal) or above each other, split by a movable bar.</summary>
    public class SplitContainerControl : Control, ISupportInitialize
    {
        readonly SplitGroupPanel panel1 = new SplitGroupPanel { Text = "Panel1" }, panel2 = new SplitGroupPanel { Text = "Panel2" };
        readonly Splitter splitter = new Splitter();
        bool horizontal = true; int position = 100; SplitFixedPanel fixedPanel = SplitFixedPanel.Panel1; SplitPanelVisibility visibility;
        bool arranging;
        public SplitContainerControl()
        {
            Controls.Add(panel2); Controls.Add(splitter); Controls.Add(panel1);
            splitter.SplitterMoved += (s, e) => { if (arranging) return; var fixedP = fixedPanel == SplitFixedPanel.Panel2 ? panel2 : panel1; position = horizontal ? fixedP.Width : fixedP.Height; SplitterPositionChanged?.Invoke(this, EventArgs.Empty); SplitterMoved?.Invoke(this, EventArgs.Empty); };
            Size = new Size(400, 200);
            Arrange();
        }
        public SplitGroupPanel Panel1 { get { return panel1; } }
        public SplitGroupPanel Panel2 { get { return panel2; } }
        public bool Horizontal { get { return horizontal; } set { horizontal = value; Arrange(); } }
        public int SplitterPosition { get { return position; } set { position = value; Arrange(); SplitterPositionChanged?.Invoke(this, EventArgs.Empty); } }
        public SplitFixedPanel FixedPanel { get { return fixedPanel; } set { fixedPanel = value; Arrange(); } }
        public SplitPanelVisibility PanelVisibility { get { return visibility; } set { visibility = value; Arrange(); } }
        public bool IsSplitterFixed { get { return !splitter.Enabled; } set { splitter.Enabled = !value; } }
        public bool Collapsed { get; set; }
        public SplitCollapsePanel CollapsePanel { get; set; }
        public bool ShowSplitGlyph { get; set; }
        public GroupCaptionImageOptions CaptionImageOptions { get; } = new GroupCaptionImageOptions();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public event EventHandler SplitterPositionChanged;
        public event EventHandler SplitterMoved;
        public event EventHandler SplitGroupPanelCollapsed;
        void Arrange()
        {
            arranging = true;
            SuspendLayout();
            var fixedP = fixedPanel == SplitFixedPanel.Panel2 ? panel2 : panel1;
            var other = fixedP == panel1 ? panel2 : panel1;
            bool fixedFirst = fixedP == panel1;
            fixedP.Dock = horizontal ? (fixedFirst ? DockStyle.Left : DockStyle.Right) : (fixedFirst ? DockStyle.Top : DockStyle.Bottom);
            splitter.Dock = fixedP.Dock;
            other.Dock = DockStyle.Fill;
            if (horizontal) fixedP.Width = Math.Max(0, position); else fixedP.Height = Math.Max(0, position);
            Controls.SetChildIndex(other, 0); Controls.SetChildIndex(splitter, 1); Controls.SetChildIndex(fixedP, 2);
            panel1.Visible = visibility != SplitPanelVisibility.Panel2;
            panel2.Visible = visibility != SplitPanelVisibility.Panel1;
            splitter.Visible = visibility == SplitPanelVisibility.Both;
            if (visibility != SplitPanelVisibility.Both) (visibility == SplitPanelVisibility.Panel1 ? panel1 : panel2).Dock = DockStyle.Fill;
            ResumeLayout();
            arranging = false;
        }
        /// <summary>
        /// Only the Collapsed flag changes here. No panel is hidden and SplitGroupPanelCollapsed is
        /// never raised, where DevExpress collapses the panel named by CollapsePanel.
        /// </summary>
        public void SetPanelCollapsed(bool collapsed) { Collapsed = collapsed; }
        public void BeginInit() { }
        public void EndInit() { Arrange(); }
    }
    public enum SplitCollapsePanel { None, Panel1, Panel2 }

    /// <summary>A list box (a Windows Forms ListBox): Items or DataSource shown by DisplayMember, SelectedValue by ValueMember.</summary>
    public class ListBoxControl : ListBox, ISupportInitialize
    {
        string toolTip = "";
        public ListBoxControl() { Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => { if (Appearance.Options.UseFont) Font = Appearance.Font; }; IntegralHeight = false; }
        public AppearanceObject Appearance { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public string ToolTip { get { return toolTip; } set { toolTip = value ?? ""; Tips.Set(this, toolTip, null); } }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public bool HotTrackItems { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public BorderStyles BorderStyle2 { get; set; }
        public int ItemCount { get { return Items.Count; } }
        public object GetItem(int index) { return index >= 0 && index < Items.Count ? Items[index] : null; }
        public object GetItemValue(int index) { var i = GetItem(index); var lb = i as ListBoxItem; if (lb != null) return lb.Value; return string.IsNullOrEmpty(ValueMember) ? i : DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase.GetFieldValue(i, ValueMember); }
        /// <summary>The selected item's value, with a data source or without one (the ListBox below gives none without).</summary>
        public new object SelectedValue { get { return DataSource != null ? base.SelectedValue : GetItemValue(SelectedIndex); } }
        public void SetSelected(int index, bool value, bool multi) { SetSelected(index, value); }
        public void UnSelectAll() { ClearSelected(); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A list box whose items carry an image index.</summary>
    public class ImageListBoxControl : ListBoxControl
    {
        public ImageListBoxControl() { ValueMember = "Value"; DisplayMember = "Description"; }
        /// <summary>
        /// ImageList and each item's ImageIndex are stored but no image is drawn in this stub.
        /// DevExpress shows the image beside each item.
        /// </summary>
        public object ImageList { get; set; }
        public new ImageListBoxItemCollection Items { get { return new ImageListBoxItemCollection(base.Items); } }
    }
    public class ImageListBoxItem
    {
        public ImageListBoxItem() { }
        public ImageListBoxItem(object value) : this(value, -1) { }
        public ImageListBoxItem(object value, int imageIndex) { Value = value; ImageIndex = imageIndex; }
        public ImageListBoxItem(object value, string description, int imageIndex) { Value = value; Description = description; ImageIndex = imageIndex; }
        public object Value { get; set; }
        public int ImageIndex { get; set; }
        public string description;
        public string Description { get { return description ?? Convert.ToString(Value); } set { description = value; } }
        public object Tag { get; set; }
        public override string ToString() { return Description; }
    }
    public class ImageListBoxItemCollection : IEnumerable
    {
        readonly ListBox.ObjectCollection items;
        internal ImageListBoxItemCollection(ListBox.ObjectCollection items) { this.items = items; }
        public int Count { get { return items.Count; } }
        public ImageListBoxItem this[int index] { get { return items[index] as ImageListBoxItem ?? new ImageListBoxItem(items[index]); } }
        public int Add(object value) { return items.Add(value as ImageListBoxItem ?? new ImageListBoxItem(value)); }
        public int Add(object value, int imageIndex) { return items.Add(new ImageListBoxItem(value, imageIndex)); }
        public int Add(object value, string description, int imageIndex) { return items.Add(new ImageListBoxItem(value, description, imageIndex)); }
        public void AddRange(ImageListBoxItem[] list) { foreach (var i in list) items.Add(i); }
        public void Clear() { items.Clear(); }
        public void RemoveAt(int index) { items.RemoveAt(index); }
        public void Remove(object item) { items.Remove(item); }
        public void Insert(int index, object item) { items.Insert(index, item as ImageListBoxItem ?? new ImageListBoxItem(item)); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    /// <summary>A list of check boxes (a Windows Forms CheckedListBox) holding CheckedListBoxItem entries.</summary>
    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        bool syncing;
        SelectionMode selectionMode = SelectionMode.One;
        public CheckedListBoxControl()
        {
            CheckOnClick = true; IntegralHeight = false;
            base.ItemCheck += (s, e) =>
            {
                if (syncing) return;
                var item = base.Items[e.Index] as CheckedListBoxItem; if (item != null) { var h = item.StateChanged; item.StateChanged = null; item.CheckState = e.NewValue; item.StateChanged = h; }
                var a = new ItemCheckEventArgs(e.Index, e.NewValue);
                // ItemCheck is posted so that it runs after Windows Forms has applied the new
                // state. A handler reading the list then sees the change made, as with DevExpress,
                // whose ItemCheck follows the change. Before the list has a window handle it runs
                // at once instead, ahead of the change.
                BeginInvokeSafe(() => ItemCheck?.Invoke(this, a));
            };
            Appearance = new AppearanceObject(); Appearance.Changed += (s, e) => { if (Appearance.Options.UseFont) Font = Appearance.Font; };
        }
        void BeginInvokeSafe(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        public AppearanceObject Appearance { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public new event ItemCheckEventHandler ItemCheck;
        /// <summary>
        /// ItemChecking is never raised in this stub. DevExpress raises it before a check state
        /// changes, so that a handler can cancel the change.
        /// </summary>
        public event ItemCheckingEventHandler ItemChecking;
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public bool HotTrackItems { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public bool CheckOnClickValue { get; set; }
        /// <summary>Any selection mode, multiple ones included; the Windows Forms check list below selects one item at a time.</summary>
        public new SelectionMode SelectionMode
        {
            get { return selectionMode; }
            set { selectionMode = value; base.SelectionMode = value == SelectionMode.None ? SelectionMode.None : SelectionMode.One; }
        }
        public new CheckedItemsView Items { get { return new CheckedItemsView(this); } }
        internal ObjectCollection BaseItems { get { return base.Items; } }
        internal void Sync(int index) { var item = base.Items[index] as CheckedListBoxItem; if (item == null) return; syncing = true; SetItemCheckState(index, item.CheckState); syncing = false; }
        public int CheckedItemsCount { get { return base.CheckedItems.Count; } }
        public CheckState GetItemCheckState2(int index) { return GetItemCheckState(index); }
        public object GetItemValue(int index) { var i = base.Items[index] as CheckedListBoxItem; return i != null ? i.Value : base.Items[index]; }
        public void CheckAll() { for (int i = 0; i < base.Items.Count; i++) SetItemChecked(i, true); }
        public void UnCheckAll() { for (int i = 0; i < base.Items.Count; i++) SetItemChecked(i, false); }
        public void SetItemCheckState2(int index, CheckState s) { SetItemCheckState(index, s); }
        public int ItemCount { get { return base.Items.Count; } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The Items of a CheckedListBoxControl: CheckedListBoxItem entries whose CheckState follows the check boxes.</summary>
    public class CheckedItemsView : IEnumerable
    {
        readonly CheckedListBoxControl owner;
        internal CheckedItemsView(CheckedListBoxControl owner) { this.owner = owner; }
        public int Count { get { return owner.BaseItems.Count; } }
        public CheckedListBoxItem this[int index] { get { return Wrap(index); } set { owner.BaseItems[index] = value; owner.Sync(index); } }
        CheckedListBoxItem Wrap(int index)
        {
            var o = owner.BaseItems[index];
            var i = o as CheckedListBoxItem;
            if (i == null) { i = new CheckedListBoxItem(o); }
            i.StateChanged = null;
            i.CheckState = owner.GetItemCheckState(index);
            var view = owner;
            i.StateChanged = item => { int k = view.BaseItems.IndexOf(item); if (k >= 0) view.Sync(k); };
            return i;
        }
        public CheckedListBoxItem this[object value] { get { int k = IndexOf(value); return k < 0 ? null : Wrap(k); } }
        public int Add(object item) { var i = item as CheckedListBoxItem ?? new CheckedListBoxItem(item); int k = owner.BaseItems.Add(i); owner.Sync(k); return k; }
        public int Add(object value, bool isChecked) { return Add(new CheckedListBoxItem(value, isChecked)); }
        public int Add(object value, string description) { return Add(new CheckedListBoxItem(value, description)); }
        public int Add(object value, CheckState state, bool enabled) { return Add(new CheckedListBoxItem(value, null, state, enabled)); }
        public int Add(object value, CheckState state) { return Add(new CheckedListBoxItem(value, null, state, true)); }
        public int Add(object value, string description, CheckState state, bool enabled) { return Add(new CheckedListBoxItem(value, description, state, enabled)); }
        public void AddRange(CheckedListBoxItem[] items) { foreach (var i in items) Add(i); }
        public void AddRange(object[] items) { foreach (var i in items) Add(i); }
        public void Clear() { owner.BaseItems.Clear(); }
        public void Remove(object item) { owner.BaseItems.Remove(item); }
        public void RemoveAt(int index) { owner.BaseItems.RemoveAt(index); }
        public void Insert(int index, object item) { var i = item as CheckedListBoxItem ?? new CheckedListBoxItem(item); owner.BaseItems.Insert(index, i); owner.Sync(index); }
        public bool Contains(object item) { return IndexOf(item) >= 0; }
        public int IndexOf(object item) { for (int i = 0; i < Count; i++) { var o = owner.BaseItems[i]; if (Equals(o, item) || (o is CheckedListBoxItem && Equals(((CheckedListBoxItem)o).Value, item))) return i; } return -1; }
        public void BeginUpdate() { owner.BeginUpdate(); }
        public void EndUpdate() { owner.EndUpdate(); }
        public List<object> GetCheckedValues() { var l = new List<object>(); for (int i = 0; i < Count; i++) if (owner.GetItemChecked(i)) l.Add(Wrap(i).Value); return l; }
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return Wrap(i); }
    }

    /// <summary>A panel that a pop-up container editor shows.</summary>
    public class PopupContainerControl : PanelControl { }

    public class StyleController : Component, IStyleController, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public StyleController() { }
        public StyleController(IContainer container) { if (container != null) container.Add(this); }
        /// <summary>
        /// These appearances reach no control in this stub. The controls store StyleController but
        /// never read it, where DevExpress gives every linked control the controller's look.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public BorderStyles BorderStyle { get; set; }
        public BorderStyles ButtonsStyle { get; set; }
        public BorderStyles PopupBorderStyle { get; set; }
    }

}
