// Stands in for DevExpress.XtraTreeList: TreeList shown as a Windows Forms TreeView. Nodes come from
// AppendNode (values per column, or a node made by the caller with its own id) or from a bound DataSource
// through KeyFieldName and ParentFieldName; the tree reports and sets its focused node, expands, checks
// and raises FocusedNodeChanged, GetStateImage and ColumnWidthChanged.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }

    /// <summary>
    /// Of the option classes here, the stub reads only OptionsSelection.SelectNodesOnRightClick.
    /// Every other option, such as ShowCheckBoxes, ShowColumns, ReadOnly or MultiSelect, is stored
    /// and has no effect, whereas DevExpress applies them to the tree's look and behavior.
    /// </summary>
    public class TreeListOptionsView
    {
        public bool ShowColumns { get; set; } = true;
        public bool ShowHorzLines { get; set; } = true;
        public bool ShowVertLines { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowPreview { get; set; }
        public bool ShowIndentAsRowStyle { get; set; }
        public bool ShowCheckBoxes { get; set; }
        public bool ShowRoot { get; set; } = true;
        public bool ShowButtons { get; set; } = true;
        public bool AutoCalcPreviewLineCount { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public bool AutoWidth { get; set; } = true;
        public DrawFocusRectStyle FocusRectStyle { get; set; }
    }

    public class TreeListOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool PopulateServiceColumns { get; set; }
        public bool ResizeNodes { get; set; } = true;
        public bool AllowRecursiveNodeChecking { get; set; }
        public bool EnableFiltering { get; set; }
    }

    public class TreeListOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool ShowExpandCollapseItems { get; set; } = true;
    }

    public class TreeListOptionsPrint
    {
        public bool PrintHorzLines { get; set; } = true;
        public bool PrintVertLines { get; set; } = true;
        public bool PrintTree { get; set; } = true;
    }

    public class TreeListOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool MultiSelect { get; set; }
        public bool SelectNodesOnRightClick { get; set; }
    }

    public class TreeListOptionsFilter
    {
        public bool ShowAllValuesInFilterPopup { get; set; }
        public bool AllowFilterEditor { get; set; } = true;
    }

    public class TreeListAppearances : XtraGrid.Views.Base.ViewAppearances { }

    public class TreeList : UserControl, ISupportInitialize
    {
        internal readonly TreeView View;
        readonly Dictionary<int, TreeListNode> byId = new Dictionary<int, TreeListNode>();
        int nextId, unboundLoad;
        TreeListNode focused;
        object dataSource;
        bool syncing;

        public TreeList()
        {
            View = new TreeView { Dock = DockStyle.Fill, HideSelection = false, FullRowSelect = true };
            Controls.Add(View);
            Nodes = new TreeListNodes(this, null);
            Columns = new TreeListColumnCollection(this);
            FormatConditions = new StyleFormatConditions.StyleFormatConditionCollection();
            View.AfterSelect += (s, e) => { if (!syncing) SetFocused(e.Node == null ? null : (TreeListNode)e.Node.Tag); };
            View.AfterCheck += (s, e) => { if (!syncing && e.Node.Tag is TreeListNode n) { n.checkedValue = e.Node.Checked; AfterCheckNode?.Invoke(this, new NodeEventArgs(n)); } };
            View.AfterExpand += (s, e) => { if (e.Node.Tag is TreeListNode n) n.expanded = true; };
            View.AfterCollapse += (s, e) => { if (e.Node.Tag is TreeListNode n) n.expanded = false; };
            View.NodeMouseClick += (s, e) => { if (e.Button == MouseButtons.Right && OptionsSelection.SelectNodesOnRightClick) View.SelectedNode = e.Node; };
            View.DoubleClick += (s, e) => OnDoubleClick(e);
            View.Click += (s, e) => OnClick(e);
            View.GotFocus += (s, e) => OnGotFocus(e);
            View.MouseDown += (s, e) => OnMouseDown(e);
            View.MouseUp += (s, e) => OnMouseUp(e);
        }

        public TreeListNodes Nodes { get; private set; }
        public TreeListColumnCollection Columns { get; private set; }
        public StyleFormatConditions.StyleFormatConditionCollection FormatConditions { get; private set; }
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsMenu OptionsMenu { get; } = new TreeListOptionsMenu();
        public TreeListOptionsPrint OptionsPrint { get; } = new TreeListOptionsPrint();
        public TreeListOptionsSelection OptionsSelection { get; } = new TreeListOptionsSelection();
        public TreeListOptionsFilter OptionsFilter { get; } = new TreeListOptionsFilter();
        public TreeListAppearances Appearance { get; } = new TreeListAppearances();
        public bool ActiveFilterEnabled { get; set; } = true;
        public Rectangle CustomizationFormBounds { get; set; }
        public int FixedLineWidth { get; set; }
        public int TreeLevelWidth { get; set; }
        public int MinWidth { get; set; }
        public string ImageIndexFieldName { get; set; }
        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        public object RootValue { get; set; }
        public string DataMember { get; set; }

        /// <summary>
        /// StateImageList becomes the TreeView's node image list, and SelectImageList is only
        /// stored. In DevExpress, the two are separate lists, with select images shown beside state
        /// images.
        /// </summary>
        public object StateImageList
        {
            get { return View.ImageList; }
            set { View.ImageList = value as ImageList ?? (value as ImageCollection)?.ImageList; }
        }
        public object SelectImageList { get; set; }

        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event GetStateImageEventHandler GetStateImage;
        public event ColumnChangedEventHandler ColumnWidthChanged;
        public event NodeEventHandler AfterCheckNode;

        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() { View.BeginUpdate(); }
        public void EndUpdate() { View.EndUpdate(); }
        public void BeginUnboundLoad() { unboundLoad++; View.BeginUpdate(); }
        public void EndUnboundLoad()
        {
            if (unboundLoad > 0) { unboundLoad--; View.EndUpdate(); }
            if (unboundLoad == 0 && focused == null && Nodes.Count > 0) FocusedNode = Nodes[0];
        }

        // ---------------- nodes ----------------
        internal int NewId() { return nextId; }

        internal void Register(TreeListNode node)
        {
            byId[node.Id] = node;
            if (node.Id >= nextId) nextId = node.Id + 1;
        }

        /// <summary>Adds a node under a parent (or at the root): nodeData is the values per column, a data row, or a node made by the caller.</summary>
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            TreeListNodes owner = parentNode == null ? Nodes : parentNode.Nodes;
            TreeListNode node = nodeData as TreeListNode ?? new TreeListNode(nextId, owner);
            if (!(nodeData is TreeListNode)) node.SetData(nodeData);
            owner.Attach(node);
            return node;
        }
        public TreeListNode AppendNode(object nodeData, int parentNodeId) { return AppendNode(nodeData, parentNodeId < 0 ? null : FindNodeByID(parentNodeId)); }
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode, object tag) { var n = AppendNode(nodeData, parentNode); n.Tag = tag; return n; }

        public void DeleteNode(TreeListNode node) { if (node != null) node.owner.Remove(node); }
        public void ClearNodes() { Nodes.Clear(); }

        public TreeListNode FindNodeByID(int nodeID) { TreeListNode n; return byId.TryGetValue(nodeID, out n) && n.owner != null ? n : null; }

        public TreeListNode FindNodeByFieldValue(string fieldName, object cellValue)
        {
            foreach (var n in AllNodes()) if (Equals(n.GetValue(fieldName), cellValue) || (cellValue != null && Convert.ToString(n.GetValue(fieldName)) == cellValue.ToString() && n.GetValue(fieldName) != null)) return n;
            return null;
        }
        public TreeListNode FindNodeByKeyID(object keyID) { return FindNodeByFieldValue(KeyFieldName, keyID); }

        internal IEnumerable<TreeListNode> AllNodes()
        {
            var stack = new Stack<TreeListNode>(Nodes.Reverse());
            while (stack.Count > 0)
            {
                var n = stack.Pop();
                yield return n;
                for (int i = n.Nodes.Count - 1; i >= 0; i--) stack.Push(n.Nodes[i]);
            }
        }

        public int AllNodesCount { get { return AllNodes().Count(); } }

        internal void Forget(TreeListNode node)
        {
            foreach (var n in new[] { node }.Concat(node.Nodes.SelectMany(c => Flatten(c)))) byId.Remove(n.Id);
            if (focused != null && (focused == node || focused.HasAsParent(node))) SetFocused(null);
        }

        static IEnumerable<TreeListNode> Flatten(TreeListNode n) { return new[] { n }.Concat(n.Nodes.SelectMany(Flatten)); }

        public TreeListNode FocusedNode
        {
            get { return focused; }
            set
            {
                syncing = true;
                try { View.SelectedNode = value == null ? null : value.TreeNode; }
                finally { syncing = false; }
                SetFocused(value);
            }
        }

        void SetFocused(TreeListNode node)
        {
            if (node == focused) return;
            var old = focused;
            focused = node;
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, node));
        }

        public void SetFocusedNode(TreeListNode node) { FocusedNode = node; }
        public void ExpandAll() { View.ExpandAll(); foreach (var n in AllNodes()) n.expanded = true; }
        public void CollapseAll() { View.CollapseAll(); foreach (var n in AllNodes()) n.expanded = false; }
        public void RefreshDataSource() { if (dataSource != null) LoadData(); }
        public void RefreshNode(TreeListNode node) { if (node != null) node.UpdateText(); }
        public void CheckAll() { foreach (var n in AllNodes()) n.Checked = true; }
        public void UncheckAll() { foreach (var n in AllNodes()) n.Checked = false; }

        /// <summary>
        /// Columns are not drawn as cells here, unlike DevExpress. A node shows one text made of
        /// its visible columns' formatted values in VisibleIndex order, joined by three spaces and
        /// skipping empty ones. For example, values "A", "" and "C" give "A   C". With no columns
        /// at all, it shows the value at index 0.
        /// </summary>
        internal string NodeText(TreeListNode node)
        {
            var shown = Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ToList();
            if (shown.Count == 0 && Columns.Count == 0) return Convert.ToString(node.GetValue(0));
            return string.Join("   ", shown.Select(c => c.Format.GetCellText(node.GetValue(c), c.ColumnEdit)).Where(s => s.Length > 0));
        }

        /// <summary>
        /// State images appear only while a GetStateImage handler is attached; with none,
        /// StateImageIndex is never shown. DevExpress shows a node's state image from
        /// StateImageIndex alone.
        /// </summary>
        internal void ApplyState(TreeListNode node)
        {
            if (GetStateImage == null) return;
            var e = new GetStateImageEventArgs(node) { NodeImageIndex = node.StateImageIndex };
            GetStateImage(this, e);
            node.TreeNode.ImageIndex = node.TreeNode.SelectedImageIndex = e.NodeImageIndex;
        }

        /// <summary>
        /// All matching conditions apply to the whole node, later ones over earlier ones, and
        /// ApplyToRow is ignored because a node is one text. DevExpress applies a condition only to
        /// its column's cell unless ApplyToRow is set.
        /// </summary>
        internal void ApplyStyle(TreeListNode node)
        {
            foreach (StyleFormatConditions.StyleFormatCondition f in FormatConditions)
                if (f.Column != null && f.Matches(node.GetValue(f.Column)))
                {
                    if (f.Appearance.Options.UseFont && !f.Appearance.IsFontDefault) node.TreeNode.NodeFont = f.Appearance.Font;
                    if (f.Appearance.Options.UseForeColor) node.TreeNode.ForeColor = f.Appearance.ForeColor;
                    if (f.Appearance.Options.UseBackColor) node.TreeNode.BackColor = f.Appearance.BackColor;
                }
        }

        internal void RaiseColumnWidthChanged(TreeListColumn column) { ColumnWidthChanged?.Invoke(this, new ColumnChangedEventArgs(column)); }

        // ---------------- bound data ----------------
        public object DataSource
        {
            get { return dataSource; }
            set { dataSource = value; LoadData(); }
        }

        void LoadData()
        {
            BeginUnboundLoad();
            Nodes.Clear();
            nextId = 0;
            var list = dataSource == null ? null : XtraGrid.DataHelper.GetList(dataSource, DataMember ?? "");
            if (list != null)
            {
                var props = XtraGrid.DataHelper.GetProperties(list);
                // Key and parent fields never get columns here, whatever PopulateServiceColumns
                // says. In DevExpress, that option adds columns for them.
                if (Columns.Count == 0)
                    foreach (PropertyDescriptor p in props)
                        if (p.Name != KeyFieldName && p.Name != ParentFieldName) Columns.AddVisible(p.Name);
                PropertyDescriptor key = props.Find(KeyFieldName, true), parent = props.Find(ParentFieldName, true);
                var made = new Dictionary<object, TreeListNode>();
                var pending = new List<KeyValuePair<object, object>>();
                foreach (object row in list)
                {
                    object k = key == null ? null : key.GetValue(row);
                    object p = parent == null ? null : parent.GetValue(row);
                    pending.Add(new KeyValuePair<object, object>(row, p));
                    if (k != null && !(k is DBNull) && !made.ContainsKey(k)) made[k] = null;
                }
                // Place each row under its parent once the parent is in the tree; rows whose parent is absent go to the root.
                bool progress = true;
                while (pending.Count > 0 && progress)
                {
                    progress = false;
                    foreach (var item in pending.ToList())
                    {
                        object p = item.Value;
                        bool isRoot = p == null || p is DBNull || Equals(p, RootValue) || !made.ContainsKey(p);
                        if (!isRoot && made[p] == null) continue;
                        var node = AppendNode(item.Key, isRoot ? null : made[p]);
                        object k = key == null ? null : key.GetValue(item.Key);
                        if (k != null && !(k is DBNull)) made[k] = node;
                        pending.Remove(item);
                        progress = true;
                    }
                }
                foreach (var item in pending) AppendNode(item.Key, null);
            }
            EndUnboundLoad();
        }
    }

    public class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; private set; }
        public TreeListNode Node { get; private set; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);

    public class NodeEventArgs : EventArgs
    {
        public NodeEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; private set; }
    }
    public delegate void NodeEventHandler(object sender, NodeEventArgs e);

    public class GetStateImageEventArgs : NodeEventArgs
    {
        public GetStateImageEventArgs(TreeListNode node) : base(node) { }
        public int NodeImageIndex { get; set; }
    }
    public delegate void GetStateImageEventHandler(object sender, GetStateImageEventArgs e);

    public class ColumnChangedEventArgs : EventArgs
    {
        public ColumnChangedEventArgs(TreeListColumn column) { Column = column; }
        public TreeListColumn Column { get; private set; }
    }
    public delegate void ColumnChangedEventHandler(object sender, ColumnChangedEventArgs e);
}

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNode
    {
        readonly Dictionary<int, object> values = new Dictionary<int, object>();
        object dataRow;
        internal TreeListNodes owner;
        internal bool expanded, checkedValue;
        TreeNode treeNode;

        public TreeListNode(int id, TreeListNodes owner)
        {
            Id = id;
            this.owner = owner;
            Nodes = new TreeListNodes(owner == null ? null : owner.TreeList, this);
            if (TreeList != null) TreeList.Register(this);
        }

        public int Id { get; private set; }
        public TreeListNodes Nodes { get; private set; }
        public TreeListNodes Owner { get { return owner; } }
        public TreeList TreeList { get { return owner == null ? null : owner.TreeList; } }
        public TreeListNode ParentNode { get { return owner == null ? null : owner.ParentNode; } }
        public TreeListNode FirstNode { get { return Nodes.FirstNode; } }
        public TreeListNode LastNode { get { return Nodes.LastNode; } }
        public TreeListNode PrevNode { get { int i = Index; return i > 0 ? owner[i - 1] : null; } }
        public TreeListNode NextNode { get { int i = Index; return i >= 0 && i + 1 < owner.Count ? owner[i + 1] : null; } }
        public int Index { get { return owner == null ? -1 : owner.IndexOf(this); } }
        public int Level { get { return ParentNode == null ? 0 : ParentNode.Level + 1; } }
        public bool HasChildren { get { return Nodes.Count > 0; } }
        public object Tag { get; set; }
        /// <summary>
        /// ImageIndex and SelectImageIndex are stored but never shown in this stub; only
        /// StateImageIndex reaches the view, through GetStateImage. DevExpress uses them to pick
        /// images from SelectImageList.
        /// </summary>
        public int ImageIndex { get; set; } = -1;
        public int SelectImageIndex { get; set; } = -1;
        public int StateImageIndex { get; set; } = -1;
        /// <summary>
        /// Visible is only stored: a node with Visible false still shows in the tree, unlike
        /// DevExpress, which hides it.
        /// </summary>
        public bool Visible { get; set; } = true;
        public bool Focused { get { return TreeList != null && TreeList.FocusedNode == this; } }
        /// <summary>
        /// Selection is the focus here. Setting Selected to true focuses the node and setting it to
        /// false does nothing, so at most one node is selected, unlike DevExpress with MultiSelect.
        /// </summary>
        public bool Selected { get { return Focused; } set { if (value && TreeList != null) TreeList.FocusedNode = this; } }

        public bool Expanded
        {
            get { return expanded; }
            set { expanded = value; if (treeNode != null) { if (value) treeNode.Expand(); else treeNode.Collapse(); } }
        }

        public bool Checked
        {
            get { return checkedValue; }
            set { checkedValue = value; if (treeNode != null) treeNode.Checked = value; }
        }
        /// <summary>
        /// Only two states exist here, and Indeterminate is read back as Checked. DevExpress keeps
        /// an indeterminate state.
        /// </summary>
        public CheckState CheckState { get { return Checked ? CheckState.Checked : CheckState.Unchecked; } set { Checked = value != CheckState.Unchecked; } }

        public void ExpandAll() { Expanded = true; foreach (var n in Nodes) n.ExpandAll(); }
        public void CollapseAll() { Expanded = false; foreach (var n in Nodes) n.CollapseAll(); }
        public bool HasAsParent(TreeListNode node) { for (var p = ParentNode; p != null; p = p.ParentNode) if (p == node) return true; return false; }

        public object this[object columnID] { get { return GetValue(columnID); } set { SetValue(columnID, value); } }

        int ColumnIndex(object columnID)
        {
            if (columnID is TreeListColumn c) return c.AbsoluteIndex;
            if (columnID is string s)
            {
                var col = TreeList == null ? null : TreeList.Columns.ColumnByFieldName(s) ?? TreeList.Columns.ColumnByName(s);
                return col == null ? -1 : col.AbsoluteIndex;
            }
            return Convert.ToInt32(columnID);
        }

        public object GetValue(object columnID)
        {
            int i = ColumnIndex(columnID);
            object v;
            if (i >= 0 && values.TryGetValue(i, out v)) return v;
            string field = columnID is TreeListColumn c ? c.FieldName : columnID as string;
            if (field == null && i >= 0 && TreeList != null && i < TreeList.Columns.Count) field = TreeList.Columns[i].FieldName;
            if (dataRow != null && !string.IsNullOrEmpty(field))
            {
                var p = TypeDescriptor.GetProperties(dataRow).Find(field, true);
                if (p != null) return p.GetValue(dataRow);
            }
            return null;
        }

        public void SetValue(object columnID, object value)
        {
            int i = ColumnIndex(columnID);
            if (i < 0) return;
            values[i] = value;
            UpdateText();
        }

        /// <summary>
        /// The display text is the raw value through Convert.ToString, with no column format or
        /// editor applied, unlike DevExpress. A null value gives an empty string.
        /// </summary>
        public string GetDisplayText(object columnID) { return Convert.ToString(GetValue(columnID)); }

        internal void SetData(object nodeData)
        {
            if (nodeData is object[] arr) { for (int i = 0; i < arr.Length; i++) values[i] = arr[i]; }
            else if (nodeData is IList list && !(nodeData is string)) { for (int i = 0; i < list.Count; i++) values[i] = list[i]; }
            else dataRow = nodeData;
        }

        internal TreeNode TreeNode
        {
            get
            {
                if (treeNode == null) { treeNode = new TreeNode { Tag = this }; UpdateText(); }
                return treeNode;
            }
        }

        internal void UpdateText()
        {
            if (treeNode == null || TreeList == null) return;
            treeNode.Text = TreeList.NodeText(this);
            treeNode.Checked = checkedValue;
            TreeList.ApplyState(this);
            TreeList.ApplyStyle(this);
        }

        internal void Attached(TreeListNodes owner)
        {
            this.owner = owner;
            Nodes.TreeList = owner.TreeList;
            if (TreeList != null) TreeList.Register(this);
            foreach (var n in Nodes) n.Attached(Nodes);
        }
    }

    public class TreeListNodes : IEnumerable<TreeListNode>
    {
        readonly List<TreeListNode> list = new List<TreeListNode>();

        internal TreeListNodes(TreeList treeList, TreeListNode parentNode) { TreeList = treeList; ParentNode = parentNode; }

        public TreeList TreeList { get; internal set; }
        public TreeListNode ParentNode { get; private set; }
        public int Count { get { return list.Count; } }
        public TreeListNode this[int index] { get { return list[index]; } }
        public TreeListNode FirstNode { get { return list.Count == 0 ? null : list[0]; } }
        public TreeListNode LastNode { get { return list.Count == 0 ? null : list[list.Count - 1]; } }
        public int IndexOf(TreeListNode node) { return list.IndexOf(node); }
        public IEnumerator<TreeListNode> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }

        public TreeListNode Add(object nodeData) { return TreeList.AppendNode(nodeData, ParentNode); }

        TreeNodeCollection ViewNodes
        {
            get { return ParentNode == null ? (TreeList == null ? null : TreeList.View.Nodes) : ParentNode.TreeNode.Nodes; }
        }

        internal void Attach(TreeListNode node)
        {
            if (node.owner != null && node.owner != this) node.owner.list.Remove(node);
            if (!list.Contains(node)) list.Add(node);
            node.Attached(this);
            var vn = ViewNodes;
            if (vn != null && node.TreeNode.TreeView == null) vn.Add(node.TreeNode);
            node.UpdateText();
            if (node.Expanded) node.TreeNode.Expand();
        }

        public void Remove(TreeListNode node)
        {
            if (!list.Remove(node)) return;
            if (TreeList != null) TreeList.Forget(node);
            node.TreeNode.Remove();
            node.owner = null;
        }

        public void Clear()
        {
            foreach (var n in list.ToList()) Remove(n);
        }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public enum FixedStyle { None, Left, Right }

    public class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ReadOnly { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
    }

    public class TreeListColumn : Component
    {
        bool visible;
        int visibleIndex = -1, width = 75;

        public TreeList TreeList { get; internal set; }
        public string Name { get; set; }
        public string FieldName { get; set; } = "";
        public string Caption { get; set; } = "";
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public FixedStyle Fixed { get; set; }
        public Data.UnboundColumnType UnboundType { get; set; }
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public FormatInfo Format { get; } = new FormatInfo();
        public DevExpress.XtraEditors.Repository.RepositoryItem ColumnEdit { get; set; }
        public object Tag { get; set; }
        public int AbsoluteIndex { get { return TreeList == null ? -1 : TreeList.Columns.IndexOf(this); } }

        public int Width
        {
            get { return width; }
            set { width = value; if (TreeList != null) TreeList.RaiseColumnWidthChanged(this); }
        }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (!value) visibleIndex = -1;
                else if (visibleIndex < 0) visibleIndex = TreeList == null ? 0 : TreeList.Columns.Where(c => c != this).Select(c => c.VisibleIndex).DefaultIfEmpty(-1).Max() + 1;
            }
        }

        public int VisibleIndex
        {
            get { return visibleIndex; }
            set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; }
        }

        public string GetCaption() { return string.IsNullOrEmpty(Caption) ? FieldName : Caption; }
    }

    public class TreeListColumnCollection : Collection<TreeListColumn>
    {
        readonly TreeList treeList;
        internal TreeListColumnCollection(TreeList treeList) { this.treeList = treeList; }
        public TreeListColumn this[string fieldName] { get { return ColumnByFieldName(fieldName); } }
        public TreeListColumn ColumnByFieldName(string fieldName) { return this.FirstOrDefault(c => c.FieldName == fieldName); }
        public TreeListColumn ColumnByName(string name) { return this.FirstOrDefault(c => c.Name == name); }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) Add(c); }
        public TreeListColumn AddField(string fieldName) { var c = new TreeListColumn { FieldName = fieldName, Name = "col" + fieldName }; Add(c); return c; }
        public TreeListColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        protected override void InsertItem(int index, TreeListColumn item) { base.InsertItem(index, item); item.TreeList = treeList; }
    }
}

namespace DevExpress.XtraTreeList.Data
{
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
}

namespace DevExpress.XtraTreeList.StyleFormatConditions
{
    /// <summary>Gives a node an appearance when a column's value meets a condition.</summary>
    public class StyleFormatCondition
    {
        readonly XtraGrid.StyleFormatCondition test = new XtraGrid.StyleFormatCondition();
        public AppearanceObject Appearance { get { return test.Appearance; } }
        public bool ApplyToRow { get; set; }
        public TreeListColumn Column { get; set; }
        public XtraGrid.FormatConditionEnum Condition { get { return test.Condition; } set { test.Condition = value; } }
        public object Value1 { get { return test.Value1; } set { test.Value1 = value; } }
        public object Value2 { get { return test.Value2; } set { test.Value2 = value; } }
        public string Expression { get { return test.Expression; } set { test.Expression = value; } }
        public bool Matches(object value) { return test.Matches(value); }
    }

    public class StyleFormatConditionCollection : List<StyleFormatCondition>
    {
        public void AddRange(StyleFormatCondition[] conditions) { base.AddRange(conditions); }
    }
}
