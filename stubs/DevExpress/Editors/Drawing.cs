// Stands in for DevExpress.Drawing: DXFont, DXImage, DXMargins and the enums the designers set; each wraps its System.Drawing peer.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace DevExpress.Drawing
{
    [Flags] public enum DXFontStyle { Regular = 0, Bold = 1, Italic = 2, Underline = 4, Strikeout = 8 }
    public enum DXGraphicsUnit { World = 0, Display = 1, Pixel = 2, Point = 3, Inch = 4, Document = 5, Millimeter = 6 }
    public enum DXStringTrimming { None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum DXStringAlignment { Near, Center, Far }

    public class DXFontAdditionalProperty
    {
        public DXFontAdditionalProperty(string name, object value) { Name = name; Value = value; }
        public string Name { get; private set; }
        public object Value { get; private set; }
    }

    public class DXFont
    {
        public DXFont(string name, float size) : this(name, size, DXFontStyle.Regular, DXGraphicsUnit.Point) { }
        public DXFont(string name, float size, DXFontStyle style) : this(name, size, style, DXGraphicsUnit.Point) { }
        public DXFont(string name, float size, DXFontStyle style, DXGraphicsUnit unit, params DXFontAdditionalProperty[] properties)
        { Name = name; Size = size; Style = style; Unit = unit; AdditionalProperties = properties ?? new DXFontAdditionalProperty[0]; }
        public DXFont(DXFont prototype, DXFontStyle style) : this(prototype.Name, prototype.Size, style, prototype.Unit, prototype.AdditionalProperties) { }
        public DXFont(DXFont prototype, float size) : this(prototype.Name, size, prototype.Style, prototype.Unit, prototype.AdditionalProperties) { }
        public string Name { get; private set; }
        public string FamilyName { get { return Name; } }
        public float Size { get; private set; }
        public float SizeInPoints { get { return ToFont().SizeInPoints; } }
        public DXFontStyle Style { get; private set; }
        public DXGraphicsUnit Unit { get; private set; }
        public DXFontAdditionalProperty[] AdditionalProperties { get; private set; }
        public bool Bold { get { return (Style & DXFontStyle.Bold) != 0; } }
        public bool Italic { get { return (Style & DXFontStyle.Italic) != 0; } }
        public bool Underline { get { return (Style & DXFontStyle.Underline) != 0; } }
        public bool Strikeout { get { return (Style & DXFontStyle.Strikeout) != 0; } }
        public float Height { get { return ToFont().GetHeight(); } }
        public Font ToFont() { return new Font(Name, Size, (FontStyle)Style, (GraphicsUnit)Unit); }
        public static DXFont From(Font f) { return f == null ? null : new DXFont(f.Name, f.Size, (DXFontStyle)f.Style, (DXGraphicsUnit)f.Unit); }
        public static implicit operator Font(DXFont f) { return f == null ? null : f.ToFont(); }
        public static implicit operator DXFont(Font f) { return From(f); }
        public override string ToString() { return Name + ", " + Size; }
    }

    public class DXMargins
    {
        public DXMargins() { }
        public DXMargins(float left, float right, float top, float bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public DXMargins(int left, int right, int top, int bottom) : this((float)left, right, top, bottom) { }
        public float Left { get; set; }
        public float Right { get; set; }
        public float Top { get; set; }
        public float Bottom { get; set; }
        public static implicit operator System.Drawing.Printing.Margins(DXMargins m) { return m == null ? null : new System.Drawing.Printing.Margins((int)m.Left, (int)m.Right, (int)m.Top, (int)m.Bottom); }
        public static implicit operator DXMargins(System.Drawing.Printing.Margins m) { return m == null ? null : new DXMargins(m.Left, m.Right, m.Top, m.Bottom); }
    }

    public class DXImageFormat
    {
        public DXImageFormat(ImageFormat format) { Format = format; }
        public ImageFormat Format { get; private set; }
        public static DXImageFormat Png { get { return new DXImageFormat(ImageFormat.Png); } }
        public static DXImageFormat Jpeg { get { return new DXImageFormat(ImageFormat.Jpeg); } }
        public static DXImageFormat Bmp { get { return new DXImageFormat(ImageFormat.Bmp); } }
        public static implicit operator DXImageFormat(ImageFormat f) { return f == null ? null : new DXImageFormat(f); }
        public static implicit operator ImageFormat(DXImageFormat f) { return f == null ? null : f.Format; }
    }

    /// <summary>An image held as a System.Drawing image.</summary>
    public class DXImage : IDisposable
    {
        public DXImage(Image image) { Image = image; }
        public Image Image { get; private set; }
        public int Width { get { return Image.Width; } }
        public int Height { get { return Image.Height; } }
        public Size Size { get { return Image.Size; } }
        public static DXImage FromStream(Stream stream) { return new DXImage(Image.FromStream(stream)); }
        public static DXImage FromFile(string path) { return new DXImage(Image.FromFile(path)); }
        public static DXImage FromImage(Image image) { return image == null ? null : new DXImage(image); }
        public Image ConvertToGdiPlusImage() { return Image; }
        public void Save(Stream stream, DXImageFormat format) { Image.Save(stream, format.Format); }
        public void Save(string path, DXImageFormat format) { Image.Save(path, format.Format); }
        public void Dispose() { if (Image != null) Image.Dispose(); }
        public static implicit operator Image(DXImage i) { return i == null ? null : i.Image; }
        public static implicit operator DXImage(Image i) { return i == null ? null : new DXImage(i); }
    }
}
