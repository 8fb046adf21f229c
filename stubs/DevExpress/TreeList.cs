// Stand-in for DevExpress (commercial, not served): XtraTreeList.
// Written from the callers in this repository. TreeList builds its nodes from the DataSource's rows
// (KeyFieldName / ParentFieldName), shows them in a WinForms TreeView (node text = visible columns),
// and answers focused node, cell values, data rows, filters and layout files.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNodes : List<TreeListNode> { }
    /// <summary>One row of the tree; Id is the row's index in the data source.</summary>
    public class TreeListNode
    {
        internal TreeListNode(TreeList tree, int id, object row) { TreeList = tree; Id = id; Row = row; }
        internal readonly object Row;
        internal TreeNode View;
        public TreeList TreeList { get; }
        public int Id { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNodes Nodes { get; } = new TreeListNodes();
        public int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public bool HasChildren => Nodes.Count > 0;
        public bool Expanded { get => View?.IsExpanded ?? false; set { if (View == null) return; if (value) View.Expand(); else View.Collapse(); } }
        public bool Checked { get; set; }
        public bool Selected { get => TreeList.Selection.Contains(this); set { if (value) TreeList.Selection.Add(this); else TreeList.Selection.Remove(this); } }
        public object Tag { get; set; }
        public object GetValue(string fieldName) => TreeList.GetRowCellValue(this, fieldName);
        public object GetValue(TreeListColumn column) => TreeList.GetRowCellValue(this, column);
        public void SetValue(string fieldName, object value) => TreeList.SetRowCellValue(this, fieldName, value);
        public string GetDisplayText(string fieldName) => Convert.ToString(GetValue(fieldName));
        public void ExpandAll() { View?.ExpandAll(); }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public enum FixedStyle { None, Left, Right }
    public class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowSort { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
    }
    public class TreeListColumn : Component
    {
        internal TreeListColumnCollection Owner;
        public string Name { get; set; } = "";
        public string FieldName { get; set; } = "";
        string _caption;
        public string Caption { get => _caption ?? FieldName; set { _caption = value; Owner?.Tree?.RefreshNodes(); } }
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; }
        public FixedStyle Fixed { get; set; }
        public RepositoryItem ColumnEdit { get; set; }
        public FormatInfo Format { get; } = new FormatInfo();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();
        public TreeListColumnFilterInfo FilterInfo { get; set; } = new TreeListColumnFilterInfo("");
        public DevExpress.Data.ColumnSortOrder SortOrder { get; set; }
        public int SortIndex { get; set; } = -1;
        public object Tag { get; set; }
        public int AbsoluteIndex => Owner?.IndexOf(this) ?? -1;
        public bool Visible { get => VisibleIndex >= 0; set { if (value != Visible) VisibleIndex = value ? int.MaxValue : -1; } }
        public int VisibleIndex
        {
            get => Owner == null ? -1 : Owner.VisibleList.IndexOf(this);
            set
            {
                if (Owner == null) return;
                Owner.VisibleList.Remove(this);
                if (value >= 0) Owner.VisibleList.Insert(Math.Min(value, Owner.VisibleList.Count), this);
                Owner.Tree?.RefreshNodes();
            }
        }
        /// <summary>
        /// Does nothing in this stub. In DevExpress, BestFit resizes the column so its header and
        /// cell contents fit.
        /// </summary>
        public void BestFit() { }
        public override string ToString() => Caption;
    }
    public class TreeListColumnCollection : Collection<TreeListColumn>
    {
        internal readonly List<TreeListColumn> VisibleList = new List<TreeListColumn>();
        internal TreeList Tree;
        public TreeListColumn this[string fieldName] =>
            this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? this.FirstOrDefault(c => string.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase));
        public TreeListColumn ColumnByFieldName(string fieldName) => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) Add(c); }
        public TreeListColumn AddField(string fieldName) { var c = new TreeListColumn { FieldName = fieldName, Name = "col" + fieldName }; Add(c); VisibleList.Remove(c); return c; }
        public TreeListColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        public TreeListColumn AddVisible(string fieldName, string caption) { var c = AddVisible(fieldName); c.Caption = caption; return c; }
        protected override void InsertItem(int index, TreeListColumn item) { item.Owner = this; base.InsertItem(index, item); if (!VisibleList.Contains(item)) VisibleList.Add(item); Tree?.RefreshNodes(); }
        protected override void RemoveItem(int index) { VisibleList.Remove(this[index]); base.RemoveItem(index); Tree?.RefreshNodes(); }
        protected override void ClearItems() { VisibleList.Clear(); base.ClearItems(); Tree?.RefreshNodes(); }
    }
}

namespace DevExpress.XtraTreeList.Menu
{
    public enum TreeListMenuType { User, Column, Node, RowFooter, Summary, AutoFilter }
    public class TreeListMenu : DevExpress.Utils.Menu.DXPopupMenu
    {
        public TreeListMenu(TreeList treeList) { TreeList = treeList; }
        public TreeList TreeList { get; }
    }
}

namespace DevExpress.XtraTreeList
{
    using DevExpress.XtraTreeList.Menu;
    public enum TreeListMultiSelectMode { RowSelect, CellSelect }
    public enum HitInfoType { None, Empty, Cell, Column, RowIndicator, Button, Row, FilterPanel }

    public class TreeListColumnFilterInfo
    {
        public TreeListColumnFilterInfo(string filterString) : this(filterString, "") { }
        public TreeListColumnFilterInfo(string filterString, string displayText) { FilterString = filterString ?? ""; DisplayText = displayText; }
        public string FilterString { get; }
        public string DisplayText { get; }
    }
    public class TreeListFilter
    {
        readonly TreeList _tree;
        internal TreeListFilter(TreeList tree) { _tree = tree; }
        public void Add(TreeListColumn column, TreeListColumnFilterInfo info) { if (column != null) { column.FilterInfo = info ?? new TreeListColumnFilterInfo(""); _tree.RefreshNodes(); } }
        public void Clear() { foreach (var c in _tree.Columns) c.FilterInfo = new TreeListColumnFilterInfo(""); _tree.RefreshNodes(); }
        public int Count => _tree.Columns.Count(c => c.FilterInfo.FilterString.Length > 0);
        internal string Expression => string.Join(" AND ", _tree.Columns.Where(c => c.FilterInfo.FilterString.Length > 0).Select(c => "(" + c.FilterInfo.FilterString + ")"));
    }
    public class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; }
        public TreeListNode Node { get; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);
    public class GetCustomNodeCellStyleEventArgs : EventArgs
    {
        public GetCustomNodeCellStyleEventArgs(TreeListNode node, TreeListColumn column, AppearanceObject appearance) { Node = node; Column = column; Appearance = appearance; }
        public TreeListNode Node { get; }
        public TreeListColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void GetCustomNodeCellStyleEventHandler(object sender, GetCustomNodeCellStyleEventArgs e);
    public class TreeListHitInfo
    {
        public HitInfoType HitInfoType { get; set; }
        public TreeListNode Node { get; set; }
        public TreeListColumn Column { get; set; }
    }
    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(TreeListMenuType menuType, TreeListMenu menu, TreeListHitInfo hitInfo, Point point) { MenuType = menuType; Menu = menu; HitInfo = hitInfo; Point = point; }
        public TreeListMenuType MenuType { get; }
        public TreeListMenu Menu { get; set; }
        public TreeListHitInfo HitInfo { get; }
        public Point Point { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>The find box of a tree: a panel named FindControlCore holding FindEdit.</summary>
    public class FindControl : Panel
    {
        public FindControl() { Name = "FindControlCore"; Height = 26; Dock = DockStyle.Top; FindEdit.Dock = DockStyle.Fill; Controls.Add(FindEdit); }
        public DevExpress.XtraEditors.TextEdit FindEdit { get; } = new DevExpress.XtraEditors.TextEdit();
    }

    /// <summary>
    /// This stub reads only AutoPopulateColumns and PopulateServiceColumns from these behavior
    /// options, and reads MultiSelect from the selection options. The other settings are stored but
    /// change nothing. In DevExpress they control editing, filtering and expanding.
    /// </summary>
    public class TreeListOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool PopulateServiceColumns { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
        public bool EnableFiltering { get; set; } = true;
        public bool ExpandNodesOnFiltering { get; set; }
        public bool AllowExpandOnDblClick { get; set; } = true;
        public bool ImmediateEditor { get; set; } = true;
    }
    public class TreeListOptionsSelection
    {
        public bool MultiSelect { get; set; }
        public TreeListMultiSelectMode MultiSelectMode { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool InvertSelection { get; set; }
    }
    public class TreeListOptionsFind
    {
        public bool AlwaysVisible { get; set; }
        public string FindNullPrompt { get; set; }
        public bool ShowCloseButton { get; set; } = true;
        public DefaultBoolean AllowFindPanel { get; set; }
        public DevExpress.XtraEditors.FindMode FindMode { get; set; }
    }
    public class TreeListOptionsView
    {
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowIndicator { get; set; } = true;
        public bool ShowColumns { get; set; } = true;
        public bool ShowHorzLines { get; set; } = true;
        public bool ShowVertLines { get; set; } = true;
        public bool ShowCheckBoxes { get; set; }
        public bool ShowSummaryFooter { get; set; }
        public bool AutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public DefaultBoolean ShowTreeLines { get; set; }
    }
    public class TreeListAppearanceCollection : DevExpress.XtraGrid.Views.Base.GridViewAppearances { }

    public class TreeList : UserControl, ISupportInitialize
    {
        readonly System.Windows.Forms.TreeView _view = new System.Windows.Forms.TreeView { Dock = DockStyle.Fill, HideSelection = false, FullRowSelect = true };
        object _dataSource;
        IList _rows = new object[0];
        readonly List<TreeListNode> _all = new List<TreeListNode>();
        TreeListNode _focused;
        FindControl _find;
        string _findText = "";
        int _update;
        bool _syncing;

        public TreeList()
        {
            Columns = new TreeListColumnCollection { Tree = this };
            ActiveFilter = new TreeListFilter(this);
            Controls.Add(_view);
            _view.AfterSelect += (s, e) => { if (!_syncing) SetFocused(e.Node?.Tag as TreeListNode, false); };
            _view.NodeMouseClick += (s, e) => { if (e.Button == MouseButtons.Right) { _view.SelectedNode = e.Node; ShowMenu(e.Node?.Tag as TreeListNode, e.Location); } };
            _view.KeyDown += (s, e) => OnKeyDown(e);
            _view.DoubleClick += (s, e) => OnDoubleClick(e);
            _view.Click += (s, e) => OnClick(e);
        }

        public TreeListColumnCollection Columns { get; }
        public TreeListFilter ActiveFilter { get; }
        public TreeListNodes Nodes { get; } = new TreeListNodes();
        public List<TreeListNode> Selection { get; } = new List<TreeListNode>();
        public TreeListAppearanceCollection Appearance { get; } = new TreeListAppearanceCollection();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsSelection OptionsSelection { get; } = new TreeListOptionsSelection();
        public TreeListOptionsFind OptionsFind { get; } = new TreeListOptionsFind();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        /// <summary>
        /// This stub never reads RootValue. A row becomes a root when its parent value is empty,
        /// matches no key, or would close a cycle. In DevExpress, RootValue is the parent value
        /// that marks root nodes.
        /// </summary>
        public object RootValue { get; set; }
        public string DataMember { get; set; } = "";
        public int RowHeight { get; set; }
        public int IndicatorWidth { get; set; }
        public TreeListColumn FocusedColumn { get; set; }
        public string ActiveFilterString { get; set; } = "";
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event GetCustomNodeCellStyleEventHandler NodeCellStyle;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event EventHandler SelectionChanged;

        public object DataSource
        {
            get => _dataSource;
            set
            {
                _dataSource = value;
                var list = value == null ? null : ListBindingHelper.GetList(value, DataMember) as IList;
                if (list != null && OptionsBehavior.AutoPopulateColumns && Columns.Count == 0) PopulateColumns(list);
                RefreshNodes();
            }
        }
        public void PopulateColumns() { var list = _dataSource == null ? null : ListBindingHelper.GetList(_dataSource, DataMember) as IList; if (list != null) PopulateColumns(list); }
        void PopulateColumns(IList list)
        {
            _update++;
            try
            {
                Columns.Clear();
                foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(list))
                    if (OptionsBehavior.PopulateServiceColumns || (p.Name != KeyFieldName && p.Name != ParentFieldName))
                        Columns.Add(new TreeListColumn { FieldName = p.Name, Name = "col" + p.Name });
            }
            finally { _update--; }
        }
        public void RefreshDataSource() => RefreshNodes();
        public void BeginUpdate() => _update++;
        public void EndUpdate() { if (_update > 0) _update--; RefreshNodes(); }
        public void BeginInit() => _update++;
        public void EndInit() => EndUpdate();

        /// <summary>Builds the nodes from the rows left by the filters, under their parents.</summary>
        internal void RefreshNodes()
        {
            if (_update > 0) return;
            object focusedRow = _focused?.Row is DataRowView fr ? fr.Row : _focused?.Row;
            var list = _dataSource == null ? null : ListBindingHelper.GetList(_dataSource, DataMember) as IList;
            // The active filter string, column filters and find text narrow the rows only when the
            // source list is a DataView. Any other list is shown unfiltered here, while DevExpress
            // filters every kind of data source.
            if (list is DataView dv)
            {
                var parts = new[] { dv.RowFilter, DevExpress.XtraGrid.Views.Base.ColumnView.ToRowFilter(ActiveFilterString), DevExpress.XtraGrid.Views.Base.ColumnView.ToRowFilter(ActiveFilter.Expression), FindFilter(dv) }.Where(p => !string.IsNullOrWhiteSpace(p)).ToList();
                try { list = new DataView(dv.Table, string.Join(" AND ", parts.Select(p => "(" + p + ")")), dv.Sort, dv.RowStateFilter); } catch (Exception) { }
            }
            _rows = list ?? new object[0];
            _all.Clear(); Nodes.Clear();
            var byKey = new Dictionary<string, TreeListNode>();
            for (int i = 0; i < _rows.Count; i++)
            {
                var n = new TreeListNode(this, i, _rows[i]);
                _all.Add(n);
                var k = Convert.ToString(Field(_rows[i], KeyFieldName));
                if (!string.IsNullOrEmpty(k) && !byKey.ContainsKey(k)) byKey[k] = n;
            }
            foreach (var n in _all)
            {
                var p = Convert.ToString(Field(n.Row, ParentFieldName));
                if (!string.IsNullOrEmpty(p) && byKey.TryGetValue(p, out var parent) && parent != n && !IsAncestor(n, parent)) { n.ParentNode = parent; parent.Nodes.Add(n); }
                else Nodes.Add(n);
            }
            _syncing = true;
            try
            {
                _view.BeginUpdate();
                _view.Nodes.Clear();
                foreach (var n in Nodes) _view.Nodes.Add(MakeView(n));
                _view.EndUpdate();
            }
            finally { _syncing = false; }
            var old = _focused;
            _focused = focusedRow == null ? null : _all.FirstOrDefault(n => Equals(n.Row is DataRowView r ? r.Row : n.Row, focusedRow));
            if (_focused == null && _all.Count > 0) _focused = Nodes.FirstOrDefault();
            Selection.RemoveAll(n => !_all.Contains(n));
            SyncView();
            if (old != _focused) FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, _focused));
        }
        static bool IsAncestor(TreeListNode n, TreeListNode of) { for (var p = of.ParentNode; p != null; p = p.ParentNode) if (p == n) return true; return false; }
        string FindFilter(DataView dv)
        {
            if (string.IsNullOrWhiteSpace(_findText)) return "";
            string esc = _findText.Trim().Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]");
            var cols = Columns.VisibleList.Where(c => dv.Table.Columns.Contains(c.FieldName)).ToList();
            return cols.Count == 0 ? "" : string.Join(" OR ", cols.Select(c => "Convert([" + c.FieldName + "], 'System.String') LIKE '%" + esc + "%'"));
        }
        TreeNode MakeView(TreeListNode n)
        {
            var text = string.Join("  |  ", Columns.VisibleList.Select(c => Convert.ToString(GetRowCellValue(n, c))));
            var tn = new TreeNode(text) { Tag = n };
            // In this stub, NodeCellStyle is raised once per node, while the view is being built,
            // and only for the first visible column. Only its back and fore colors are used, for
            // the whole node. DevExpress raises it for each cell as the cell is painted.
            if (NodeCellStyle != null && Columns.VisibleList.Count > 0)
            {
                var ap = new AppearanceObject();
                NodeCellStyle(this, new GetCustomNodeCellStyleEventArgs(n, Columns.VisibleList[0], ap));
                if (!ap.BackColor.IsEmpty) tn.BackColor = ap.BackColor;
                if (!ap.ForeColor.IsEmpty) tn.ForeColor = ap.ForeColor;
            }
            n.View = tn;
            foreach (var c in n.Nodes) tn.Nodes.Add(MakeView(c));
            return tn;
        }
        void SyncView()
        {
            _syncing = true;
            try { _view.SelectedNode = _focused?.View; } catch (Exception) { } finally { _syncing = false; }
        }
        void SetFocused(TreeListNode node, bool sync)
        {
            if (node == _focused) return;
            var old = _focused;
            _focused = node;
            if (sync) SyncView();
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, node));
        }
        void ShowMenu(TreeListNode node, Point p)
        {
            if (PopupMenuShowing == null) return;
            var hi = new TreeListHitInfo { Node = node, HitInfoType = node == null ? HitInfoType.Empty : HitInfoType.Cell };
            var menu = new TreeListMenu(this);
            var e = new PopupMenuShowingEventArgs(node == null ? TreeListMenuType.User : TreeListMenuType.Node, menu, hi, p);
            PopupMenuShowing(this, e);
            if (e.Allow && e.Menu != null && e.Menu.Items.Count > 0) e.Menu.Show(_view, p);
        }
        internal static object Field(object row, string field) => RepositoryItemLookUpEditBase.Field(row, field);

        public TreeListNode FocusedNode { get => _focused; set => SetFocused(value, true); }
        public int AllNodesCount => _all.Count;
        public TreeListNode FindNodeByID(int id) => _all.FirstOrDefault(n => n.Id == id);
        public TreeListNode FindNodeByKeyID(object key) => _all.FirstOrDefault(n => Equals(Convert.ToString(Field(n.Row, KeyFieldName)), Convert.ToString(key)));
        public TreeListNode FindNodeByFieldValue(string fieldName, object value) => _all.FirstOrDefault(n => Convert.ToString(Field(n.Row, fieldName)) == Convert.ToString(value));
        public object GetDataRecordByNode(TreeListNode node) => node?.Row;
        public DataRow GetDataRow(int id) => (FindNodeByID(id)?.Row as DataRowView)?.Row;
        public object GetRowCellValue(TreeListNode node, string fieldName)
        {
            if (node == null) return null;
            if (node.Row is DataRowView drv) return drv.Row.Table.Columns.Contains(fieldName) ? drv[fieldName] : null;
            return Field(node.Row, fieldName);
        }
        public object GetRowCellValue(TreeListNode node, TreeListColumn column) => column == null ? null : GetRowCellValue(node, column.FieldName);
        /// <summary>
        /// This is plain Convert.ToString of the value, so the column's Format and ColumnEdit are
        /// ignored here. DevExpress applies them to build the display text.
        /// </summary>
        public string GetRowCellDisplayText(TreeListNode node, TreeListColumn column) => Convert.ToString(GetRowCellValue(node, column));
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(_focused, fieldName);
        public object GetFocusedRowCellValue(TreeListColumn column) => GetRowCellValue(_focused, column);
        public void SetRowCellValue(TreeListNode node, string fieldName, object value)
        {
            if (node == null) return;
            if (node.Row is DataRowView drv) drv.Row[fieldName] = value ?? DBNull.Value;
            else TypeDescriptor.GetProperties(node.Row).Find(fieldName, true)?.SetValue(node.Row, value);
            if (node.View != null) node.View.Text = string.Join("  |  ", Columns.VisibleList.Select(c => Convert.ToString(GetRowCellValue(node, c))));
        }
        public void SetRowCellValue(TreeListNode node, TreeListColumn column, object value) { if (column != null) SetRowCellValue(node, column.FieldName, value); }
        public void ExpandAll() => _view.ExpandAll();
        public void CollapseAll() => _view.CollapseAll();
        public void SelectAll() { if (!OptionsSelection.MultiSelect) return; Selection.Clear(); Selection.AddRange(_all); SelectionChanged?.Invoke(this, EventArgs.Empty); }
        public void ClearSelection() { Selection.Clear(); SelectionChanged?.Invoke(this, EventArgs.Empty); }
        public void SelectNode(TreeListNode node) { if (node != null && !Selection.Contains(node)) { if (!OptionsSelection.MultiSelect) Selection.Clear(); Selection.Add(node); SelectionChanged?.Invoke(this, EventArgs.Empty); } }
        public void ClearColumnsFilter() { foreach (var c in Columns) c.FilterInfo = new TreeListColumnFilterInfo(""); ActiveFilterString = ""; RefreshNodes(); }
        public void ClearFindFilter() { _findText = ""; if (_find != null) _find.FindEdit.Text = ""; RefreshNodes(); }
        public void ApplyFindFilter(string text) { _findText = text ?? ""; RefreshNodes(); }
        public string FindFilterText => _findText;
        /// <summary>Shows the find box above the tree; typing in it filters the nodes.</summary>
        public void ShowFindPanel()
        {
            if (_find != null) return;
            _find = new FindControl();
            _find.FindEdit.TextChanged += (s, e) => ApplyFindFilter(_find.FindEdit.Text);
            Controls.Add(_find);
            _find.BringToFront();
            _view.BringToFront();
        }
        public void HideFindPanel() { if (_find == null) return; Controls.Remove(_find); _find.Dispose(); _find = null; }
        public bool FindPanelVisible => _find != null;
        /// <summary>
        /// Does nothing in this stub. In DevExpress, BestFitColumns resizes every column to fit its
        /// contents.
        /// </summary>
        public void BestFitColumns() { }
        public void ForceInitialize() => RefreshNodes();
        /// <summary>
        /// No cell editors exist in this stub, so PostEditor and CloseEditor do nothing. In
        /// DevExpress, PostEditor saves the active editor's value and CloseEditor hides the active
        /// editor.
        /// </summary>
        public void PostEditor() { }
        public void CloseEditor() { }

        /// <summary>Writes the columns' order, visibility and width and the filter as XML.</summary>
        public void SaveLayoutToXml(string xmlFile)
        {
            // The XML written here is this stub's own small format. It holds only each column's
            // field name, caption, visible index, width and fixed style, plus the filter string.
            // DevExpress layout files carry many more properties, and RestoreLayoutFromXml below
            // reads only these attributes.
            var dir = Path.GetDirectoryName(xmlFile);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            new XDocument(new XElement("XtraSerializer", new XAttribute("application", "TreeList"),
                new XElement("Columns", Columns.Select(c => new XElement("Column", new XAttribute("FieldName", c.FieldName), new XAttribute("Caption", c.Caption ?? ""),
                    new XAttribute("VisibleIndex", c.VisibleIndex), new XAttribute("Width", c.Width), new XAttribute("Fixed", c.Fixed)))),
                new XElement("ActiveFilterString", ActiveFilterString ?? ""))).Save(xmlFile);
        }
        public void RestoreLayoutFromXml(string xmlFile)
        {
            var doc = XDocument.Load(xmlFile);
            _update++;
            try
            {
                var saved = doc.Root.Element("Columns")?.Elements("Column").ToList() ?? new List<XElement>();
                foreach (var x in saved)
                {
                    var c = Columns.ColumnByFieldName((string)x.Attribute("FieldName"));
                    if (c == null) continue;
                    c.Caption = (string)x.Attribute("Caption"); c.Width = (int)x.Attribute("Width");
                    c.Fixed = (FixedStyle)Enum.Parse(typeof(FixedStyle), (string)x.Attribute("Fixed"));
                    c.VisibleIndex = -1;
                }
                foreach (var x in saved.Where(x => (int)x.Attribute("VisibleIndex") >= 0).OrderBy(x => (int)x.Attribute("VisibleIndex")))
                {
                    var c = Columns.ColumnByFieldName((string)x.Attribute("FieldName"));
                    if (c != null) c.VisibleIndex = Columns.VisibleList.Count;
                }
                ActiveFilterString = (string)doc.Root.Element("ActiveFilterString") ?? "";
            }
            finally { _update--; }
            RefreshNodes();
        }
    }
}
