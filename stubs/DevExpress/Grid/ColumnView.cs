// Stands in for DevExpress.XtraGrid.Views.Base: BaseView and ColumnView, the views of a GridControl.
// A view reads its grid's DataSource as a list, orders its rows by the grouped and sorted columns,
// shows them in the grid's DataGridView (virtual mode) in its visible columns, each group's row above
// its first row, computes unbound columns (by their expression or the program's handler), keeps the focused row,
// writes edited cells back to the data source and raises the view events that the program handles.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>
    /// Build turns the data source into rows, a list of source indexes sorted by the grouped
    /// columns and then the sorted columns, and into groupRows. Show rebuilds the DataGridView's
    /// columns and row count. The grid's CellValueNeeded and CellValuePushed handlers then read and
    /// write each cell through GetListValue and SetRowCellValue. The dirty flag puts off Build
    /// until data is next asked for, and a list change posts a single RefreshData to the grid's
    /// message loop. While syncing is set, the grid's own current-cell moves during a rebuild leave
    /// the focused row alone; the focused row follows the grid only during the user's mouse or key
    /// input.
    /// </summary>
    public enum GridAnimationType { Default, AnimateAllContent, AnimateFocusedItem, NeverAnimate }
    public enum ScrollVisibility { Auto, Always, Never }
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }

    public abstract class BaseView : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { if (GridControl != null && GridControl.MainView == this) Attach(); }
        public GridControl GridControl { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public int DetailHeight { get; set; }
        public object Images { get; set; }
        public string ViewCaption { get; set; }
        public ViewAppearances Appearance { get; } = new ViewAppearances();
        public ViewAppearances AppearancePrint { get; } = new ViewAppearances();
        public ViewPrintOptions OptionsPrint { get; } = new ViewPrintOptions();
        public bool IsLoading { get { return GridControl == null; } }

        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event EventHandler GotFocus;
        public event EventHandler LostFocus;
        public event KeyEventHandler KeyDown;

        internal DataGridView Grid { get { return GridControl == null ? null : GridControl.Grid; } }
        internal abstract void Attach();
        internal abstract void Detach();
        internal abstract void DataSourceChanged();
        internal abstract void GridLoaded();
        internal abstract void ListChanged();
        public abstract void RefreshData();
        public abstract object DataSource { get; set; }

        public void Focus() { if (Grid != null) Grid.Focus(); }
        public void LayoutChanged() { Attach(); }
        public void Invalidate() { if (Grid != null) Grid.Invalidate(); }

        protected void RaiseClick(EventArgs e) { Click?.Invoke(this, e); }
        protected void RaiseDoubleClick(EventArgs e) { DoubleClick?.Invoke(this, e); }
        protected void RaiseGotFocus(EventArgs e) { GotFocus?.Invoke(this, e); }
        protected void RaiseLostFocus(EventArgs e) { LostFocus?.Invoke(this, e); }
        protected void RaiseKeyDown(KeyEventArgs e) { KeyDown?.Invoke(this, e); }

        public void ShowPrintPreview() { ShowRibbonPrintPreview(); }
        /// <summary>
        /// Previews a single page with a bitmap of the grid control as it now looks on screen, so
        /// only its visible rows and columns, drawn at the page's top-left margin. OptionsPrint and
        /// AppearancePrint are not read. DevExpress instead builds a printable document of the
        /// view's rows through its printing system.
        /// </summary>
        public void ShowRibbonPrintPreview()
        {
            if (Grid == null) return;
            var doc = new System.Drawing.Printing.PrintDocument();
            doc.PrintPage += (s, e) =>
            {
                var bmp = new Bitmap(Grid.Width, Grid.Height);
                Grid.DrawToBitmap(bmp, new Rectangle(Point.Empty, Grid.Size));
                e.Graphics.DrawImage(bmp, e.MarginBounds.Location);
            };
            using (var dlg = new PrintPreviewDialog { Document = doc }) dlg.ShowDialog(GridControl.FindForm());
        }

        /// <summary>Layouts are not persisted: the view keeps the layout its designer and code give it.</summary>
        public virtual void SaveLayoutToRegistry(string path) { }
        public virtual void RestoreLayoutFromRegistry(string path) { }
    }

    /// <summary>The appearances of a view's parts; plain values the designers set.</summary>
    public class ViewAppearances
    {
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject BandPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject ViewCaption { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject Lines { get; } = new AppearanceObject();
        public AppearanceObject FieldCaption { get; } = new AppearanceObject();
        public AppearanceObject FieldValue { get; } = new AppearanceObject();
        public AppearanceObject Card { get; } = new AppearanceObject();
        public AppearanceObject CardCaption { get; } = new AppearanceObject();
    }

    public class ViewPrintOptions
    {
        public bool AutoWidth { get; set; } = true;
        public bool ExpandAllDetails { get; set; }
        public bool ExpandAllGroups { get; set; } = true;
        public bool PrintDetails { get; set; }
        public bool PrintFilterInfo { get; set; }
        public bool PrintFooter { get; set; } = true;
        public bool PrintGroupFooter { get; set; } = true;
        public bool PrintHeader { get; set; } = true;
        public bool PrintPreview { get; set; }
        public bool PrintHorzLines { get; set; } = true;
        public bool PrintVertLines { get; set; } = true;
        public bool PrintSelectedRowsOnly { get; set; }
        public bool UsePrintStyles { get; set; }
    }

    public class ColumnViewOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AutoExpandAllGroups { get; set; }
        public bool AllowRuntimeCustomization { get; set; } = true;
        public bool AllowIncrementalSearch { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
        public ScrollVisibility ScrollVisibility { get; set; }
    }

    public class ColumnViewOptionsFilter
    {
        public bool AllowFilterEditor { get; set; } = true;
        public bool AllowColumnMRUFilterList { get; set; } = true;
        public bool AllowMRUFilterList { get; set; } = true;
        public bool AllowFilterIncrementalSearch { get; set; } = true;
        public bool AllowMultiSelectInCheckedFilterPopup { get; set; } = true;
    }

    public class ColumnViewOptionsFind
    {
        public bool AllowFindPanel { get; set; } = true;
        public bool AlwaysVisible { get; set; }
        public bool ShowCloseButton { get; set; } = true;
        public bool SearchInPreview { get; set; }
        public DevExpress.XtraEditors.FindMode FindMode { get; set; }
    }

    public class ColumnViewOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool UseIndicatorForSelection { get; set; } = true;
        public bool MultiSelect { get; set; }
    }

    public class ColumnViewOptionsCustomization
    {
        public bool AllowSort { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowRowSizing { get; set; }
        public bool AllowBandMoving { get; set; } = true;
        public bool AllowBandResizing { get; set; } = true;
        public bool ShowSaveLoadLayoutButtons { get; set; } = true;
    }

    public class ColumnViewOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowExpandCollapseItems { get; set; } = true;
    }

    /// <summary>A view with columns: holds the rows of the grid's data source in the order it shows them.</summary>
    public abstract class ColumnView : BaseView
    {
        IList list;
        PropertyDescriptorCollection props;
        List<int> rows = new List<int>();
        // Per shown row, the group rows (level, text) that begin above it, outermost first; null where none does.
        (int Level, string Text)[][] groupRows;
        bool groupRowsShown;
        bool dirty = true, refreshPosted, attached, syncing, userInput;
        int focused = GridControl.InvalidRowHandle;
        object dataSource;

        protected ColumnView()
        {
            Columns = CreateColumns();
            FormatConditions = new StyleFormatConditionCollection(this);
            FormatRules = new GridFormatRuleCollection();
            SortInfo = new GridColumnSortInfoCollection(this);
        }

        internal virtual GridColumnCollection CreateColumns() { return new GridColumnCollection(this); }
        internal virtual GridColumn CreateColumn() { return new GridColumn(); }

        public GridColumnCollection Columns { get; private set; }
        public StyleFormatConditionCollection FormatConditions { get; private set; }
        /// <summary>
        /// Format rules are only held here and never colour a cell; OnCellFormatting applies
        /// FormatConditions alone. In DevExpress, format rules change the appearance of matching
        /// cells.
        /// </summary>
        public GridFormatRuleCollection FormatRules { get; private set; }
        public GridColumnSortInfoCollection SortInfo { get; private set; }
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        /// <summary>
        /// OptionsFilter, OptionsFind and OptionsMenu are stored but not read anywhere in this
        /// view, so no filter editor, find panel or column menu appears, unlike DevExpress.
        /// </summary>
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        public ColumnViewOptionsCustomization OptionsCustomization { get; } = new ColumnViewOptionsCustomization();
        public ColumnViewOptionsMenu OptionsMenu { get; } = new ColumnViewOptionsMenu();
        public bool ActiveFilterEnabled { get; set; } = true;
        /// <summary>
        /// Both filter properties are only stored: Build shows every item of the list. DevExpress
        /// hides the rows that do not match an enabled filter string.
        /// </summary>
        public string ActiveFilterString { get; set; }
        public ScrollVisibility HorzScrollVisibility { get; set; }
        public ScrollVisibility VertScrollVisibility { get; set; }

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CellValueChangedEventHandler CellValueChanging;
        public event RowCellCustomDrawEventHandler CustomDrawCell;
        public event EventHandler ColumnFilterChanged;
        public event EventHandler RowCountChanged;

        /// <summary>The data source the view shows: its grid's unless set on the view.</summary>
        public override object DataSource
        {
            get { return dataSource ?? (GridControl == null ? null : GridControl.DataSource); }
            set { dataSource = value; DataSourceChanged(); }
        }

        /// <summary>Whether the grid has finished its initialization: until then the view focuses no row by itself
        /// and raises no FocusedRowChanged for its data (rows are read as asked for).</summary>
        bool Loaded { get { return GridControl != null && GridControl.IsLoaded; } }

        // ---------------- data ----------------
        internal override void GridLoaded()
        {
            dirty = true;
            Build();
            // A row that code focused before the grid was shown stays focused; otherwise the first row is.
            if (focused < 0 || focused >= rows.Count) focused = rows.Count > 0 ? 0 : GridControl.InvalidRowHandle;
            if (focused >= 0) RaiseFocusedRowChanged(GridControl.InvalidRowHandle, focused);
            Show();
        }

        internal override void DataSourceChanged()
        {
            dirty = true;
            if (!Loaded) { focused = GridControl.InvalidRowHandle; Show(); return; }
            int old = focused;
            focused = GridControl.InvalidRowHandle;
            Build();
            if (rows.Count > 0) focused = 0;
            if (old != focused || rows.Count > 0) RaiseFocusedRowChanged(old, focused);
            Show();
        }

        internal override void ListChanged()
        {
            dirty = true;
            var g = Grid;
            if (g != null && g.IsHandleCreated && !refreshPosted)
            {
                refreshPosted = true;
                g.BeginInvoke((MethodInvoker)(() => { refreshPosted = false; if (dirty) RefreshData(); }));
            }
        }

        public override void RefreshData()
        {
            dirty = true;
            if (!Loaded) { ShowRows(); return; }
            int old = focused;
            Build();
            if (rows.Count == 0) focused = GridControl.InvalidRowHandle;
            else if (focused < 0 || focused >= rows.Count) focused = focused >= rows.Count ? rows.Count - 1 : 0;
            if (old != focused) RaiseFocusedRowChanged(old, focused);
            ShowRows();
        }

        void EnsureData() { if (dirty) Build(); }

        void Build()
        {
            dirty = false;
            int oldCount = rows.Count;
            list = null; props = null; rows = new List<int>();
            object ds = DataSource;
            if (ds != null)
            {
                string member = dataSource == null && GridControl != null ? GridControl.DataMember : "";
                list = DataHelper.GetList(ds, member);
                props = DataHelper.GetProperties(list);
            }
            if (list != null)
            {
                if (Columns.Count == 0 && props != null && OptionsBehavior.AutoPopulateColumns) PopulateColumns();
                for (int i = 0; i < list.Count; i++) rows.Add(i);
                var keys = Columns.Cast<GridColumn>().Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex)
                    .Concat(Columns.Cast<GridColumn>().Where(c => c.GroupIndex < 0 && c.SortOrder != ColumnSortOrder.None).OrderBy(c => c.SortIndex)).ToList();
                if (keys.Count > 0)
                {
                    var cache = keys.Select(k => rows.Select(r => GetListValue(r, k)).ToArray()).ToArray();
                    var order = rows.ToArray();
                    Array.Sort(order, (a, b) =>
                    {
                        for (int k = 0; k < keys.Count; k++)
                        {
                            int c = CompareValues(cache[k][a], cache[k][b]);
                            if (c != 0) return keys[k].SortOrder == ColumnSortOrder.Descending ? -c : c;
                        }
                        return a.CompareTo(b);
                    });
                    rows = order.ToList();
                }
                FindGroupRows();
            }
            else groupRows = null;
            if (oldCount != rows.Count) RowCountChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>A row whose value of a grouped column differs from the row before it begins a group there and in each
        /// grouped column after it; a group row shows the column's caption and value.</summary>
        void FindGroupRows()
        {
            groupRows = null;
            if (!(this is Views.Grid.GridView)) return;
            var grouped = Columns.Cast<GridColumn>().Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex).ToList();
            if (grouped.Count == 0) return;
            groupRows = new (int, string)[rows.Count][];
            object[] previous = null;
            for (int i = 0; i < rows.Count; i++)
            {
                var values = grouped.Select(c => GetListValue(rows[i], c)).ToArray();
                int level = 0;
                if (previous != null) while (level < values.Length && CompareValues(values[level], previous[level]) == 0) level++;
                if (level < values.Length)
                    groupRows[i] = Enumerable.Range(level, values.Length - level)
                        .Select(k => (k, grouped[k].GetCaption() + ": " + grouped[k].DisplayFormat.GetCellText(values[k], grouped[k].ColumnEdit))).ToArray();
                previous = values;
            }
        }

        static int CompareValues(object a, object b)
        {
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            try { return Comparer.Default.Compare(a, b); }
            catch (ArgumentException) { return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture); }
        }

        public void PopulateColumns()
        {
            EnsureList();
            if (props == null) return;
            Columns.Clear();
            foreach (PropertyDescriptor p in props)
            {
                if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue;
                var c = Columns.AddField(p.Name);
                c.Visible = true;
            }
        }

        void EnsureList()
        {
            if (props == null && DataSource != null)
                props = DataHelper.GetProperties(DataHelper.GetList(DataSource, dataSource == null && GridControl != null ? GridControl.DataMember : ""));
        }

        PropertyDescriptor Prop(GridColumn column)
        {
            return props == null || column == null || string.IsNullOrEmpty(column.FieldName) ? null : props.Find(column.FieldName, true);
        }

        internal bool IsUnbound(GridColumn column)
        {
            return column.UnboundType != UnboundColumnType.Bound || Prop(column) == null;
        }

        object GetListValue(int listIndex, GridColumn column)
        {
            if (list == null || listIndex < 0 || listIndex >= list.Count) return null;
            if (IsUnbound(column))
            {
                // A column with an unbound expression takes its value from it, computed on the row's fields.
                if (!string.IsNullOrEmpty(column.UnboundExpression))
                {
                    object row = list[listIndex];
                    return column.EvaluateUnboundExpression(name =>
                    {
                        var p = props == null ? null : props.Find(name, true);
                        object v = p == null ? null : p.GetValue(row);
                        return v is DBNull ? null : v;
                    });
                }
                var e = new CustomColumnDataEventArgs(column, listIndex, list[listIndex], null, true);
                CustomUnboundColumnData?.Invoke(this, e);
                return e.Value;
            }
            return Prop(column).GetValue(list[listIndex]);
        }

        public bool IsValidRowHandle(int rowHandle) { EnsureData(); return rowHandle >= 0 && rowHandle < rows.Count; }
        public bool IsDataRow(int rowHandle) { return IsValidRowHandle(rowHandle); }
        /// <summary>
        /// Always false in this stub, because group captions are drawn inside the data rows' height
        /// and get no handles of their own. DevExpress gives group rows negative handles, and for
        /// those this returns true.
        /// </summary>
        public bool IsGroupRow(int rowHandle) { return false; }
        public int RowCount { get { EnsureData(); return rows.Count; } }
        public int DataRowCount { get { return RowCount; } }

        public int GetDataSourceRowIndex(int rowHandle)
        {
            return IsValidRowHandle(rowHandle) ? rows[rowHandle] : GridControl.InvalidRowHandle;
        }

        public int GetRowHandle(int dataSourceIndex)
        {
            EnsureData();
            int h = rows.IndexOf(dataSourceIndex);
            return h < 0 ? GridControl.InvalidRowHandle : h;
        }

        public int GetFocusedDataSourceRowIndex() { return GetDataSourceRowIndex(FocusedRowHandle); }
        public object GetRow(int rowHandle) { return IsValidRowHandle(rowHandle) ? list[rows[rowHandle]] : null; }
        public object GetFocusedRow() { return GetRow(FocusedRowHandle); }
        public DataRow GetDataRow(int rowHandle) { return (GetRow(rowHandle) as DataRowView)?.Row ?? GetRow(rowHandle) as DataRow; }
        public DataRow GetFocusedDataRow() { return GetDataRow(FocusedRowHandle); }

        public object GetRowCellValue(int rowHandle, GridColumn column)
        {
            return IsValidRowHandle(rowHandle) ? GetListValue(rows[rowHandle], column) : null;
        }
        public object GetRowCellValue(int rowHandle, string fieldName) { return GetRowCellValue(rowHandle, Columns.ColumnByFieldName(fieldName) ?? new GridColumn { FieldName = fieldName }); }
        public object GetFocusedRowCellValue(GridColumn column) { return GetRowCellValue(FocusedRowHandle, column); }
        public object GetFocusedRowCellValue(string fieldName) { return GetRowCellValue(FocusedRowHandle, fieldName); }
        public object GetListSourceRowCellValue(int listSourceRowIndex, GridColumn column) { EnsureData(); return GetListValue(listSourceRowIndex, column); }

        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            return column.DisplayFormat.GetCellText(GetRowCellValue(rowHandle, column), column.ColumnEdit);
        }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) { return GetRowCellDisplayText(rowHandle, Columns.ColumnByFieldName(fieldName)); }
        public string GetFocusedRowCellDisplayText(GridColumn column) { return GetRowCellDisplayText(FocusedRowHandle, column); }

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            if (!IsValidRowHandle(rowHandle) || column == null) return;
            int index = rows[rowHandle];
            if (IsUnbound(column))
                CustomUnboundColumnData?.Invoke(this, new CustomColumnDataEventArgs(column, index, list[index], value, false));
            else
            {
                var p = Prop(column);
                if (value == null && p.PropertyType.IsValueType && list[index] is DataRowView) value = DBNull.Value;
                object item = list[index];
                p.SetValue(item, value);
                if (item is DataRowView drv && drv.IsEdit) drv.EndEdit();
            }
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
            Grid?.InvalidateRow(rowHandle);
        }
        public void SetRowCellValue(int rowHandle, string fieldName, object value) { SetRowCellValue(rowHandle, Columns.ColumnByFieldName(fieldName), value); }
        public void SetFocusedRowCellValue(GridColumn column, object value) { SetRowCellValue(FocusedRowHandle, column, value); }
        public void SetFocusedRowCellValue(string fieldName, object value) { SetRowCellValue(FocusedRowHandle, fieldName, value); }

        public int LocateByDisplayText(int startRowHandle, GridColumn column, string text)
        {
            EnsureData();
            for (int h = Math.Max(0, startRowHandle); h < rows.Count; h++)
                if (GetRowCellDisplayText(h, column) == text) return h;
            return GridControl.InvalidRowHandle;
        }

        public int LocateByValue(int startRowHandle, GridColumn column, object value)
        {
            EnsureData();
            for (int h = Math.Max(0, startRowHandle); h < rows.Count; h++)
                if (Equals(GetRowCellValue(h, column), value)) return h;
            return GridControl.InvalidRowHandle;
        }
        public int LocateByValue(string fieldName, object value) { return LocateByValue(0, Columns.ColumnByFieldName(fieldName), value); }

        // ---------------- focus and selection ----------------
        public int FocusedRowHandle
        {
            get { EnsureData(); return focused >= rows.Count ? GridControl.InvalidRowHandle : focused; }
            set
            {
                EnsureData();
                int h = value >= 0 && value < rows.Count ? value : rows.Count == 0 ? GridControl.InvalidRowHandle : value < 0 ? 0 : rows.Count - 1;
                if (value == GridControl.InvalidRowHandle) h = GridControl.InvalidRowHandle;
                if (h == focused) return;
                int old = focused;
                focused = h;
                ShowFocus();
                RaiseFocusedRowChanged(old, h);
            }
        }

        /// <summary>
        /// A plain value in this stub. Setting it moves no grid cell, whereas DevExpress focuses
        /// that column's cell in the focused row. Here it changes by itself only when the user
        /// moves the grid's current cell.
        /// </summary>
        public GridColumn FocusedColumn { get; set; }
        /// <summary>
        /// Only stored: it neither scrolls the grid nor follows its scroll position. In DevExpress,
        /// getting it gives the first visible row and setting it scrolls to that row.
        /// </summary>
        public int TopRowIndex { get; set; }

        public void MoveFirst() { FocusedRowHandle = 0; }
        public void MoveLast() { FocusedRowHandle = RowCount - 1; }
        public void MoveNext() { FocusedRowHandle = FocusedRowHandle + 1; }
        public void MovePrev() { FocusedRowHandle = Math.Max(0, FocusedRowHandle - 1); }
        /// <summary>
        /// Does nothing in this stub; DevExpress scrolls the view until the row is visible.
        /// </summary>
        public void MakeRowVisible(int rowHandle) { }

        public int[] GetSelectedRows()
        {
            EnsureData();
            var g = Grid;
            if (g != null && attached && g.SelectedRows.Count > 0)
                return g.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index).OrderBy(i => i).ToArray();
            return focused >= 0 && focused < rows.Count ? new[] { focused } : new int[0];
        }
        public int SelectedRowsCount { get { return GetSelectedRows().Length; } }
        public void SelectRow(int rowHandle) { var g = Grid; if (g != null && attached && IsValidRowHandle(rowHandle)) g.Rows[rowHandle].Selected = true; }
        public void UnselectRow(int rowHandle) { var g = Grid; if (g != null && attached && IsValidRowHandle(rowHandle)) g.Rows[rowHandle].Selected = false; }
        public void ClearSelection() { if (Grid != null && attached) Grid.ClearSelection(); }
        public void SelectAll() { if (Grid != null && attached) Grid.SelectAll(); }

        public bool PostEditor() { if (Grid != null && attached && Grid.IsCurrentCellInEditMode) return Grid.EndEdit(); return true; }
        public void CloseEditor() { PostEditor(); }
        public bool UpdateCurrentRow() { return PostEditor(); }
        public void ShowEditor() { if (Grid != null && attached) Grid.BeginEdit(true); }
        public void HideEditor() { if (Grid != null && attached) Grid.CancelEdit(); }
        /// <summary>
        /// BeginUpdate locks nothing here, unlike DevExpress, which holds back redrawing until
        /// EndUpdate. Each EndUpdate here (and each EndDataUpdate and EndSort) rebuilds and reshows
        /// the rows through RefreshData.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { RefreshData(); }
        public void BeginDataUpdate() { }
        public void EndDataUpdate() { RefreshData(); }
        public void BeginSort() { }
        public void EndSort() { RefreshData(); }
        public void ClearSorting() { foreach (GridColumn c in Columns) c.SortOrder = ColumnSortOrder.None; RefreshData(); }
        public void RefreshRow(int rowHandle) { Grid?.InvalidateRow(rowHandle); }

        internal void RaiseFocusedRowChanged(int old, int now)
        {
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(old, now));
        }

        internal void SortChanged() { if (!dirty && GridControl != null) RefreshData(); else dirty = true; }
        internal void ColumnsChanged() { if (attached) Show(); }

        // ---------------- display in the grid's DataGridView ----------------
        internal override void Attach()
        {
            var g = Grid;
            if (g == null || attached) { if (attached) Show(); return; }
            attached = true;
            g.CellValueNeeded += OnCellValueNeeded;
            g.CellValuePushed += OnCellValuePushed;
            g.CellFormatting += OnCellFormatting;
            g.CellPainting += OnCellPainting;
            g.RowPostPaint += OnRowPostPaint;
            g.CurrentCellChanged += OnCurrentCellChanged;
            g.CellMouseClick += OnCellMouseClick;
            g.CurrentCellDirtyStateChanged += OnDirtyStateChanged;
            g.ColumnHeaderMouseClick += OnColumnHeaderMouseClick;
            g.ColumnWidthChanged += OnColumnWidthChanged;
            g.DataError += OnDataError;
            g.Click += OnClick;
            g.DoubleClick += OnDoubleClick;
            g.GotFocus += OnGotFocus;
            g.LostFocus += OnLostFocus;
            g.KeyDown += OnKeyDown;
            g.HandleCreated += OnHandleCreated;
            g.MouseDown += OnUserInput;
            g.MouseUp += OnUserInputEnd;
            g.PreviewKeyDown += OnUserInput;
            g.KeyUp += OnUserInputEnd;
            Show();
        }

        internal override void Detach()
        {
            var g = Grid;
            if (g == null || !attached) return;
            attached = false;
            g.CellValueNeeded -= OnCellValueNeeded;
            g.CellValuePushed -= OnCellValuePushed;
            g.CellFormatting -= OnCellFormatting;
            g.CellPainting -= OnCellPainting;
            g.RowPostPaint -= OnRowPostPaint;
            g.CurrentCellChanged -= OnCurrentCellChanged;
            g.CellMouseClick -= OnCellMouseClick;
            g.CurrentCellDirtyStateChanged -= OnDirtyStateChanged;
            g.ColumnHeaderMouseClick -= OnColumnHeaderMouseClick;
            g.ColumnWidthChanged -= OnColumnWidthChanged;
            g.DataError -= OnDataError;
            g.Click -= OnClick;
            g.DoubleClick -= OnDoubleClick;
            g.GotFocus -= OnGotFocus;
            g.LostFocus -= OnLostFocus;
            g.KeyDown -= OnKeyDown;
            g.HandleCreated -= OnHandleCreated;
            g.MouseDown -= OnUserInput;
            g.MouseUp -= OnUserInputEnd;
            g.PreviewKeyDown -= OnUserInput;
            g.KeyUp -= OnUserInputEnd;
        }

        // Focus follows the grid's current cell only while the user clicks or types in it.
        void OnUserInput(object sender, EventArgs e) { userInput = true; }
        void OnUserInputEnd(object sender, EventArgs e) { userInput = false; }

        void OnHandleCreated(object sender, EventArgs e) { if (dirty) RefreshData(); }

        /// <summary>The columns shown, left to right.</summary>
        internal virtual IEnumerable<GridColumn> ShownColumns()
        {
            return Columns.Cast<GridColumn>().Where(c => c.Visible && (c.GroupIndex < 0 || ShowGroupedColumns)).OrderBy(c => c.VisibleIndex);
        }

        internal virtual bool ShowGroupedColumns { get { return false; } }
        internal virtual bool ShowHeaders { get { return true; } }

        bool Editable { get { return OptionsBehavior.Editable && !OptionsBehavior.ReadOnly; } }

        /// <summary>Shows the rows again in the columns already shown (a refresh of the data, which may come from a
        /// handler of the grid's own edit): only a changed set of columns is built anew.</summary>
        void ShowRows()
        {
            var g = Grid;
            if (g == null || !attached) return;
            EnsureData();
            var shown = ShownColumns().ToList();
            if (shown.Count == 0 || g.Columns.Count != shown.Count || shown.Where((c, i) => g.Columns[i].Tag != c).Any()) { Show(); return; }
            syncing = true;
            try
            {
                if (g.RowCount != rows.Count) g.RowCount = rows.Count;
                ShowGroupRows();
                if (g.CurrentCell?.RowIndex != focused) ShowFocus();
            }
            finally { syncing = false; }
            g.Invalidate();
        }

        internal void Show()
        {
            var g = Grid;
            if (g == null || !attached) return;
            EnsureData();
            syncing = true;
            try
            {
                // The grid lets go of its current cell before its rows and columns go, so that no later
                // edit or move reaches a cell that is no longer there.
                g.CancelEdit();
                g.CurrentCell = null;
                g.RowCount = 0;
                g.Columns.Clear();
                g.ColumnHeadersVisible = ShowHeaders;
                g.ReadOnly = !Editable;
                foreach (var c in ShownColumns())
                {
                    Type t = ColumnType(c);
                    DataGridViewColumn dc = t == typeof(bool) || IsEditor(c, "CheckEdit") ? new DataGridViewCheckBoxColumn { CellTemplate = new CaptionedCheckBoxCell() }
                        : typeof(Image).IsAssignableFrom(t) || IsEditor(c, "PictureEdit") ? new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom }
                        : (DataGridViewColumn)new DataGridViewTextBoxColumn { CellTemplate = new LiteralTextCell() };
                    dc.Name = c.Name ?? c.FieldName;
                    dc.HeaderText = c.GetCaption();
                    dc.Width = Math.Max(c.Width > 0 ? c.Width : 75, 5);
                    dc.MinimumWidth = Math.Max(2, c.MinWidth);
                    dc.ReadOnly = !Editable || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    dc.Frozen = c.Fixed == FixedStyle.Left;
                    dc.ToolTipText = c.ToolTip;
                    dc.Tag = c;
                    if (c.SortOrder != ColumnSortOrder.None) dc.HeaderCell.SortGlyphDirection = c.SortOrder == ColumnSortOrder.Ascending ? SortOrder.Ascending : SortOrder.Descending;
                    g.Columns.Add(dc);
                }
                if (g.Columns.Count > 0) g.RowCount = rows.Count;
                ShowGroupRows();
                ShowFocus();
            }
            finally { syncing = false; }
            g.Invalidate();
        }

        /// <summary>The group rows that begin above a row take the top of it: the row is as much taller, and its cells show
        /// their content below them, by a cell style of the row's own (Mono's rows share their template's). Groups are always
        /// expanded.</summary>
        void ShowGroupRows()
        {
            var g = Grid;
            if (groupRows == null && !groupRowsShown) return;
            groupRowsShown = groupRows != null;
            int h = g.RowTemplate.Height;
            for (int i = 0; i < g.RowCount && i < rows.Count; i++)
            {
                int k = groupRows == null || groupRows[i] == null ? 0 : groupRows[i].Length;
                var r = g.Rows[i];
                r.Height = h * (k + 1);
                r.DefaultCellStyle = new DataGridViewCellStyle(r.DefaultCellStyle) { Padding = new Padding(0, h * k, 0, 0) };
            }
        }

        /// <summary>A check box cell that draws its box in its row's part below the group captions (below its style's top
        /// padding); Mono's centres the box in the whole row, half under the captions.</summary>
        class CaptionedCheckBoxCell : DataGridViewCheckBoxCell
        {
            protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates elementState, object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
            {
                base.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts & ~DataGridViewPaintParts.ContentForeground);
                graphics.TranslateTransform(0, cellStyle.Padding.Top / 2);
                base.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts & DataGridViewPaintParts.ContentForeground);
                graphics.TranslateTransform(0, -(cellStyle.Padding.Top / 2));
            }
        }

        /// <summary>A text cell that shows its text as it stands, as .NET's and DevExpress's cells do: Mono's draws it with '&amp;'
        /// as a mnemonic prefix ("MAN B&amp;W" showed "MAN BW"), so the '&amp;' goes to it doubled.</summary>
        class LiteralTextCell : DataGridViewTextBoxCell
        {
            protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates elementState, object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
            {
                base.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue is string s ? s.Replace("&", "&&") : formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts);
            }
        }

        void OnRowPostPaint(object sender, DataGridViewRowPostPaintEventArgs e)
        {
            var heads = groupRows != null && e.RowIndex >= 0 && e.RowIndex < groupRows.Length ? groupRows[e.RowIndex] : null;
            if (heads == null) return;
            var g = Grid;
            int h = g.RowTemplate.Height;
            var a = Appearance.GroupRow;
            Font font = a.Options.UseFont && !a.IsFontDefault ? a.Font : g.Font;
            Color back = a.Options.UseBackColor ? a.BackColor : SystemColors.Control, fore = a.Options.UseForeColor ? a.ForeColor : SystemColors.ControlText;
            for (int k = 0; k < heads.Length; k++)
            {
                var band = new Rectangle(e.RowBounds.Left, e.RowBounds.Top + k * h, g.ClientSize.Width - e.RowBounds.Left, h);
                using (var brush = new SolidBrush(back)) e.Graphics.FillRectangle(brush, band);
                e.Graphics.DrawLine(SystemPens.ControlDark, band.Left, band.Bottom - 1, band.Right, band.Bottom - 1);
                var text = new Rectangle(band.Left + 4 + heads[k].Level * 16, band.Top, Math.Max(0, band.Width - 4 - heads[k].Level * 16), h);
                TextRenderer.DrawText(e.Graphics, heads[k].Text, font, text, fore, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.NoPrefix | TextFormatFlags.EndEllipsis);
            }
        }

        static bool IsEditor(GridColumn c, string kind) { return c.ColumnEdit != null && c.ColumnEdit.GetType().Name.EndsWith(kind); }

        Type ColumnType(GridColumn c)
        {
            var p = Prop(c);
            if (p != null && c.UnboundType == UnboundColumnType.Bound) return Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
            switch (c.UnboundType)
            {
                case UnboundColumnType.Boolean: return typeof(bool);
                case UnboundColumnType.Integer: return typeof(int);
                case UnboundColumnType.Decimal: return typeof(decimal);
                case UnboundColumnType.DateTime: return typeof(DateTime);
                case UnboundColumnType.String: return typeof(string);
            }
            return c.UnboundDataType ?? typeof(object);
        }

        void ShowFocus()
        {
            var g = Grid;
            if (g == null || !attached || g.Columns.Count == 0 || g.RowCount != rows.Count) return;
            bool was = syncing;
            syncing = true;
            try
            {
                if (focused >= 0 && focused < g.RowCount)
                {
                    var cell = g.CurrentCell != null && g.CurrentCell.ColumnIndex >= 0 ? g.Rows[focused].Cells[g.CurrentCell.ColumnIndex] : g.Rows[focused].Cells[g.Columns.Cast<DataGridViewColumn>().First(x => x.Visible).Index];
                    g.CurrentCell = cell;
                    g.Rows[focused].Selected = true;
                }
                else g.CurrentCell = null;
            }
            catch (InvalidOperationException) { }
            finally { syncing = was; }
        }

        GridColumn ColumnAt(int index)
        {
            var g = Grid;
            return g != null && index >= 0 && index < g.Columns.Count ? g.Columns[index].Tag as GridColumn : null;
        }

        /// <summary>A cell without an image shows nothing (the grid's own image cell would draw its missing-image cross).</summary>
        static readonly Image NoImage = new Bitmap(1, 1);

        void OnCellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || e.RowIndex >= rows.Count) return;
            object v = GetListValue(rows[e.RowIndex], c);
            var dc = Grid.Columns[e.ColumnIndex];
            if (dc is DataGridViewCheckBoxColumn) e.Value = v is bool ? v : v != null && !(v is DBNull) && Convert.ToBoolean(v);
            else if (dc is DataGridViewImageColumn) e.Value = (v is byte[] b ? Image.FromStream(new System.IO.MemoryStream(b)) : v as Image) ?? NoImage;
            else e.Value = c.DisplayFormat.GetCellText(v, c.ColumnEdit);
        }

        void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            object v = e.Value;
            Type t = ColumnType(c);
            if (v is string s && t != typeof(string) && t != typeof(object))
            {
                if (s.Length == 0) v = null;
                else try { v = TypeDescriptor.GetConverter(t).ConvertFromString(s); } catch (Exception) { return; }
            }
            SetRowCellValue(e.RowIndex, c, v);
        }

        void OnDirtyStateChanged(object sender, EventArgs e)
        {
            var g = Grid;
            if (!g.IsCurrentCellDirty || g.CurrentCell == null) return;
            var c = ColumnAt(g.CurrentCell.ColumnIndex);
            object v = g.CurrentCell.EditedFormattedValue;
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(g.CurrentCell.RowIndex, c, v));
            if (g.CurrentCell is DataGridViewCheckBoxCell) g.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }

        void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || e.RowIndex < 0 || e.RowIndex >= rows.Count) return;
            ApplyAppearance(e.CellStyle, c.AppearanceCell);
            foreach (StyleFormatCondition f in FormatConditions)
                if ((f.ApplyToRow || f.Column == c) && f.Column != null && f.Matches(GetListValue(rows[e.RowIndex], f.Column)))
                    ApplyAppearance(e.CellStyle, f.Appearance);
            if (OptionsSelection.EnableAppearanceFocusedRow && e.RowIndex == focused)
            {
                var a = Appearance.FocusedRow;
                if (a.Options.UseBackColor) e.CellStyle.SelectionBackColor = a.BackColor;
                if (a.Options.UseForeColor) e.CellStyle.SelectionForeColor = a.ForeColor;
            }
        }

        static void ApplyAppearance(DataGridViewCellStyle style, AppearanceObject a)
        {
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty) style.BackColor = a.BackColor;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) style.ForeColor = a.ForeColor;
            if (a.Options.UseFont && !a.IsFontDefault) style.Font = a.Font;
            if (a.Options.UseTextOptions && a.TextOptions.HAlignment != HorzAlignment.Default)
                style.Alignment = a.TextOptions.HAlignment == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight
                    : a.TextOptions.HAlignment == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : DataGridViewContentAlignment.MiddleLeft;
        }

        void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (CustomDrawCell == null || c == null || e.RowIndex < 0 || e.RowIndex >= rows.Count) return;
            var a = new AppearanceObject();
            a.BackColor = e.CellStyle.BackColor; a.ForeColor = e.CellStyle.ForeColor; a.Font = e.CellStyle.Font;
            a.Options.UseBackColor = a.Options.UseForeColor = a.Options.UseFont = false;
            var bounds = e.CellBounds;
            bounds.Y += e.CellStyle.Padding.Top; bounds.Height -= e.CellStyle.Padding.Top;
            var args = new RowCellCustomDrawEventArgs(e.Graphics, bounds, a, e.RowIndex, c, GetListValue(rows[e.RowIndex], c), Convert.ToString(e.FormattedValue));
            CustomDrawCell(this, args);
            if (args.Handled) { e.Handled = true; return; }
            if (a.Options.UseBackColor || a.Options.UseForeColor || a.Options.UseFont)
            {
                ApplyAppearance(e.CellStyle, a);
                if (a.Options.UseBackColor) e.CellStyle.SelectionBackColor = ControlPaint.Dark(a.BackColor, 0.1f);
            }
            if (args.DisplayText != Convert.ToString(e.FormattedValue))
            {
                e.PaintBackground(e.CellBounds, e.State.HasFlag(DataGridViewElementStates.Selected));
                TextRenderer.DrawText(e.Graphics, args.DisplayText, e.CellStyle.Font, bounds, e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.NoPrefix);
                e.Handled = true;
            }
        }

        void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (syncing) return;
            var g = Grid;
            if (g.CurrentCell == null || !userInput)
            {
                // The grid moved its current cell by itself (shown, columns rebuilt): keep the view's focused row.
                if (g.IsHandleCreated && g.CurrentCell?.RowIndex != focused) g.BeginInvoke((MethodInvoker)ShowFocus);
                return;
            }
            int h = g.CurrentCell.RowIndex;
            FocusedColumn = g.CurrentCell == null ? null : ColumnAt(g.CurrentCell.ColumnIndex);
            if (h == focused) return;
            int old = focused;
            focused = h;
            RaiseFocusedRowChanged(old, h);
        }

        void OnCellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= rows.Count) return;
            if (focused != e.RowIndex) FocusedRowHandle = e.RowIndex;
            var c = ColumnAt(e.ColumnIndex);
            var loc = Grid.PointToClient(Control.MousePosition);
            OnRowClicked(new MouseEventArgs(e.Button, e.Clicks, loc.X, loc.Y, e.Delta), e.RowIndex, c, c == null ? null : GetRowCellValue(e.RowIndex, c));
        }

        internal virtual void OnRowClicked(MouseEventArgs e, int rowHandle, GridColumn column, object value) { }

        void OnColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || e.Button != MouseButtons.Left || !OptionsCustomization.AllowSort || c.OptionsColumn.AllowSort == DefaultBoolean.False) return;
            var next = c.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            foreach (GridColumn x in Columns) if (x.GroupIndex < 0) x.SortOrder = ColumnSortOrder.None;
            c.SortOrder = next;
            RefreshData();
        }

        void OnColumnWidthChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (!syncing && e.Column.Tag is GridColumn c) c.Width = e.Column.Width;
        }

        void OnDataError(object sender, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; }
        void OnClick(object sender, EventArgs e) { RaiseClick(e); }
        void OnDoubleClick(object sender, EventArgs e)
        {
            var p = Grid.PointToClient(Control.MousePosition);
            RaiseDoubleClick(new MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0));
        }
        void OnGotFocus(object sender, EventArgs e) { RaiseGotFocus(e); }
        void OnLostFocus(object sender, EventArgs e) { RaiseLostFocus(e); }
        void OnKeyDown(object sender, KeyEventArgs e) { RaiseKeyDown(e); }
    }

    // ---------------- event arguments and handlers ----------------
    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; private set; }
        public int FocusedRowHandle { get; private set; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public class CustomColumnDataEventArgs : EventArgs
    {
        public CustomColumnDataEventArgs(GridColumn column, int listSourceRowIndex, object row, object value, bool isGetAction)
        { Column = column; ListSourceRowIndex = listSourceRowIndex; Row = row; Value = value; IsGetData = isGetAction; }
        public GridColumn Column { get; private set; }
        public int ListSourceRowIndex { get; private set; }
        public object Row { get; private set; }
        public object Value { get; set; }
        public bool IsGetData { get; private set; }
        public bool IsSetData { get { return !IsGetData; } }
    }
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public object Value { get; private set; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class CustomDrawEventArgs : EventArgs
    {
        public CustomDrawEventArgs(Graphics graphics, Rectangle bounds, AppearanceObject appearance) { Graphics = graphics; Bounds = bounds; Appearance = appearance; }
        public Graphics Graphics { get; private set; }
        public Rectangle Bounds { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public bool Handled { get; set; }
        /// <summary>
        /// Draws nothing in this stub. In DevExpress it paints the element's default look at once,
        /// so a handler can draw over it.
        /// </summary>
        public void DefaultDraw() { }
    }

    public class RowCellCustomDrawEventArgs : CustomDrawEventArgs
    {
        public RowCellCustomDrawEventArgs(Graphics graphics, Rectangle bounds, AppearanceObject appearance, int rowHandle, GridColumn column, object cellValue, string displayText)
            : base(graphics, bounds, appearance) { RowHandle = rowHandle; Column = column; CellValue = cellValue; DisplayText = displayText; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public object CellValue { get; private set; }
        public string DisplayText { get; set; }
    }
    public delegate void RowCellCustomDrawEventHandler(object sender, RowCellCustomDrawEventArgs e);

    public class RowObjectCustomDrawEventArgs : CustomDrawEventArgs
    {
        public RowObjectCustomDrawEventArgs(Graphics graphics, Rectangle bounds, AppearanceObject appearance, int rowHandle, object info)
            : base(graphics, bounds, appearance) { RowHandle = rowHandle; Info = info; }
        public int RowHandle { get; private set; }
        public object Info { get; private set; }
    }
    public delegate void RowObjectCustomDrawEventHandler(object sender, RowObjectCustomDrawEventArgs e);
}
