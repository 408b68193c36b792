// Stands in for DevExpress.XtraGrid.Views.Grid.GridView: the table view of a GridControl, with its row
// and cell click events, custom cell editors, grouping settings and view options.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }

    public class GridOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowViewCaption { get; set; }
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowGroupedColumns { get; set; }
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public bool ShowChildrenInGroupPanel { get; set; }
        public bool ShowPreview { get; set; }
        public bool ShowFooter { get; set; }
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowBands { get; set; } = true;
        public bool ColumnAutoWidth { get; set; } = true;
        public bool RowAutoHeight { get; set; }
        public bool AllowCellMerge { get; set; }
        public bool AllowHtmlDrawHeaders { get; set; }
        public bool AutoCalcPreviewLineCount { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public DefaultBoolean ShowHorizontalLines { get; set; }
        public DefaultBoolean ShowVerticalLines { get; set; }
        public GridAnimationType AnimationType { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
    }

    public class GridView : ColumnView
    {
        int groupCount;

        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public int RowHeight { get; set; } = -1;

        public event RowClickEventHandler RowClick;
        public event RowCellClickEventHandler RowCellClick;
        public event CustomRowCellEditEventHandler CustomRowCellEdit;
        public event RowStyleEventHandler RowStyle;
        public event RowObjectCustomDrawEventHandler CustomDrawGroupRow;

        /// <summary>The number of grouped columns: the first sort entries group the rows.</summary>
        public int GroupCount
        {
            get { return Columns.Cast<GridColumn>().Count(c => c.GroupIndex >= 0); }
            set { groupCount = value; ApplyGroupCount(); }
        }

        internal void ApplyGroupCount()
        {
            for (int i = 0; i < SortInfo.Count; i++)
                SortInfo[i].Column.GroupIndex = i < groupCount ? i : -1;
        }

        public IList<GridColumn> GroupedColumns
        {
            get { return Columns.Cast<GridColumn>().Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex).ToList(); }
        }

        internal override bool ShowGroupedColumns { get { return OptionsView.ShowGroupedColumns; } }
        internal override bool ShowHeaders { get { return OptionsView.ShowColumnHeaders; } }

        /// <summary>
        /// These four group methods do nothing in this stub, unlike DevExpress, where they expand
        /// or collapse group rows; no group rows are built here.
        /// </summary>
        public void ExpandAllGroups() { }
        public void CollapseAllGroups() { }
        public void ExpandGroupRow(int rowHandle) { }
        public void CollapseGroupRow(int rowHandle) { }
        public void BestFitColumns() { if (Grid != null) Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }

        /// <summary>Marks a column of the focused row as wrong; shown as the cell's error text.</summary>
        public void SetColumnError(GridColumn column, string errorText)
        {
            var g = Grid;
            if (g == null || g.CurrentRow == null) return;
            foreach (DataGridViewColumn dc in g.Columns)
                if (column == null || dc.Tag == column) g.CurrentRow.Cells[dc.Index].ErrorText = errorText ?? "";
        }

        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo();
            if (Grid == null) return hi;
            var h = Grid.HitTest(pt.X, pt.Y);
            hi.RowHandle = h.RowIndex >= 0 ? h.RowIndex : GridControl.InvalidRowHandle;
            if (h.ColumnIndex >= 0) hi.Column = Grid.Columns[h.ColumnIndex].Tag as GridColumn;
            hi.HitTest = h.Type == DataGridViewHitTestType.Cell ? GridHitTest.RowCell : h.Type == DataGridViewHitTestType.ColumnHeader ? GridHitTest.Column : GridHitTest.None;
            return hi;
        }

        internal override void OnRowClicked(MouseEventArgs e, int rowHandle, GridColumn column, object value)
        {
            var hi = CalcHitInfo(e.Location);
            RowCellClick?.Invoke(this, new RowCellClickEventArgs(e, hi, rowHandle, column, value));
            RowClick?.Invoke(this, new RowClickEventArgs(e, hi, rowHandle));
        }

        /// <summary>The repository item that edits a cell, as a CustomRowCellEdit handler picks it.</summary>
        public RepositoryItem GetRowCellRepositoryItem(int rowHandle, GridColumn column)
        {
            var e = new CustomRowCellEditEventArgs(rowHandle, column, column.ColumnEdit, GetRowCellValue(rowHandle, column));
            CustomRowCellEdit?.Invoke(this, e);
            return e.RepositoryItem;
        }

        internal AppearanceObject GetRowStyle(int rowHandle)
        {
            if (RowStyle == null) return null;
            var e = new RowStyleEventArgs(rowHandle, new AppearanceObject());
            RowStyle(this, e);
            return e.Appearance;
        }
    }

    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, GridHitInfo hitInfo, int rowHandle) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { HitInfo = hitInfo; RowHandle = rowHandle; }
        public GridHitInfo HitInfo { get; private set; }
        public int RowHandle { get; private set; }
        public bool Handled { get; set; }
    }
    public delegate void RowClickEventHandler(object sender, RowClickEventArgs e);

    public class RowCellClickEventArgs : RowClickEventArgs
    {
        public RowCellClickEventArgs(MouseEventArgs e, GridHitInfo hitInfo, int rowHandle, GridColumn column, object cellValue) : base(e, hitInfo, rowHandle) { Column = column; CellValue = cellValue; }
        public GridColumn Column { get; private set; }
        public object CellValue { get; private set; }
    }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);

    public class CustomRowCellEditEventArgs : EventArgs
    {
        public CustomRowCellEditEventArgs(int rowHandle, GridColumn column, RepositoryItem repositoryItem, object cellValue) { RowHandle = rowHandle; Column = column; RepositoryItem = repositoryItem; CellValue = cellValue; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public RepositoryItem RepositoryItem { get; set; }
        public object CellValue { get; private set; }
    }
    public delegate void CustomRowCellEditEventHandler(object sender, CustomRowCellEditEventArgs e);

    public class RowStyleEventArgs : EventArgs
    {
        public RowStyleEventArgs(int rowHandle, AppearanceObject appearance) { RowHandle = rowHandle; Appearance = appearance; }
        public int RowHandle { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public bool HighPriority { get; set; }
    }
    public delegate void RowStyleEventHandler(object sender, RowStyleEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, RowCell, Row, Column, GroupPanel, EmptyRow, RowIndicator }

    public class GridHitInfo
    {
        public int RowHandle { get; set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; set; }
        public GridHitTest HitTest { get; set; }
        public bool InRow { get { return RowHandle >= 0; } }
        public bool InRowCell { get { return HitTest == GridHitTest.RowCell; } }
        public bool InColumn { get { return HitTest == GridHitTest.Column; } }
        /// <summary>
        /// In this stub InGroupRow is always false because CalcHitInfo never reports group rows,
        /// unlike DevExpress, where it is true when the point falls on a group row.
        /// </summary>
        public bool InGroupRow { get { return false; } }
        public bool IsValid { get { return HitTest != GridHitTest.None; } }
    }

    /// <summary>What a group row shows; passed to CustomDrawGroupRow handlers.</summary>
    public class GridGroupRowInfo
    {
        public int RowHandle { get; set; }
        public GridColumn Column { get; set; }
        public object EditValue { get; set; }
        public string GroupText { get; set; }
        public Rectangle Bounds { get; set; }
        public int GroupValueContentIndex { get; set; }
    }
}
