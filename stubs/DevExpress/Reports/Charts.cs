// Stands in for DevExpress XtraCharts (ChartControl, series, points, views, labels, diagrams, axes,
// legend, titles) and the report chart XRChart. A chart holds its series and their points and
// shows them plainly: the window control draws a simple line or bar plot, the report prints them as text.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraCharts
{
    public enum ViewType { Bar, StackedBar, Point, Line, StepLine, Spline, Area, Pie, Bar3D, SideBySideBar3D, StackedBar3D }
    public enum ScaleType { Qualitative, Numerical, DateTime, Auto }
    public enum LegendAlignmentHorizontal { LeftOutside, Left, Center, Right, RightOutside }
    public enum LegendAlignmentVertical { TopOutside, Top, Center, Bottom, BottomOutside }
    public enum TextOrientation { Horizontal, TopToBottom, BottomToTop }
    public enum RotationType { UseMouseStandard, UseMouseAdvanced, UseAngles }
    public enum RotationOrder { XYZ, XZY, YXZ, YZX, ZXY, ZYX }

    /// <summary>Base of the chart's parts; the designers begin and end their initialization.</summary>
    public class ChartElement : ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SeriesPoint : ChartElement
    {
        public SeriesPoint() { Values = new double[0]; }
        public SeriesPoint(object argument, params double[] values) { Argument = argument; Values = values ?? new double[0]; }
        public SeriesPoint(object argument, params object[] values)
        {
            Argument = argument;
            Values = (values ?? new object[0]).Select(v => double.TryParse(Convert.ToString(v), out var d) ? d : 0d).ToArray();
        }
        public object Argument { get; set; }
        public double[] Values { get; set; }
        public object Tag { get; set; }
        public Color Color { get; set; }
        public override string ToString() => Convert.ToString(Argument) + ": " + string.Join(", ", Values.Select(v => v.ToString()));
    }

    public class SeriesPointCollection : List<SeriesPoint>
    {
    }

    public class Indicator : ChartElement { public string Name { get; set; } public bool Visible { get; set; } = true; }
    public class RegressionLine : Indicator { }
    public class IndicatorCollection : List<Indicator>
    {
        public void AddRange(Indicator[] items) => base.AddRange(items);
    }

    public class SeriesViewBase : ChartElement
    {
        public IndicatorCollection Indicators { get; } = new IndicatorCollection();
        public string AxisYName { get; set; }
        public Color Color { get; set; }
        internal virtual bool Bars => false;
    }
    public class SideBySideBarSeriesView : SeriesViewBase { internal override bool Bars => true; }
    public class SideBySideBar3DSeriesView : SeriesViewBase { internal override bool Bars => true; }
    public class StackedBar3DSeriesView : SeriesViewBase { internal override bool Bars => true; }
    public class LineSeriesView : SeriesViewBase { }
    public class StepLineSeriesView : LineSeriesView { }
    public class PointSeriesView : SeriesViewBase { }

    public class SeriesLabelBase : ChartElement
    {
        public bool Visible { get; set; } = true;
        public DefaultBoolean LineVisibility { get; set; }
        public bool LineVisible { get; set; }
        public bool ShowForZeroValues { get; set; }
        public TextOrientation TextOrientation { get; set; }
    }
    public class SideBySideBarSeriesLabel : SeriesLabelBase { }
    public class Bar3DSeriesLabel : SeriesLabelBase { }
    public class StackedBar3DSeriesLabel : SeriesLabelBase { }
    public class PointSeriesLabel : SeriesLabelBase { }

    public class SeriesBase : ChartElement
    {
        public SeriesViewBase View { get; set; } = new SideBySideBarSeriesView();
        public SeriesLabelBase Label { get; set; } = new SideBySideBarSeriesLabel();
        public DefaultBoolean LabelsVisibility { get; set; }
        public ScaleType ArgumentScaleType { get; set; } = ScaleType.Auto;
    }

    public class Series : SeriesBase
    {
        public Series() { }
        public Series(string name, ViewType viewType)
        {
            Name = name;
            // In DevExpress each ViewType gets its own matching view class, but this stub matches
            // only Line, StepLine and Point, so every other type, including Pie, Area, Spline and
            // the 3D bars, gets a plain side-by-side bar view.
            View = viewType == ViewType.Line ? new LineSeriesView() : viewType == ViewType.StepLine ? new StepLineSeriesView() : viewType == ViewType.Point ? new PointSeriesView() : (SeriesViewBase)new SideBySideBarSeriesView();
        }
        public string Name { get; set; }
        public string LegendText { get; set; }
        public bool Visible { get; set; } = true;
        public SeriesPointCollection Points { get; } = new SeriesPointCollection();
        public object Tag { get; set; }
        internal string Title => string.IsNullOrEmpty(LegendText) ? Name : LegendText;
    }

    public class SeriesCollection : List<Series>
    {
        public Series this[string name] => this.FirstOrDefault(s => s.Name == name);
        public new void AddRange(IEnumerable<Series> items) => base.AddRange(items);
    }

    public class ChartTitle : ChartElement
    {
        public string Text { get; set; }
        public DevExpress.Drawing.DXFont DXFont { get; set; }
        public Font Font { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class ChartTitleCollection : List<ChartTitle>
    {
        public void AddRange(ChartTitle[] items) => base.AddRange(items);
    }

    public class Shadow { public bool Visible { get; set; } }
    public class Legend : ChartElement
    {
        public string Name { get; set; }
        public LegendAlignmentHorizontal AlignmentHorizontal { get; set; } = LegendAlignmentHorizontal.RightOutside;
        public LegendAlignmentVertical AlignmentVertical { get; set; }
        public Size? MarkerSize { get; set; }
        public Shadow Shadow { get; } = new Shadow();
        public DefaultBoolean Visibility { get; set; }
    }

    public class EmptyChartText { public string Text { get; set; } }
    public class GridLines { public bool Visible { get; set; } }
    public class AxisLabel { public int Angle { get; set; } public bool Staggered { get; set; } }
    public class AxisRange { public bool SideMarginsEnabled { get; set; } = true; }
    public class AxisTitle { public string Text { get; set; } public DefaultBoolean Visibility { get; set; } public bool Visible { get; set; } }
    public class AutoScaleBreaks { public bool Enabled { get; set; } }
    public class Tickmarks { public bool MinorVisible { get; set; } = true; public bool Visible { get; set; } = true; }

    public class AxisBase : ChartElement
    {
        public string Name { get; set; }
        public GridLines GridLines { get; } = new GridLines();
        public bool Interlaced { get; set; }
        public AxisLabel Label { get; } = new AxisLabel();
        public AxisRange Range { get; } = new AxisRange();
        public AxisTitle Title { get; } = new AxisTitle();
        public string VisibleInPanesSerializable { get; set; }
        public AutoScaleBreaks AutoScaleBreaks { get; } = new AutoScaleBreaks();
        public Tickmarks Tickmarks { get; } = new Tickmarks();
        public bool Reverse { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class Axis : AxisBase { }
    public class AxisX : Axis { }
    public class AxisY : Axis { }
    public class SecondaryAxisY : AxisY
    {
        public SecondaryAxisY() { }
        public SecondaryAxisY(string name) { Name = name; }
        public int AxisID { get; set; }
    }
    public class SecondaryAxisYCollection : List<SecondaryAxisY>
    {
        public void AddRange(SecondaryAxisY[] items) => base.AddRange(items);
    }
    public class AxisX3D : AxisBase { }
    public class AxisY3D : AxisBase { }

    public class XYDiagramPane { public bool EnableAxisXScrolling { get; set; } public bool EnableAxisXZooming { get; set; } public bool EnableAxisYScrolling { get; set; } public bool EnableAxisYZooming { get; set; } }

    public class Diagram : ChartElement { }
    public class XYDiagram : Diagram
    {
        public AxisX AxisX { get; } = new AxisX();
        public AxisY AxisY { get; } = new AxisY();
        public XYDiagramPane DefaultPane { get; } = new XYDiagramPane();
        public SecondaryAxisYCollection SecondaryAxesY { get; } = new SecondaryAxisYCollection();
    }
    public class XYDiagram3D : Diagram
    {
        public AxisX3D AxisX { get; } = new AxisX3D();
        public AxisY3D AxisY { get; } = new AxisY3D();
        public int RotationAngleY { get; set; }
        public RotationOrder RotationOrder { get; set; }
        public RotationType RotationType { get; set; }
        public int ZoomPercent { get; set; } = 100;
    }

    /// <summary>The series and points of a chart as text lines, for reports and prints.</summary>
    internal static class ChartText
    {
        internal static IEnumerable<string> Lines(IEnumerable<ChartTitle> titles, IEnumerable<Series> series)
        {
            foreach (var t in titles) if (t.Visible && !string.IsNullOrEmpty(t.Text)) yield return t.Text;
            foreach (var s in series.Where(s => s.Visible && s.Points.Count > 0))
            {
                yield return "[" + s.Title + "]";
                foreach (var p in s.Points) yield return "  " + p;
            }
        }
    }

    /// <summary>A window chart: draws each visible series as lines or bars over its points, with a legend.</summary>
    public class ChartControl : Control, ISupportInitialize
    {
        SeriesCollection series = new SeriesCollection();
        readonly Timer watch = new Timer { Interval = 300 };
        string shownState;
        public ChartControl()
        {
            DoubleBuffered = true; BackColor = Color.White;
            // Series and points carry no link back to the control, so it redraws when they change.
            watch.Tick += (s, e) => { if (State() != shownState) Invalidate(); };
            watch.Start();
        }
        string State() => string.Join("|", series.Select(s => s.Visible + s.Title + s.Points.Count + string.Join(";", s.Points.Select(p => p.ToString()))));
        protected override void Dispose(bool disposing) { if (disposing) watch.Dispose(); base.Dispose(disposing); }
        public SeriesCollection Series => series;
        public Series[] SeriesSerializable { get => series.ToArray(); set { series.Clear(); if (value != null) series.AddRange(value); } }
        public SeriesBase SeriesTemplate { get; } = new SeriesBase();
        /// <summary>
        /// The diagram is never read when drawing, so its axes, panes, secondary Y axes, reversal
        /// and 3D rotation have no effect here, unlike DevExpress, which lays out the plot by them.
        /// </summary>
        public Diagram Diagram { get; set; } = new XYDiagram();
        public Legend Legend { get; } = new Legend();
        public ChartTitleCollection Titles { get; } = new ChartTitleCollection();
        public string PaletteName { get; set; }
        public string AppearanceNameSerializable { get; set; }
        public EmptyChartText EmptyChartText { get; } = new EmptyChartText();
        /// <summary>
        /// DataSource is stored but never read, so binding a source adds no points here, unlike
        /// DevExpress; a series shows only the points added to it in code.
        /// </summary>
        public object DataSource { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        public string GetPrintText() => string.Join(Environment.NewLine, ChartText.Lines(Titles, series));

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            shownState = State();
            var g = e.Graphics;
            var shown = series.Where(s => s.Visible && s.Points.Count > 0).ToList();
            // Legend settings (alignment, visibility, marker size) and the palette name are
            // ignored: the legend is always drawn to the right of the plot area and colors come
            // from the fixed list below.
            var area = new Rectangle(50, 20 + 18 * Titles.Count, Math.Max(10, Width - 220), Math.Max(10, Height - 70 - 18 * Titles.Count));
            int ty = 2;
            foreach (var t in Titles) { g.DrawString(t.Text ?? "", Font, Brushes.Black, 4, ty); ty += 18; }
            if (shown.Count == 0) { g.DrawString(EmptyChartText.Text ?? "", Font, Brushes.Gray, area); return; }
            var args = shown.SelectMany(s => s.Points.Select(p => Convert.ToString(p.Argument))).Distinct().ToList();
            var values = shown.SelectMany(s => s.Points.SelectMany(p => p.Values)).DefaultIfEmpty(0).ToList();
            double min = Math.Min(0, values.Min()), max = Math.Max(values.Max(), min + 1);
            g.DrawRectangle(Pens.Gray, area);
            g.DrawString(max.ToString("0.##"), Font, Brushes.Black, 2, area.Top);
            g.DrawString(min.ToString("0.##"), Font, Brushes.Black, 2, area.Bottom - 12);
            float X(int i) => area.Left + (args.Count <= 1 ? area.Width / 2f : (i + 0.5f) * area.Width / args.Count);
            float Y(double v) => (float)(area.Bottom - (v - min) / (max - min) * area.Height);
            Color[] palette = { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.DarkOrange, Color.Teal, Color.Sienna };
            for (int k = 0; k < shown.Count; k++)
            {
                var s = shown[k];
                var color = s.View?.Color.IsEmpty == false ? s.View.Color : palette[k % palette.Length];
                using (var pen = new Pen(color, 2)) using (var brush = new SolidBrush(color))
                {
                    PointF? last = null;
                    float barW = Math.Max(2, area.Width / Math.Max(1, args.Count) / (shown.Count + 1f));
                    foreach (var p in s.Points)
                    {
                        int i = args.IndexOf(Convert.ToString(p.Argument));
                        // Only the first value of each point is plotted, and stacked, 3D and line
                        // views are drawn the same way as their flat counterparts.
                        double v = p.Values.Length > 0 ? p.Values[0] : 0;
                        if (s.View != null && s.View.Bars)
                        {
                            float x = X(i) - barW * shown.Count / 2 + barW * k, y = Y(v);
                            g.FillRectangle(brush, x, Math.Min(y, Y(0)), barW, Math.Abs(Y(0) - y));
                        }
                        else
                        {
                            var pt = new PointF(X(i), Y(v));
                            if (last.HasValue && !(s.View is PointSeriesView)) g.DrawLine(pen, last.Value, pt);
                            g.FillEllipse(brush, pt.X - 3, pt.Y - 3, 6, 6);
                            last = pt;
                        }
                    }
                    g.FillRectangle(brush, area.Right + 10, area.Top + 18 * k + 3, 12, 10);
                    g.DrawString(s.Title ?? "", Font, Brushes.Black, area.Right + 26, area.Top + 18 * k);
                }
            }
            int step = Math.Max(1, args.Count / 10);
            for (int i = 0; i < args.Count; i += step) g.DrawString(args[i], Font, Brushes.Black, X(i) - 20, area.Bottom + 4);
        }
    }
}

namespace DevExpress.XtraReports.UI
{
    using DevExpress.XtraCharts;

    /// <summary>A chart on a report: prints its titles, series and points as text.</summary>
    public class XRChart : XRControl, ISupportInitialize
    {
        readonly SeriesCollection series = new SeriesCollection();
        public SeriesCollection Series => series;
        public Series[] SeriesSerializable { get => series.ToArray(); set { series.Clear(); if (value != null) series.AddRange(value); } }
        public SeriesBase SeriesTemplate { get; } = new SeriesBase();
        public Diagram Diagram { get; set; } = new XYDiagram();
        public Legend Legend { get; } = new Legend();
        public ChartTitleCollection Titles { get; } = new ChartTitleCollection();
        public string PaletteName { get; set; }
        public string AppearanceNameSerializable { get; set; }
        public EmptyChartText EmptyChartText { get; } = new EmptyChartText();
        public object DataSource { get; set; }
        internal override IEnumerable<string> Render(ReportContext ctx)
        {
            if (!Prepare(ctx)) return new string[0];
            // The report chart prints its titles and points as text lines rather than the chart
            // image DevExpress renders, and it ignores diagram, legend and data source.
            return ChartText.Lines(Titles, series);
        }
    }
}
