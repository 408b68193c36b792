// Stands in for DevExpress.XtraGantt: the tree list of tasks with a chart beside it that draws each task as a
// bar from its start to its finish date (fields named by ChartMappings) with its progress, raising
// CustomDrawTask so the caller can colour it; ScrollChartToDate moves the chart.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraTreeList;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraGantt
{
    public enum GanttTimescaleUnit { Hour, Day, Week, Month, Quarter, Year }
    public enum GanttFixedPanel { None, TreeList, Chart }

    public class GanttControlChartMappings
    {
        public string StartDateFieldName { get; set; } = "StartDate";
        public string FinishDateFieldName { get; set; } = "FinishDate";
        public string BaselineStartDateFieldName { get; set; }
        public string BaselineFinishDateFieldName { get; set; }
        public string ProgressFieldName { get; set; } = "Progress";
        /// <summary>
        /// Predecessor and baseline fields are kept in this stub but never read when drawing,
        /// unlike DevExpress, which draws dependency lines from predecessors and, with
        /// ShowBaselines set, baseline bars.
        /// </summary>
        public string PredecessorsFieldName { get; set; }
        public string TextFieldName { get; set; }
    }
    public class GanttControlTreeListMappings
    {
        readonly TreeList owner;
        internal GanttControlTreeListMappings(TreeList owner) { this.owner = owner; }
        public string KeyFieldName { get { return owner.KeyFieldName; } set { owner.KeyFieldName = value; } }
        public string ParentFieldName { get { return owner.ParentFieldName; } set { owner.ParentFieldName = value; } }
    }
    public class GanttControlOptionsBehavior : TreeListOptionsBehavior { public DevExpress.Utils.DefaultBoolean UpdateDependentTaskProgress { get; set; } }
    public class GanttControlOptionsCustomization
    {
        public bool AllowBandMoving { get; set; } = true;
        public bool AllowColumnMoving { get; set; } = true;
        public DevExpress.Utils.DefaultBoolean AllowModifyProgress { get; set; }
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool CustomizationFormSearchBoxVisible { get; set; }
        public DevExpress.Utils.Controls.SnapMode CustomizationFormSnapMode { get; set; }
    }
    public class GanttControlOptionsTimeRuler { public GanttTimescaleUnit MinUnit { get; set; } }
    public class GanttControlOptionsNavigation { public bool AutoMoveRowFocus { get; set; } }
    public class GanttControlOptionsSplitter { public GanttFixedPanel FixedPanel { get; set; } }
    public class GanttControlOptionsView : TreeListOptionsView { public bool ShowBaselines { get; set; } }

    public class GanttTaskAppearance
    {
        public Color BackColor { get; set; } = Color.SteelBlue;
        public Color ProgressColor { get; set; } = Color.Navy;
        public Color ForeColor { get; set; } = Color.Black;
    }
    public class CustomDrawTaskEventArgs : EventArgs
    {
        internal CustomDrawTaskEventArgs(TreeListNode node, DateTime start, DateTime finish, double progress) { Node = node; StartDate = start; FinishDate = finish; Progress = progress; }
        public TreeListNode Node { get; private set; }
        public DateTime StartDate { get; private set; }
        public DateTime FinishDate { get; private set; }
        public double Progress { get; private set; }
        public GanttTaskAppearance Appearance { get; } = new GanttTaskAppearance();
        public bool Handled { get; set; }
    }
    public delegate void CustomDrawTaskEventHandler(object sender, CustomDrawTaskEventArgs e);

    /// <summary>A tree list of tasks with a chart of their bars at its right.</summary>
    public class GanttControl : TreeList
    {
        readonly Panel chart = new Panel { Dock = DockStyle.Right, Width = 400, BackColor = Color.White };
        readonly Splitter splitter = new Splitter { Dock = DockStyle.Right };
        DateTime chartStart = DateTime.Today.AddDays(-30);
        /// <summary>
        /// The chart here only paints: bars cannot be dragged or resized, and their progress cannot
        /// be changed with the mouse. This is unlike DevExpress, where users can edit tasks in the
        /// chart when its options allow.
        /// </summary>
        public GanttControl()
        {
            TreeListMappings = new GanttControlTreeListMappings(this);
            Controls.Add(splitter); Controls.Add(chart);
            chart.Paint += (s, e) => DrawChart(e.Graphics);
            chart.Resize += (s, e) => chart.Invalidate();
            View.AfterSelect += (s, e) => chart.Invalidate();
            View.AfterExpand += (s, e) => chart.Invalidate();
            View.AfterCollapse += (s, e) => chart.Invalidate();
            typeof(Panel).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).SetValue(chart, true, null);
        }
        public GanttControlChartMappings ChartMappings { get; } = new GanttControlChartMappings();
        public GanttControlTreeListMappings TreeListMappings { get; private set; }
        public new GanttControlOptionsBehavior OptionsBehavior { get; } = new GanttControlOptionsBehavior();
        public GanttControlOptionsCustomization OptionsCustomization { get; } = new GanttControlOptionsCustomization();
        public GanttControlOptionsTimeRuler OptionsMainTimeRuler { get; } = new GanttControlOptionsTimeRuler();
        public GanttControlOptionsNavigation OptionsNavigation { get; } = new GanttControlOptionsNavigation();
        public GanttControlOptionsSplitter OptionsSplitter { get; } = new GanttControlOptionsSplitter();
        public new GanttControlOptionsView OptionsView { get; } = new GanttControlOptionsView();
        /// <summary>The width of the tree list part.</summary>
        public int SplitterPosition { get { return Width - chart.Width; } set { chart.Width = Math.Max(50, Width - value); } }
        public event CustomDrawTaskEventHandler CustomDrawTask;
        public void ScrollChartToDate(DateTime date) { chartStart = date.AddDays(-7); chart.Invalidate(); }

        static DateTime? AsDate(object v) { if (v == null || v is DBNull) return null; try { return Convert.ToDateTime(v); } catch (FormatException) { return null; } catch (InvalidCastException) { return null; } }
        void DrawChart(Graphics g)
        {
            // Each day is a fixed 6 pixels wide in this stub, whatever
            // OptionsMainTimeRuler.MinUnit holds, and the user cannot zoom or scroll the chart.
            // This is unlike DevExpress, whose time ruler sets the scale.
            const float dayWidth = 6f;
            g.Clear(chart.BackColor);
            for (var m = new DateTime(chartStart.Year, chartStart.Month, 1); ; m = m.AddMonths(1))
            {
                float x = (float)(m - chartStart).TotalDays * dayWidth;
                if (x > chart.Width) break;
                if (x >= 0) { g.DrawLine(Pens.LightGray, x, 0, x, chart.Height); g.DrawString(m.ToString("MMM yyyy"), Font, Brushes.Gray, x + 2, 2); }
            }
            float today = (float)(DateTime.Today - chartStart).TotalDays * dayWidth;
            g.DrawLine(Pens.OrangeRed, today, 0, today, chart.Height);
            foreach (var n in AllNodes())
            {
                var tn = View.Nodes.Count == 0 ? null : FindTreeNode(View.Nodes, n);
                if (tn == null || !tn.IsVisible) continue;
                var start = AsDate(n.GetValue(ChartMappings.StartDateFieldName));
                var finish = AsDate(n.GetValue(ChartMappings.FinishDateFieldName)) ?? start;
                if (start == null) continue;
                double progress = 0;
                try { progress = Convert.ToDouble(n.GetValue(ChartMappings.ProgressFieldName) ?? 0); } catch (FormatException) { } catch (InvalidCastException) { }
                if (progress > 1) progress /= 100;
                var e = new CustomDrawTaskEventArgs(n, start.Value, finish.Value, progress);
                if (CustomDrawTask != null) CustomDrawTask(this, e);
                if (e.Handled) continue;
                var row = tn.Bounds;
                float x1 = (float)(start.Value - chartStart).TotalDays * dayWidth, x2 = Math.Max(x1 + 2, (float)(finish.Value - chartStart).TotalDays * dayWidth);
                var bar = new RectangleF(x1, row.Top + 3, x2 - x1, Math.Max(4, row.Height - 6));
                using (var b = new SolidBrush(e.Appearance.BackColor)) g.FillRectangle(b, bar);
                using (var p = new SolidBrush(e.Appearance.ProgressColor)) g.FillRectangle(p, bar.X, bar.Bottom - 3, bar.Width * (float)Math.Min(1, Math.Max(0, progress)), 3);
                if (n.Focused) g.DrawRectangle(Pens.Black, bar.X, bar.Y, bar.Width, bar.Height);
                var text = string.IsNullOrEmpty(ChartMappings.TextFieldName) ? null : Convert.ToString(n.GetValue(ChartMappings.TextFieldName));
                if (!string.IsNullOrEmpty(text)) using (var f = new SolidBrush(e.Appearance.ForeColor)) g.DrawString(text, Font, f, x2 + 4, bar.Y);
            }
        }
        static TreeNode FindTreeNode(TreeNodeCollection nodes, TreeListNode n)
        {
            foreach (TreeNode t in nodes)
            {
                if (t.Tag == n) return t;
                var c = FindTreeNode(t.Nodes, n);
                if (c != null) return c;
            }
            return null;
        }
    }
}
