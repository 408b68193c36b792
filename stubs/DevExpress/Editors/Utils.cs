// Stands in for DevExpress.Utils: appearance objects, text options, tool tips, image collections,
// formats and the small value types (PointFloat, KeyShortcut) that the program's designers set.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    /// <summary>
    /// Fills in for DevExpress utility types using Windows Forms parts. Appearance setters, and
    /// text alignment changes passed through TextOptions, raise AppearanceObject.Changed.
    /// ToolTipController shows every tip through one Windows Forms ToolTip, and super tips become
    /// plain text, one line per non-empty item. Images added to an ImageCollection also go into its
    /// Windows Forms ImageList, under their name when one is given. That ImageList is what controls
    /// draw from.
    /// </summary>
    public enum DefaultBoolean { True = 0, False = 1, Default = 2 }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HKeyPrefix { Default, None, Show, Hide }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipAnchor { Default, Object, Cursor }
    public enum ToolTipType { Default, Standard, SuperTip, Flyout }
    public enum ToolTipLocation { Default, BottomLeft, BottomCenter, BottomRight, TopLeft, TopCenter, TopRight, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom }
    public enum GroupElementLocation { Default, BeforeText, AfterText }
    public enum Locations { Default, Left, Top, Right, Bottom }
    public enum DXAutoScaleMode { Default, None, Font }

    public class TextOptions
    {
        HorzAlignment hAlignment; VertAlignment vAlignment;
        internal Action Changed;
        public HorzAlignment HAlignment { get { return hAlignment; } set { hAlignment = value; Changed?.Invoke(); } }
        public VertAlignment VAlignment { get { return vAlignment; } set { vAlignment = value; Changed?.Invoke(); } }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }
        public HKeyPrefix HotkeyPrefix { get; set; }
        public void Assign(TextOptions o) { HAlignment = o.HAlignment; VAlignment = o.VAlignment; WordWrap = o.WordWrap; Trimming = o.Trimming; HotkeyPrefix = o.HotkeyPrefix; }
        public ContentAlignment ToContentAlignment()
        {
            int col = HAlignment == HorzAlignment.Center ? 1 : HAlignment == HorzAlignment.Far ? 2 : 0;
            int row = VAlignment == VertAlignment.Top ? 0 : VAlignment == VertAlignment.Bottom ? 2 : 1;
            return (ContentAlignment)(1 << (row * 4 + col));
        }
    }

    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseImage { get; set; }
        public void Reset() { UseFont = UseForeColor = UseBackColor = UseBorderColor = UseTextOptions = UseImage = false; }
    }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class AppearanceObject : IDisposable
    {
        Font font;
        Color foreColor, backColor, backColor2, borderColor;
        public event EventHandler Changed;
        public AppearanceObject() { Options = new AppearanceOptions(); TextOptions = new TextOptions { Changed = OnChanged }; }
        public AppearanceOptions Options { get; private set; }
        public TextOptions TextOptions { get; private set; }
        public string Name { get; set; }
        public Font Font { get { return font ?? Control.DefaultFont; } set { font = value; Options.UseFont = value != null; OnChanged(); } }
        public DevExpress.Drawing.DXFont DXFont { get { return DevExpress.Drawing.DXFont.From(Font); } set { Font = value == null ? null : value.ToFont(); } }
        public FontStyle FontStyleDelta { get; set; }
        public float FontSizeDelta { get; set; }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Options.UseForeColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor { get { return backColor; } set { backColor = value; Options.UseBackColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor2 { get { return backColor2; } set { backColor2 = value; OnChanged(); } }
        public Color BorderColor { get { return borderColor; } set { borderColor = value; Options.UseBorderColor = !value.IsEmpty; OnChanged(); } }
        public System.Drawing.Drawing2D.LinearGradientMode GradientMode { get; set; }
        public Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
        public object ImageList { get; set; }
        public ContentAlignment ImageAlign { get; set; }
        public bool IsFontDefault { get { return font == null; } }
        public Font GetFont() { Font f = Font; if (FontStyleDelta != 0 || FontSizeDelta != 0) f = new Font(f.FontFamily, f.Size + FontSizeDelta, f.Style | FontStyleDelta); return f; }
        public Color GetForeColor() { return ForeColor; }
        public Color GetBackColor() { return BackColor; }
        public void Assign(AppearanceObject a)
        {
            if (a == null) return;
            font = a.font; foreColor = a.foreColor; backColor = a.backColor; backColor2 = a.backColor2; borderColor = a.borderColor;
            FontStyleDelta = a.FontStyleDelta; TextOptions.Assign(a.TextOptions);
            Options.UseFont = a.Options.UseFont; Options.UseForeColor = a.Options.UseForeColor; Options.UseBackColor = a.Options.UseBackColor;
            Options.UseBorderColor = a.Options.UseBorderColor; Options.UseTextOptions = a.Options.UseTextOptions;
            OnChanged();
        }
        public void Reset() { font = null; foreColor = backColor = backColor2 = borderColor = Color.Empty; FontStyleDelta = 0; TextOptions.Assign(new TextOptions()); Options.Reset(); OnChanged(); }
        /// <summary>
        /// This does nothing here, so each setter called before EndUpdate still raises Changed
        /// right away. In DevExpress, BeginUpdate holds back Changed until the matching EndUpdate.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { OnChanged(); }
        public void Dispose() { }
        protected void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    public class SerializableAppearanceObject : AppearanceObject
    {
        public SerializableAppearanceObject() { }
    }

    public class AppearanceDefault
    {
        public AppearanceDefault() { }
        public AppearanceDefault(Color foreColor, Color backColor) { ForeColor = foreColor; BackColor = backColor; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font Font { get; set; }
    }

    /// <summary>Format string and type that the editors and columns apply to their values.</summary>
    public class FormatInfo
    {
        public FormatInfo() { FormatString = ""; }
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }
        public IFormatProvider Format { get; set; }
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (!string.IsNullOrEmpty(FormatString))
            {
                try { return string.Format(Format, FormatString.Contains("{") ? FormatString : "{0:" + FormatString + "}", value); } catch (FormatException) { }
            }
            return Convert.ToString(value);
        }
        public void Assign(FormatInfo f) { FormatType = f.FormatType; FormatString = f.FormatString; Format = f.Format; }
        /// <summary>A grid or tree list cell's text: its column's editor gives it, under the column's format where one is set,
        /// else under the editor's own. A column with no editor of its own shows a DateTime as its default editor, a
        /// DateEdit, does: in the culture's short date pattern ("d").</summary>
        internal string GetCellText(object value, object columnEdit)
        {
            if (columnEdit is XtraEditors.Repository.RepositoryItem edit) return edit.GetDisplayText(string.IsNullOrEmpty(FormatString) ? edit.DisplayFormat : this, value);
            if (value is DateTime && string.IsNullOrEmpty(FormatString)) return ((DateTime)value).ToString("d");
            return GetDisplayText(value);
        }
    }

    public struct PointFloat
    {
        public PointFloat(float x, float y) : this() { X = x; Y = y; }
        public float X { get; set; }
        public float Y { get; set; }
        public static readonly PointFloat Empty = new PointFloat();
        public PointF ToPointF() { return new PointF(X, Y); }
        public static implicit operator PointF(PointFloat p) { return new PointF(p.X, p.Y); }
    }

    public class KeyShortcut
    {
        public static readonly KeyShortcut Empty = new KeyShortcut(Keys.None);
        public KeyShortcut() : this(Keys.None) { }
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; private set; }
        public bool IsExist { get { return Key != Keys.None; } }
        public override string ToString() { return Key == Keys.None ? "" : new KeysConverter().ConvertToString(Key); }
    }

    // ---- tool tips ----
    public abstract class BaseToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public ToolTipItemImageOptions ImageOptions { get; } = new ToolTipItemImageOptions();
        public bool AllowHtmlText { get; set; }
        public int LeftIndent { get; set; }
    }
    public class ToolTipItemImageOptions
    {
        public Image Image { get; set; }
        public Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public int ImageIndex { get; set; } = -1;
        public object Images { get; set; }
        public ToolTipIconType Icon { get; set; }
    }
    public class ToolTipItem : BaseToolTipItem { public Icon Icon { get; set; } }
    public class ToolTipTitleItem : ToolTipItem { }
    public class ToolTipSeparatorItem : BaseToolTipItem { }

    public class ToolTipItemCollection : List<BaseToolTipItem> { }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class SuperToolTip
    {
        public SuperToolTip() { Items = new ToolTipItemCollection(); }
        public ToolTipItemCollection Items { get; private set; }
        public bool AllowHtmlText { get; set; }
        public int MaxWidth { get; set; }
        public object FixedTooltipWidth { get; set; }
        public ToolTipTitleItem Add(string text) { var t = new ToolTipTitleItem { Text = text }; Items.Add(t); return t; }
        public bool IsEmpty { get { return Items.Count == 0; } }
        public override string ToString()
        {
            var sb = new System.Text.StringBuilder();
            foreach (var i in Items) if (!string.IsNullOrEmpty(i.Text)) { if (sb.Length > 0) sb.AppendLine(); sb.Append(i.Text); }
            return sb.ToString();
        }
        public void Setup(SuperToolTipSetupArgs args)
        {
            Items.Clear();
            if (!string.IsNullOrEmpty(args.Title.Text)) Items.Add(args.Title);
            if (!string.IsNullOrEmpty(args.Contents.Text)) Items.Add(args.Contents);
            if (!string.IsNullOrEmpty(args.Footer.Text)) { Items.Add(new ToolTipSeparatorItem()); Items.Add(args.Footer); }
        }
    }
    public class SuperToolTipSetupArgs
    {
        public ToolTipTitleItem Title { get; } = new ToolTipTitleItem();
        public ToolTipItem Contents { get; } = new ToolTipItem();
        public ToolTipTitleItem Footer { get; } = new ToolTipTitleItem();
        public bool AllowHtmlText { get; set; }
    }

    public class ToolTipControllerShowEventArgs : EventArgs
    {
        public ToolTipControllerShowEventArgs() { }
        public string ToolTip { get; set; }
        public string Title { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipIconType IconType { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public ToolTipLocation ToolTipLocation { get; set; }
        public object SelectedObject { get; set; }
        public Control SelectedControl { get; set; }
        public bool AllowHtmlText { get; set; }
        public bool Show { get; set; } = true;
    }
    public class ToolTipControlInfo
    {
        public ToolTipControlInfo() { }
        public ToolTipControlInfo(object obj, string text) { Object = obj; Text = text; }
        public ToolTipControlInfo(object obj, string text, string title) { Object = obj; Text = text; Title = title; }
        public object Object { get; set; }
        public string Text { get; set; }
        public string Title { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipIconType IconType { get; set; }
        public ToolTipType ToolTipType { get; set; }
    }
    public class ToolTipControllerGetActiveObjectInfoEventArgs : EventArgs
    {
        public ToolTipControllerGetActiveObjectInfoEventArgs(Control control, object selectedObject, ToolTipControlInfo info, Point controlMousePosition)
        { SelectedControl = control; SelectedObject = selectedObject; Info = info; ControlMousePosition = controlMousePosition; }
        public Control SelectedControl { get; private set; }
        public object SelectedObject { get; set; }
        public ToolTipControlInfo Info { get; set; }
        public Point ControlMousePosition { get; private set; }
    }
    public delegate void ToolTipControllerGetActiveObjectInfoEventHandler(object sender, ToolTipControllerGetActiveObjectInfoEventArgs e);
    public delegate void ToolTipControllerBeforeShowEventHandler(object sender, ToolTipControllerShowEventArgs e);

    /// <summary>Shows tool tips through a Windows Forms ToolTip.</summary>
    public class ToolTipController : Component
    {
        static ToolTipController defaultController;
        readonly ToolTip tip = new ToolTip();
        public ToolTipController() { }
        public ToolTipController(IContainer container) { if (container != null) container.Add(this); }
        public static ToolTipController DefaultController { get { return defaultController ?? (defaultController = new ToolTipController()); } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public bool AllowHtmlText { get; set; }
        public object ImageList { get; set; }
        public bool Active { get { return tip.Active; } set { tip.Active = value; } }
        public int InitialDelay { get { return tip.InitialDelay; } set { tip.InitialDelay = value; } }
        public int AutoPopDelay { get { return tip.AutoPopDelay; } set { tip.AutoPopDelay = value; } }
        public int ReshowDelay { get { return tip.ReshowDelay; } set { tip.ReshowDelay = value; } }
        public bool KeepWhileHovered { get; set; }
        public bool Rounded { get; set; }
        public bool ShowBeak { get; set; }
        public bool CloseOnClick { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public ToolTipIconType IconType { get; set; }
        public ToolTipLocation ToolTipLocation { get; set; }
        public event ToolTipControllerGetActiveObjectInfoEventHandler GetActiveObjectInfo;
        public event ToolTipControllerBeforeShowEventHandler BeforeShow;
        public void SetToolTip(Control control, string text) { tip.SetToolTip(control, text); }
        /// <summary>
        /// The control argument is ignored here, and the title goes on the shared ToolTip, so it
        /// shows over every control's tip. DevExpress keeps a separate title for each control.
        /// </summary>
        public void SetTitle(Control control, string title) { tip.ToolTipTitle = title; }
        /// <summary>
        /// The super tip reaches the control only as plain text from SuperToolTip.ToString: the
        /// item texts joined by line breaks. Images, separators, title styling and HTML are
        /// dropped, unlike DevExpress, which draws the super tip itself.
        /// </summary>
        public void SetSuperTip(Control control, SuperToolTip superTip) { tip.SetToolTip(control, superTip == null ? null : superTip.ToString()); }
        /// <summary>
        /// This has an empty body here, so the icon type is not used. DevExpress stores it for that
        /// control's tips.
        /// </summary>
        public void SetToolTipIconType(Control control, ToolTipIconType type) { }
        /// <summary>
        /// This has an empty body here, so HTML text is never turned on for the control. In
        /// DevExpress, this setting controls HTML formatting in that control's tips.
        /// </summary>
        public void SetAllowHtmlText(Control control, DefaultBoolean value) { }
        public string GetToolTip(Control control) { return tip.GetToolTip(control); }
        public void ShowHint(string text) { ShowHint(text, Cursor.Position); }
        public void ShowHint(string text, Point location)
        {
            var f = Form.ActiveForm; if (f == null) return;
            var args = new ToolTipControllerShowEventArgs { ToolTip = text };
            if (BeforeShow != null) BeforeShow(this, args);
            tip.Show(args.ToolTip, f, f.PointToClient(location), AutoPopDelay > 0 ? AutoPopDelay : 5000);
        }
        public void ShowHint(string text, string title) { tip.ToolTipTitle = title; ShowHint(text); }
        public void ShowHint(ToolTipControllerShowEventArgs args)
        {
            if (BeforeShow != null) BeforeShow(this, args);
            var text = args.SuperTip != null ? args.SuperTip.ToString() : args.ToolTip;
            tip.ToolTipTitle = args.Title ?? ""; ShowHint(text, Cursor.Position);
        }
        public void ShowHint(ToolTipControlInfo info) { ShowHint(info.SuperTip != null ? info.SuperTip.ToString() : info.Text, info.Title ?? ""); }
        /// <summary>
        /// Only the tip on the form that is active right now gets hidden. A hint shown on a
        /// different form stays up until its pop delay runs out.
        /// </summary>
        public void HideHint() { var f = Form.ActiveForm; if (f != null) tip.Hide(f); }
        public ToolTipControllerShowEventArgs CreateShowArgs() { return new ToolTipControllerShowEventArgs(); }
        internal void RaiseGetActiveObjectInfo(ToolTipControllerGetActiveObjectInfoEventArgs e) { if (GetActiveObjectInfo != null) GetActiveObjectInfo(this, e); }
        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }
    public class DefaultToolTipController : Component
    {
        public DefaultToolTipController() { }
        public DefaultToolTipController(IContainer container) { if (container != null) container.Add(this); }
        public ToolTipController DefaultController { get { return ToolTipController.DefaultController; } }
        public void SetToolTip(Control control, string text) { DefaultController.SetToolTip(control, text); }
        public void SetTitle(Control control, string title) { DefaultController.SetTitle(control, title); }
        public void SetSuperTip(Control control, SuperToolTip superTip) { DefaultController.SetSuperTip(control, superTip); }
        /// <summary>
        /// This has an empty body here, like its counterpart on ToolTipController. DevExpress
        /// applies the icon type to the given control.
        /// </summary>
        public void SetToolTipIconType(Control control, ToolTipIconType type) { }
        /// <summary>
        /// This has an empty body here, so HTML text stays off. DevExpress applies the setting to
        /// the given control.
        /// </summary>
        public void SetAllowHtmlText(Control control, DefaultBoolean value) { }
    }

    // ---- images ----
    /// <summary>Image settings: an image, or an index into an image list or collection.</summary>
    public class ImageCollectionImageOptions
    {
        internal Action Changed;
        Image image; int imageIndex = -1; object imageList;
        public Image Image { get { return image; } set { image = value; Changed?.Invoke(); } }
        public int ImageIndex { get { return imageIndex; } set { imageIndex = value; Changed?.Invoke(); } }
        public object ImageList { get { return imageList; } set { imageList = value; Changed?.Invoke(); } }
        public object Images { get { return imageList; } set { ImageList = value; } }
        public Size ImageSize { get; set; }
        public Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public Image Resolve()
        {
            if (image != null) return image;
            if (imageIndex < 0 || imageList == null) return null;
            if (imageList is ImageCollection) return ((ImageCollection)imageList).Images[imageIndex];
            if (imageList is ImageList) { var l = (ImageList)imageList; return imageIndex < l.Images.Count ? l.Images[imageIndex] : null; }
            return null;
        }
    }

    /// <summary>A list of images that the designers fill from resources (ImageStream) or by AddImage.</summary>
    public class ImageCollection : Component, IEnumerable, ISupportInitialize
    {
        readonly ImageList list = new ImageList { ColorDepth = ColorDepth.Depth32Bit };
        readonly Images images;
        public ImageCollection() { images = new Images(this); }
        public ImageCollection(IContainer container) : this() { if (container != null) container.Add(this); }
        Size imageSize = new Size(16, 16);
        // DevExpress takes any size here, and its Images give the images as added; a WinForms ImageList (the one that
        // controls given this collection draw from) takes no side above 256, so it gets the size cut to that.
        public Size ImageSize { get { return imageSize; } set { list.ImageSize = new Size(Math.Min(value.Width, 256), Math.Min(value.Height, 256)); imageSize = value; } }
        public Color TransparentColor { get { return list.TransparentColor; } set { list.TransparentColor = value; } }
        public ImageCollectionStreamer ImageStream { get { return new ImageCollectionStreamer(this); } set { if (value != null && value.Source != null) foreach (Image i in value.Source.images.list) AddImage(i); } }
        public ImageList ImageList { get { return list; } }
        public Images Images { get { return images; } }
        public ImageCollectionImageOptions ImageOptions { get; } = new ImageCollectionImageOptions();
        public void AddImage(Image image) { images.Add(image, null); }
        public void AddImage(Image image, string name) { images.Add(image, name); }
        /// <summary>
        /// The index is ignored here, and the image is always added at the end. DevExpress inserts
        /// it at the given position. The InsertImage and InsertGalleryImage overloads below also
        /// ignore their index, resource and gallery arguments.
        /// </summary>
        public void InsertImage(Image image, string name, Type resourceType, string resourceName, int index) { images.Add(image, name); }
        public void InsertImage(Image image, string name, Type resourceType, int index) { images.Add(image, name); }
        public void InsertGalleryImage(string name, string galleryName, Image image, int index) { images.Add(image, name); }
        public void InsertImage(Image image, string name, Type resourceType, string resourceName, int index, string galleryName) { images.Add(image, name); }
        public void Clear() { images.Clear(); }
        public IEnumerator GetEnumerator() { return images.GetEnumerator(); }
        public static implicit operator ImageList(ImageCollection c) { return c == null ? null : c.list; }
        /// <summary>
        /// BeginInit and EndInit have empty bodies here. Images added during designer
        /// initialization go straight into the ImageList as they arrive.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class Images : IEnumerable
    {
        readonly ImageCollection owner;
        readonly List<Image> items = new List<Image>();
        readonly List<string> keys = new List<string>();
        internal Images(ImageCollection owner) { this.owner = owner; }
        internal List<Image> list { get { return items; } }
        public int Count { get { return items.Count; } }
        public Image this[int index] { get { return index >= 0 && index < items.Count ? items[index] : null; } }
        public Image this[string name] { get { int i = keys.IndexOf(name); return i < 0 ? null : items[i]; } }
        public int Add(Image image) { return Add(image, null); }
        public int Add(Image image, string name)
        {
            items.Add(image); keys.Add(name);
            if (name != null) owner.ImageList.Images.Add(name, image); else owner.ImageList.Images.Add(image);
            return items.Count - 1;
        }
        public void SetKeyName(int index, string name) { if (index >= 0 && index < keys.Count) { keys[index] = name; owner.ImageList.Images.SetKeyName(index, name); } }
        public string[] Keys { get { return keys.ToArray(); } }
        public int IndexOf(string name) { return keys.IndexOf(name); }
        public bool ContainsKey(string name) { return keys.Contains(name); }
        public void Clear() { items.Clear(); keys.Clear(); owner.ImageList.Images.Clear(); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public Image[] InnerImages { get { return items.ToArray(); } }
    }
    /// <summary>Carries the images of an ImageCollection; a designer resource that cannot be read gives an empty one.</summary>
    [Serializable]
    public class ImageCollectionStreamer : System.Runtime.Serialization.ISerializable
    {
        internal ImageCollection Source;
        public ImageCollectionStreamer(ImageCollection source) { Source = source; }
        protected ImageCollectionStreamer(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) { }
        public void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) { }
    }
}

namespace DevExpress.Utils.Svg
{
    /// <summary>An SVG image: kept as its source text; shown as no picture.</summary>
    public class SvgImage
    {
        public SvgImage() { }
        public SvgImage(System.IO.Stream stream) { using (var r = new System.IO.StreamReader(stream)) Source = r.ReadToEnd(); }
        public string Source { get; private set; }
        public double Width { get; set; }
        public double Height { get; set; }
        public static SvgImage FromFile(string path) { using (var s = System.IO.File.OpenRead(path)) return new SvgImage(s); }
        public static SvgImage FromStream(System.IO.Stream stream) { return new SvgImage(stream); }
        /// <summary>
        /// This always gives null, whatever palette is passed. DevExpress renders the SVG into a
        /// bitmap.
        /// </summary>
        public Image Render(object palette) { return null; }
    }
}

namespace DevExpress.Utils
{
    public class SvgImageCollection : Component, IEnumerable, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly List<Svg.SvgImage> items = new List<Svg.SvgImage>();
        public SvgImageCollection() { }
        public SvgImageCollection(IContainer container) { if (container != null) container.Add(this); }
        public Size ImageSize { get; set; }
        /// <summary>
        /// The name is dropped here, so images can be reached only by index or enumeration.
        /// DevExpress's SvgImageCollection also looks images up by name.
        /// </summary>
        public void Add(string name, Svg.SvgImage image) { items.Add(image); }
        /// <summary>
        /// The uri is not loaded here, and an empty SvgImage with no Source is added in its place.
        /// DevExpress loads the image the uri points to. The empty image still takes its slot, so
        /// later indices stay the same.
        /// </summary>
        public void Add(string name, string uri) { items.Add(new Svg.SvgImage()); }
        /// <summary>Adds the SVG image that the resource class names (its static property of that name).</summary>
        public void Add(string name, string resourceName, Type resourceType)
        {
            var p = resourceType == null ? null : resourceType.GetProperty(resourceName, System.Reflection.BindingFlags.Static | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic);
            Svg.SvgImage img = null;
            try { img = p == null ? null : p.GetValue(null, null) as Svg.SvgImage; } catch (System.Reflection.TargetInvocationException) { }
            items.Add(img ?? new Svg.SvgImage());
        }
        public Svg.SvgImage this[int index] { get { return items[index]; } }
        public int Count { get { return items.Count; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }
}
