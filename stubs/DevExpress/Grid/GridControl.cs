// Stands in for DevExpress.XtraGrid.GridControl: a control that hosts a DataGridView and lets its
// main view (GridView, BandedGridView, LayoutView, CardView) show the rows of its DataSource.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;
        public const int NewItemRowHandle = int.MinValue + 1;
        public const int AutoFilterRowHandle = int.MinValue + 2;

        internal readonly DataGridView Grid;
        object dataSource;
        string dataMember = "";
        BaseView mainView;
        bool initializing;

        public GridControl()
        {
            Grid = new DataGridView
            {
                Dock = DockStyle.Fill, VirtualMode = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false, RowHeadersVisible = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false, AutoGenerateColumns = false, BackgroundColor = System.Drawing.SystemColors.Window,
                EditMode = DataGridViewEditMode.EditOnEnter
            };
            Controls.Add(Grid);
            ViewCollection = new ViewCollection(this);
            RepositoryItems = new List<RepositoryItem>();
            LevelTree = new GridLevelNode();
            EmbeddedNavigator = new GridControlNavigator();
        }

        [DefaultValue(null), AttributeProvider(typeof(IListSource))]
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                if (dataSource is IBindingList old) old.ListChanged -= OnListChanged;
                dataSource = value;
                if (ListSource is IBindingList bl) { bl.ListChanged -= OnListChanged; bl.ListChanged += OnListChanged; }
                if (mainView != null && !initializing) mainView.DataSourceChanged();
            }
        }

        public string DataMember
        {
            get { return dataMember; }
            set { dataMember = value ?? ""; if (mainView != null && !initializing) mainView.DataSourceChanged(); }
        }

        internal object ListSource
        {
            get { return dataSource == null ? null : DataHelper.GetList(dataSource, dataMember); }
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (mainView != null) mainView.ListChanged();
        }

        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                if (mainView == value) return;
                if (mainView != null) mainView.Detach();
                mainView = value;
                if (value != null)
                {
                    value.GridControl = this;
                    if (!ViewCollection.Contains(value)) ViewCollection.Add(value);
                    if (!initializing) value.Attach();
                }
            }
        }

        public BaseView DefaultView { get { return mainView; } }
        /// <summary>
        /// Setting FocusedView does nothing in this stub and the getter always returns the main
        /// view, unlike DevExpress, where setting it moves focus to the given view, such as a
        /// detail view.
        /// </summary>
        public BaseView FocusedView { get { return mainView; } set { } }
        public ViewCollection ViewCollection { get; private set; }
        public List<RepositoryItem> RepositoryItems { get; private set; }
        public GridLevelNode LevelTree { get; private set; }
        public GridControlNavigator EmbeddedNavigator { get; private set; }
        public bool UseEmbeddedNavigator { get; set; }
        public DefaultBoolean AllowRestoreSelectionAndFocusedRow { get; set; }
        public bool ShowOnlyPredefinedDetails { get; set; }

        public void BeginInit() { initializing = true; }
        public void EndInit()
        {
            initializing = false;
            if (mainView == null) return;
            mainView.Attach();
            if (dataSource != null) mainView.DataSourceChanged();
        }

        /// <summary>
        /// BeginUpdate does nothing in this stub, unlike DevExpress, where it stops the grid from
        /// repainting until the matching EndUpdate; here EndUpdate only reloads the main view's
        /// rows.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { RefreshDataSource(); }
        public void RefreshDataSource() { if (mainView != null) mainView.RefreshData(); }

        /// <summary>The grid finishes its initialization (its view loads the data source's rows and focuses a row)
        /// when it is displayed for the first time, after its form's Load: once its window exists, on the next message.
        /// ForceInitialize does it at once, and does nothing before the form's Load (while the grid has no window).</summary>
        internal bool IsLoaded { get; private set; }

        public void ForceInitialize()
        {
            if (IsHandleCreated) FinishInitialization();
            if (mainView != null) mainView.Attach();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (!IsLoaded) BeginInvoke((MethodInvoker)(() => { if (!IsDisposed) FinishInitialization(); }));
        }

        void FinishInitialization()
        {
            if (IsLoaded) return;
            IsLoaded = true;
            if (mainView != null && !initializing) mainView.GridLoaded();
        }
    }

    /// <summary>Reads a data source (list, list source, data set member) as a list and its item properties.</summary>
    internal static class DataHelper
    {
        public static IList GetList(object dataSource, string dataMember)
        {
            object ds = dataSource;
            if (ds is DataSet set && !string.IsNullOrEmpty(dataMember) && set.Tables.Contains(dataMember)) ds = set.Tables[dataMember];
            if (ds is IListSource ls) ds = ls.GetList();
            if (ds is IList list) return list;
            if (ds is IEnumerable e) return e.Cast<object>().ToList();
            return null;
        }

        public static PropertyDescriptorCollection GetProperties(IList list)
        {
            if (list == null) return null;
            if (list is ITypedList tl) return tl.GetItemProperties(null);
            var t = list.GetType();
            var indexer = t.GetProperties().FirstOrDefault(p => p.Name == "Item" && p.GetIndexParameters().Length == 1 && p.GetIndexParameters()[0].ParameterType == typeof(int));
            if (indexer != null && indexer.PropertyType != typeof(object)) return TypeDescriptor.GetProperties(indexer.PropertyType);
            return list.Count > 0 && list[0] != null ? TypeDescriptor.GetProperties(list[0]) : new PropertyDescriptorCollection(null);
        }
    }

    /// <summary>The views a grid owns; the first one added becomes its main view.</summary>
    public class ViewCollection : List<BaseView>
    {
        readonly GridControl grid;
        internal ViewCollection(GridControl grid) { this.grid = grid; }
        public new void Add(BaseView view)
        {
            base.Add(view);
            view.GridControl = grid;
            if (grid.MainView == null) grid.MainView = view;
        }
        public new void AddRange(IEnumerable<BaseView> views) { foreach (var v in views) Add(v); }
    }

    /// <summary>Level tree of master-detail relations; kept as set.</summary>
    public class GridLevelNode
    {
        public GridLevelNode() { Nodes = new GridLevelNodeCollection(); }
        public string RelationName { get; set; }
        public BaseView LevelTemplate { get; set; }
        public GridLevelNodeCollection Nodes { get; private set; }
    }

    public class GridLevelNodeCollection : List<GridLevelNode> { }

    /// <summary>The grid's record navigator; holds the settings the designer sets.</summary>
    public class GridControlNavigator
    {
        public ContextMenuStrip ContextMenuStrip { get; set; }
        public Padding Margin { get; set; }
        public bool Visible { get; set; }
    }
}
