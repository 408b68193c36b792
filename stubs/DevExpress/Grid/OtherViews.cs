// Stands in for DevExpress.XtraGrid's banded, layout and card views (Views.BandedGrid, Views.Layout,
// Views.Card): they show the same rows as a GridView, banded views in the order of their bands' columns.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    public class BandedGridColumn : GridColumn
    {
        public int RowIndex { get; set; }
        public int ColIndex { get; set; }
        public int ColVIndex { get; set; }
        public bool AutoFillDown { get; set; }
        public GridBand OwnerBand { get; internal set; }
    }

    public class GridBandColumnCollection : Collection<BandedGridColumn>
    {
        readonly GridBand band;
        internal GridBandColumnCollection(GridBand band) { this.band = band; }
        public void AddRange(BandedGridColumn[] columns) { foreach (var c in columns) Add(c); }
        protected override void InsertItem(int index, BandedGridColumn item) { base.InsertItem(index, item); item.OwnerBand = band; }
    }

    public class OptionsBand
    {
        public bool AllowHotTrack { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowPress { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
    }

    public class GridBand : System.ComponentModel.Component
    {
        public GridBand() { Columns = new GridBandColumnCollection(this); Children = new GridBandCollection(); }
        public string Name { get; set; }
        public string Caption { get; set; }
        public string ToolTip { get; set; }
        public int Width { get; set; }
        public int MinWidth { get; set; }
        public int VisibleIndex { get; set; }
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public FixedStyle Fixed { get; set; }
        public GridBandColumnCollection Columns { get; private set; }
        public GridBandCollection Children { get; private set; }
        public OptionsBand OptionsBand { get; } = new OptionsBand();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public GridColumnImageOptions ImageOptions { get; } = new GridColumnImageOptions();
    }

    public class GridBandCollection : Collection<GridBand>
    {
        public void AddRange(GridBand[] bands) { foreach (var b in bands) Add(b); }
        public GridBand AddBand(string caption) { var b = new GridBand { Caption = caption }; Add(b); return b; }
    }

    public class BandedGridView : GridView
    {
        public GridBandCollection Bands { get; } = new GridBandCollection();
        internal override GridColumn CreateColumn() { return new BandedGridColumn(); }

        internal override IEnumerable<GridColumn> ShownColumns()
        {
            if (Bands.Count == 0) return base.ShownColumns();
            return BandColumns(Bands).Where(c => c.Visible && (c.GroupIndex < 0 || ShowGroupedColumns) && Columns.Contains(c));
        }

        static IEnumerable<GridColumn> BandColumns(IEnumerable<GridBand> bands)
        {
            foreach (var b in bands.Where(x => x.Visible).OrderBy(x => x.VisibleIndex))
            {
                // Within a band, columns are ordered only by RowIndex, keeping insertion order
                // inside a row, and ColVIndex is ignored. DevExpress places a band's columns by
                // both row and column index.
                foreach (var c in b.Columns.OrderBy(c => c.RowIndex)) yield return c;
                foreach (var c in BandColumns(b.Children)) yield return c;
            }
        }
    }

    public class AdvBandedGridView : BandedGridView { }
}

namespace DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
{
    public class BandedGridHitInfo : Views.Grid.ViewInfo.GridHitInfo
    {
        public GridBand Band { get; set; }
    }
}

namespace DevExpress.XtraGrid.Views.Layout
{
    public class LayoutViewField : DevExpress.XtraLayout.LayoutControlItem
    {
        public int EditorPreferredWidth { get; set; }
        public LayoutViewColumn Column { get; set; }
    }

    public class LayoutViewCard : DevExpress.XtraLayout.LayoutControlGroup { }

    public class LayoutViewOptionsView
    {
        public bool ShowCardCaption { get; set; } = true;
        public bool ShowCardFieldBorders { get; set; }
        public bool ShowHeaderPanel { get; set; } = true;
        public LayoutViewMode ViewMode { get; set; }
    }

    public enum LayoutViewMode { SingleRecord, Row, Column, MultiRow, MultiColumn, Carousel }

    public class LayoutViewOptionsSingleRecordMode
    {
        public bool StretchCardToViewHeight { get; set; }
        public bool StretchCardToViewWidth { get; set; }
    }

    public class LayoutView : ColumnView
    {
        public LayoutViewCard TemplateCard { get; set; }
        public Size CardMinSize { get; set; }
        public List<DevExpress.XtraLayout.BaseLayoutItem> HiddenItems { get; } = new List<DevExpress.XtraLayout.BaseLayoutItem>();
        public LayoutViewOptionsView OptionsView { get; } = new LayoutViewOptionsView();
        public LayoutViewOptionsSingleRecordMode OptionsSingleRecordMode { get; } = new LayoutViewOptionsSingleRecordMode();
        internal override GridColumn CreateColumn() { return new LayoutViewColumn(); }

        public event Events.LayoutViewVisibleRecordIndexChangedEventHandler VisibleRecordIndexChanged;

        public LayoutView()
        {
            // In this stub, the visible record index is the focused row handle, and
            // VisibleRecordIndexChanged fires only from FocusedRowChanged. In DevExpress,
            // VisibleRecordIndex is the index of the first card on screen, which scrolling moves
            // apart from focus.
            FocusedRowChanged += (s, e) => VisibleRecordIndexChanged?.Invoke(this, new Events.LayoutViewVisibleRecordIndexChangedEventArgs(e.FocusedRowHandle, e.PrevFocusedRowHandle));
        }

        public int VisibleRecordIndex { get { return FocusedRowHandle; } set { FocusedRowHandle = value; } }
    }
}

namespace DevExpress.XtraGrid.Views.Layout.Events
{
    public class LayoutViewVisibleRecordIndexChangedEventArgs : EventArgs
    {
        public LayoutViewVisibleRecordIndexChangedEventArgs(int visibleRecordIndex, int prevVisibleRecordIndex) { VisibleRecordIndex = visibleRecordIndex; PrevVisibleRecordIndex = prevVisibleRecordIndex; }
        public int VisibleRecordIndex { get; private set; }
        public int PrevVisibleRecordIndex { get; private set; }
    }
    public delegate void LayoutViewVisibleRecordIndexChangedEventHandler(object sender, LayoutViewVisibleRecordIndexChangedEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Card
{
    public class CardOptionsView
    {
        public bool ShowCardCaption { get; set; } = true;
        public bool ShowQuickCustomizeButton { get; set; } = true;
    }

    public class CardView : ColumnView
    {
        public int CardWidth { get; set; } = 200;
        public CardOptionsView OptionsView { get; } = new CardOptionsView();
    }
}
