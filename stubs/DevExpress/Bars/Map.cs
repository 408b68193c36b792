// Stands in for DevExpress.XtraMap: a map control that holds its layers, overlays and mini map as given and
// draws the items of its vector layers (callouts at their geographic points, with their text) on a plain
// latitude/longitude grid; ZoomToFitLayerItems frames them. Online tile providers keep their settings only.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraMap
{
    public enum BingMapKind { Road, Area, Hybrid }
    public enum MeasureUnit { Meter, Kilometer, Mile, NauticalMile, Foot, Yard }

    public class GeoPoint
    {
        public GeoPoint() { }
        public GeoPoint(double latitude, double longitude) { Latitude = latitude; Longitude = longitude; }
        public double Latitude { get; set; }
        public double Longitude { get; set; }
        public override string ToString() { return Latitude.ToString("0.#####") + ", " + Longitude.ToString("0.#####"); }
    }

    public abstract class MapDataProviderBase { }
    /// <summary>
    /// Keeps its key and kind only in this stub: no tiles are downloaded or drawn, unlike
    /// DevExpress, which fetches Bing Maps imagery for an ImageLayer.
    /// </summary>
    public class BingMapDataProvider : MapDataProviderBase
    {
        public string BingKey { get; set; }
        public BingMapKind Kind { get; set; }
    }

    public abstract class MapItem
    {
        public object Tag { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class MapPointer : MapItem
    {
        public GeoPoint Location { get; set; }
        public string Text { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Image Image { get; set; }
    }
    public class MapCallout : MapPointer { }
    public class MapDot : MapPointer { }

    public interface IMapDataAdapter { }
    public class MapItemCollection : List<MapItem> { }
    public class MapItemStorage : IMapDataAdapter
    {
        public MapItemCollection Items { get; } = new MapItemCollection();
    }

    public class MapItemStyle
    {
        public Color Fill { get; set; }
        public Color Stroke { get; set; }
        public int StrokeWidth { get; set; }
    }

    public abstract class LayerBase : Component
    {
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        internal MapControl Map { get; set; }
    }
    public class VectorItemsLayer : LayerBase
    {
        IMapDataAdapter data;
        public IMapDataAdapter Data { get { return data; } set { data = value; if (Map != null) Map.Invalidate(); } }
        public bool AllowEditItems { get; set; }
        public int ItemImageIndex { get; set; }
        public MapItemStyle ItemStyle { get; } = new MapItemStyle();
        internal IEnumerable<MapPointer> Pointers
        {
            get { var s = data as MapItemStorage; return s == null ? Enumerable.Empty<MapPointer>() : s.Items.OfType<MapPointer>().Where(p => p.Visible && p.Location != null); }
        }
    }
    public class ImageLayer : LayerBase
    {
        public MapDataProviderBase DataProvider { get; set; }
    }
    public class MiniMapImageTilesLayer : LayerBase
    {
        public MapDataProviderBase DataProvider { get; set; }
    }

    public class LayerCollection : List<LayerBase>
    {
        readonly MapControl map;
        internal LayerCollection(MapControl map) { this.map = map; }
        public new void Add(LayerBase layer) { base.Add(layer); if (map != null) { layer.Map = map; map.Invalidate(); } }
    }

    public abstract class MiniMapBehavior { }
    public class FixedMiniMapBehavior : MiniMapBehavior
    {
        public double ZoomLevel { get; set; }
        public GeoPoint CenterPoint { get; set; }
    }
    public class MiniMap
    {
        public MiniMapBehavior Behavior { get; set; }
        public LayerCollection Layers { get; } = new LayerCollection(null);
        public bool Visible { get; set; } = true;
    }

    public class MapOverlayItemBase { }
    public class MapOverlayImageItem : MapOverlayItemBase
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
    }
    public class MapOverlay
    {
        public List<MapOverlayItemBase> Items { get; } = new List<MapOverlayItemBase>();
    }

    public class MeasurementsOptions
    {
        public MeasureUnit DistanceUnits { get; set; }
        public MeasureUnit AreaUnits { get; set; }
    }

    /// <summary>Draws the vector layers' items on a latitude/longitude grid around the framed region.</summary>
    public class MapControl : Control, ISupportInitialize
    {
        RectangleF view = new RectangleF(-180f, -90f, 360f, 180f);
        public MapControl()
        {
            Layers = new LayerCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
            BackColor = Color.AliceBlue;
        }
        public LayerCollection Layers { get; private set; }
        /// <summary>
        /// Overlays and the mini map are stored but never drawn in this stub, unlike DevExpress,
        /// which shows both on the map.
        /// </summary>
        public List<MapOverlay> Overlays { get; } = new List<MapOverlay>();
        public MiniMap MiniMap { get; set; }
        public MeasurementsOptions Measurements { get; } = new MeasurementsOptions();
        /// <summary>
        /// ZoomLevel is kept but ignored by this stub, which frames the map only through
        /// CenterPoint and ZoomToFitLayerItems, unlike DevExpress, where setting it zooms the map.
        /// </summary>
        public double ZoomLevel { get; set; } = 1;
        public GeoPoint CenterPoint
        {
            get { return new GeoPoint(view.Y + view.Height / 2, view.X + view.Width / 2); }
            set { if (value != null) view = new RectangleF((float)value.Longitude - view.Width / 2, (float)value.Latitude - view.Height / 2, view.Width, view.Height); Invalidate(); }
        }
        IEnumerable<MapPointer> Pointers { get { return Layers.OfType<VectorItemsLayer>().Where(l => l.Visible).SelectMany(l => l.Pointers); } }

        /// <summary>Frames the items of all vector layers, with a margin.</summary>
        public void ZoomToFitLayerItems()
        {
            var pts = Pointers.ToList();
            if (pts.Count == 0) return;
            double minLat = pts.Min(p => p.Location.Latitude), maxLat = pts.Max(p => p.Location.Latitude);
            double minLon = pts.Min(p => p.Location.Longitude), maxLon = pts.Max(p => p.Location.Longitude);
            double w = Math.Max(maxLon - minLon, 0.5), h = Math.Max(maxLat - minLat, 0.5);
            view = new RectangleF((float)(minLon - w * 0.2), (float)(minLat - h * 0.2), (float)(w * 1.4), (float)(h * 1.4));
            Invalidate();
        }
        /// <summary>
        /// Maps longitude and latitude linearly onto the rectangle, unlike DevExpress, which uses a
        /// spherical Mercator projection by default.
        /// </summary>
        PointF ToScreen(GeoPoint g, Rectangle r)
        {
            return new PointF(r.Left + (float)((g.Longitude - view.X) / view.Width * r.Width), r.Bottom - (float)((g.Latitude - view.Y) / view.Height * r.Height));
        }
        protected override void OnPaint(PaintEventArgs e) { Draw(e.Graphics, ClientRectangle); base.OnPaint(e); }
        void Draw(Graphics g, Rectangle r)
        {
            g.Clear(BackColor);
            double step = Math.Pow(10, Math.Floor(Math.Log10(Math.Max(view.Width, view.Height) / 2)));
            using (var pen = new Pen(Color.LightSteelBlue))
            {
                for (double lon = Math.Ceiling(view.X / step) * step; lon <= view.Right; lon += step)
                { var p = ToScreen(new GeoPoint(0, lon), r); g.DrawLine(pen, p.X, r.Top, p.X, r.Bottom); }
                for (double lat = Math.Ceiling(view.Y / step) * step; lat <= view.Bottom; lat += step)
                { var p = ToScreen(new GeoPoint(lat, 0), r); g.DrawLine(pen, r.Left, p.Y, r.Right, p.Y); }
            }
            foreach (var layer in Layers.OfType<VectorItemsLayer>().Where(l => l.Visible))
            {
                var fill = layer.ItemStyle.Fill.IsEmpty ? Color.LightGreen : layer.ItemStyle.Fill;
                PointF? last = null;
                foreach (var item in layer.Pointers)
                {
                    var p = ToScreen(item.Location, r);
                    // Joins each layer's pointers in order with a line and marks each with a red
                    // dot, ignoring its Image and SvgImage. This is unlike DevExpress, which draws
                    // each item on its own with its image.
                    if (last.HasValue) g.DrawLine(Pens.SteelBlue, last.Value, p);
                    last = p;
                    g.FillEllipse(Brushes.Red, p.X - 3, p.Y - 3, 6, 6);
                    if (string.IsNullOrEmpty(item.Text)) continue;
                    var size = g.MeasureString(item.Text, Font);
                    var box = new RectangleF(p.X + 5, p.Y - size.Height - 5, size.Width + 4, size.Height + 2);
                    using (var b = new SolidBrush(fill)) g.FillRectangle(b, box);
                    g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height);
                    g.DrawString(item.Text, Font, Brushes.Black, box.X + 2, box.Y + 1);
                }
            }
        }
        /// <summary>Prints the map as drawn, after the print dialog.</summary>
        public void ShowPrintDialog()
        {
            using (var doc = new PrintDocument())
            {
                doc.PrintPage += (s, e) => { Draw(e.Graphics, e.MarginBounds); e.HasMorePages = false; };
                DevExpress.XtraPrinting.TextOutput.PrintDialog(doc, FindForm());
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
