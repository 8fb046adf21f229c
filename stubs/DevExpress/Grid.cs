// Stand-in for DevExpress (commercial, not served): XtraGrid (GridControl, GridView, columns, summaries).
// Written from the callers in this repository. GridControl shows its DataSource's rows in a WinForms
// DataGridView; GridView answers row handles (index of the row in the filtered and sorted view),
// cells, focus, selection, filters, sorting, and saves/restores its column layout as an XML file.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid
{
    /// <summary>
    /// Imitates the XtraGrid control on top of a WinForms DataGridView. A ColumnView reads its
    /// GridControl's DataSource and DataMember. RefreshRows builds the row list from it: a new
    /// DataView over the source table with the translated filter, find text and sort, or a LINQ
    /// copy of any other list. RefreshLayout then rebuilds the DataGridView columns from the
    /// visible GridColumns and binds that list. Row handles are indexes into the list; focus and
    /// multi-selection are kept by row key so they survive a rebuild, and a _syncing flag stops the
    /// DataGridView's own events from echoing back while the view writes to it. The view's
    /// BeginUpdate holds back both rebuilds and the control's BeginUpdate holds back only
    /// RefreshLayout, and there are no group, new item or detail rows, unlike DevExpress.
    /// </summary>
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }
    public enum ColumnFilterMode { Value, DisplayText }
    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }

    public class NavigatorButton
    {
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public string Hint { get; set; }
        public int ImageIndex { get; set; } = -1;
    }
    public class NavigatorButtons
    {
        public NavigatorButton First { get; } = new NavigatorButton();
        public NavigatorButton PrevPage { get; } = new NavigatorButton();
        public NavigatorButton Prev { get; } = new NavigatorButton();
        public NavigatorButton Next { get; } = new NavigatorButton();
        public NavigatorButton NextPage { get; } = new NavigatorButton();
        public NavigatorButton Last { get; } = new NavigatorButton();
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
        public NavigatorButton CancelEdit { get; } = new NavigatorButton();
    }
    /// <summary>The record navigator under the grid: a label with the focused row and count.</summary>
    public class ControlNavigator : Label
    {
        /// <summary>
        /// These buttons only hold settings in this stub; the navigator is a label showing
        /// TextStringFormat, unlike DevExpress, whose embedded navigator draws clickable record
        /// buttons.
        /// </summary>
        public NavigatorButtons Buttons { get; } = new NavigatorButtons();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool AllowHtmlTextInToolTip { get; set; }
        public string TextStringFormat { get; set; } = "Record {0} of {1}";
        public bool ShowToolTips { get; set; }
    }

    public class RepositoryItemCollection : Collection<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
        /// <summary>Makes the repository item of the editor named (e.g. "ImageComboBoxEdit").</summary>
        public RepositoryItem Add(string editorName)
        {
            var asm = typeof(RepositoryItem).Assembly;
            var name = editorName ?? "";
            var t = asm.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" + name)
                 ?? (name.EndsWith("Edit") ? asm.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" + name.Substring(0, name.Length - 4)) : null);
            if (t == null) return null;
            var item = (RepositoryItem)Activator.CreateInstance(t);
            Add(item);
            return item;
        }
    }

    public class ViewCollection : Collection<BaseView>
    {
        public void AddRange(BaseView[] views) { foreach (var v in views) if (!Contains(v)) Add(v); }
    }

    /// <summary>A grid control; its MainView lays the DataSource's rows out in a DataGridView.</summary>
    public class GridControl : UserControl, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;
        public const int NewItemRowHandle = int.MinValue + 1;
        public const int AutoFilterRowHandle = int.MinValue + 2;

        internal readonly DataGridView Grid;
        object _dataSource;
        string _dataMember = "";
        BaseView _mainView;
        int _update;

        public GridControl()
        {
            Grid = new GridDataGridView(this) { Dock = DockStyle.Fill };
            EmbeddedNavigator = new ControlNavigator { Dock = DockStyle.Bottom, Visible = false, Height = 20 };
            Controls.Add(Grid);
            Controls.Add(EmbeddedNavigator);
            Grid.KeyDown += (s, e) => OnKeyDown(e);
            Grid.Click += (s, e) => OnClick(e);
            Grid.DoubleClick += (s, e) => OnDoubleClick(e);
        }

        public object DataSource
        {
            get => _dataSource;
            set { _dataSource = value; (_mainView as ColumnView)?.OnDataSourceChanged(); }
        }
        public string DataMember { get => _dataMember; set { _dataMember = value ?? ""; (_mainView as ColumnView)?.OnDataSourceChanged(); } }
        public BaseView MainView
        {
            get => _mainView;
            set
            {
                if (_mainView == value) return;
                _mainView = value;
                if (value != null)
                {
                    if (!ViewCollection.Contains(value)) ViewCollection.Add(value);
                    if (value.GridControl != this) value.GridControl = this;
                    (value as ColumnView)?.OnDataSourceChanged();
                }
            }
        }
        public BaseView FocusedView => _mainView;
        public BaseView DefaultView => _mainView;
        public ViewCollection ViewCollection { get; } = new ViewCollection();
        public ControlNavigator EmbeddedNavigator { get; }
        bool _useNavigator;
        public bool UseEmbeddedNavigator { get => _useNavigator; set { _useNavigator = value; EmbeddedNavigator.Visible = value; } }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public ToolTipController ToolTipController { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool ShowOnlyPredefinedDetails { get; set; }
        public object LevelTree { get; } = new object();

        public void BeginUpdate() { _update++; }
        public void EndUpdate() { if (_update > 0) _update--; if (_update == 0) (_mainView as ColumnView)?.RefreshLayout(); }
        internal bool Updating => _update > 0;
        public void BeginInit() { _update++; }
        public void EndInit() { EndUpdate(); }
        public void ForceInitialize() => (_mainView as ColumnView)?.RefreshLayout();
        public void RefreshDataSource() => (_mainView as ColumnView)?.OnDataSourceChanged();
        /// <summary>
        /// Returns the main view for any point, since this stub has no detail views; DevExpress
        /// returns the view under the point.
        /// </summary>
        public BaseView GetViewAt(Point p) => _mainView;
        public override void Refresh() { (_mainView as ColumnView)?.RefreshRows(); base.Refresh(); }

        public void ExportToXlsx(string path) => (_mainView as ColumnView)?.ExportToXlsx(path);
        /// <summary>
        /// The options argument is ignored here, and likewise in the XLS overload below, unlike
        /// DevExpress, which applies the options to the export.
        /// </summary>
        public void ExportToXlsx(string path, DevExpress.XtraPrinting.XlsxExportOptions options) => ExportToXlsx(path);
        public void ExportToXls(string path) => (_mainView as ColumnView)?.ExportToXls(path);
        public void ExportToXls(string path, DevExpress.XtraPrinting.XlsExportOptions options) => ExportToXls(path);
        public void ExportToCsv(string path) => (_mainView as ColumnView)?.ExportToCsv(path);
        public void ExportToText(string path) => ExportToCsv(path);
        public void ExportToPdf(string path) => (_mainView as ColumnView)?.ExportToPdf(path);
        public void ShowPrintPreview() => (_mainView as ColumnView)?.ShowPrintPreview();
        /// <summary>
        /// Opens the preview instead of printing, unlike DevExpress, whose Print sends the grid to
        /// the default printer.
        /// </summary>
        public void Print() => ShowPrintPreview();

        internal void UpdateNavigator(ColumnView v)
        {
            int n = v.RowCount;
            EmbeddedNavigator.Text = string.Format(EmbeddedNavigator.TextStringFormat, v.FocusedRowHandle >= 0 ? v.FocusedRowHandle + 1 : 0, n);
        }
    }

    /// <summary>The DataGridView inside a GridControl; it hands painting and mouse work to the view.</summary>
    internal class GridDataGridView : DataGridView
    {
        internal readonly GridControl Owner;
        public GridDataGridView(GridControl owner)
        {
            Owner = owner;
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            RowHeadersWidth = 24;
            BackgroundColor = SystemColors.Window;
        }
    }

    public class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat) { SummaryType = summaryType; FieldName = fieldName; DisplayFormat = displayFormat; }
        public SummaryItemType SummaryType { get; set; } = SummaryItemType.None;
        public string FieldName { get; set; } = "";
        public string DisplayFormat { get; set; } = "";
        public object Tag { get; set; }
        public GridColumn ShowInColumn { get; set; }
        public string ShowInGroupColumnFooterName { get; set; }
        public GridColumn ShowInGroupColumnFooter { get; set; }
        internal ColumnView View;
        /// <summary>The summary over the view's rows (Sum, Count, Min, Max, Average).</summary>
        public object SummaryValue => View == null ? null : View.ComputeSummary(this);
        public string GetDisplayText(object value, bool groupSummary)
        {
            if (string.IsNullOrEmpty(DisplayFormat)) return Convert.ToString(value);
            return DisplayFormat.Contains("{0") ? string.Format(DisplayFormat, value) : string.Format("{0:" + DisplayFormat + "}", value);
        }
    }
    public class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(SummaryItemType summaryType) { SummaryType = summaryType; }
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat) : base(summaryType, fieldName, displayFormat) { }
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat, object tag) : base(summaryType, fieldName, displayFormat) { Tag = tag; }
    }
    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, GridColumn showInColumn, string displayFormat) : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInColumn; }
    }
    public class GridGroupSummaryItemCollection : Collection<GridSummaryItem>
    {
        internal ColumnView View;
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName) => Add(summaryType, fieldName, null, "");
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName, GridColumn showInColumn) => Add(summaryType, fieldName, showInColumn, "");
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName, GridColumn showInColumn, string displayFormat)
        {
            var i = new GridGroupSummaryItem(summaryType, fieldName, showInColumn, displayFormat);
            Add(i);
            return i;
        }
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, GridSummaryItem item) { item.View = View; base.InsertItem(index, item); }
    }

    /// <summary>A rule that styles a cell (or its row) when the column's value meets the condition.</summary>
    public class StyleFormatCondition
    {
        public StyleFormatCondition() { }
        public StyleFormatCondition(FormatConditionEnum condition) { Condition = condition; }
        public StyleFormatCondition(FormatConditionEnum condition, GridColumn column, object tag, object val1) { Condition = condition; Column = column; Tag = tag; Value1 = val1; }
        public StyleFormatCondition(FormatConditionEnum condition, GridColumn column, object tag, object val1, object val2, bool applyToRow) : this(condition, column, tag, val1) { Value2 = val2; ApplyToRow = applyToRow; }
        public StyleFormatCondition(FormatConditionEnum condition, object tag, AppearanceObject appearance, object val1, object val2, GridColumn column, bool applyToRow) : this(condition, column, tag, val1) { Value2 = val2; ApplyToRow = applyToRow; Appearance.Assign(appearance); }
        public FormatConditionEnum Condition { get; set; }
        public GridColumn Column { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public bool ApplyToRow { get; set; }
        public object Tag { get; set; }
        public string Expression { get; set; }
        public bool Enabled { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Only Equal, NotEqual and the four comparisons are evaluated; Between, NotBetween and
        /// Expression give false and Value2 and Expression are never read, unlike DevExpress, which
        /// evaluates those conditions.
        /// </summary>
        internal bool Matches(object v)
        {
            if (!Enabled) return false;
            int c;
            try { c = Comparer.DefaultInvariant.Compare(Norm(v), Norm(Value1)); } catch (ArgumentException) { c = string.CompareOrdinal(Convert.ToString(v), Convert.ToString(Value1)); }
            switch (Condition)
            {
                case FormatConditionEnum.Equal: return Equals(Norm(v), Norm(Value1)) || Convert.ToString(v) == Convert.ToString(Value1);
                case FormatConditionEnum.NotEqual: return !(Equals(Norm(v), Norm(Value1)) || Convert.ToString(v) == Convert.ToString(Value1));
                case FormatConditionEnum.Greater: return c > 0;
                case FormatConditionEnum.GreaterOrEqual: return c >= 0;
                case FormatConditionEnum.Less: return c < 0;
                case FormatConditionEnum.LessOrEqual: return c <= 0;
                default: return false;
            }
        }
        static object Norm(object v) => v == DBNull.Value ? null : v is IConvertible && !(v is string) && !(v is DateTime) && !(v is bool) ? (object)Convert.ToDecimal(v) : v;
    }
    public class StyleFormatConditionCollection : Collection<StyleFormatCondition>
    {
        public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FixedStyle { None, Left, Right }

    public class ColumnFilterInfo
    {
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) : this(filterString, "") { }
        public ColumnFilterInfo(string filterString, string displayText) { FilterString = filterString ?? ""; DisplayText = displayText; }
        public ColumnFilterInfo(DevExpress.Data.Filtering.CriteriaOperator criteria) : this(criteria?.ToString()) { }
        public string FilterString { get; } = "";
        public string DisplayText { get; }
        public static ColumnFilterInfo Empty => new ColumnFilterInfo("");
    }
    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; }
    }
    public class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        internal ColumnView View;
        public void AddRange(GridColumnSortInfo[] items) { foreach (var i in items) Add(i); }
        public void ClearAndAddRange(GridColumnSortInfo[] items) { Clear(); AddRange(items); }
        public void ClearAndAddRange(GridColumnSortInfo[] items, int groupCount) { Clear(); AddRange(items); for (int i = 0; i < groupCount && i < items.Length; i++) items[i].Column.GroupIndex = i; }
        protected override void InsertItem(int index, GridColumnSortInfo item)
        {
            base.InsertItem(index, item);
            item.Column.SetSort(item.SortOrder, Count - 1);
        }
        protected override void ClearItems()
        {
            foreach (var i in this) i.Column.SetSort(ColumnSortOrder.None, -1);
            base.ClearItems();
        }
    }
    public class GridColumnSummaryItemCollection : Collection<GridColumnSummaryItem>
    {
        internal GridColumn Column;
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add((GridColumnSummaryItem)i); }
        public GridColumnSummaryItem Add(SummaryItemType type) => Add(type, Column?.FieldName, "");
        public GridColumnSummaryItem Add(SummaryItemType type, string fieldName, string displayFormat)
        {
            var i = new GridColumnSummaryItem(type, fieldName, displayFormat);
            Add(i);
            return i;
        }
        protected override void InsertItem(int index, GridColumnSummaryItem item)
        {
            if (string.IsNullOrEmpty(item.FieldName)) item.FieldName = Column?.FieldName;
            item.View = Column?.View;
            base.InsertItem(index, item);
        }
    }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
        public DefaultBoolean AllowSort { get; set; }
        public DefaultBoolean AllowGroup { get; set; }
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowCaption { get; set; } = true;
        public bool AllowShowHide { get; set; } = true;
        public bool TabStop { get; set; } = true;
        public bool Printable { get; set; } = true;
    }
    public class OptionsColumnFilter
    {
        public bool AllowFilter { get; set; } = true;
        public bool AllowAutoFilter { get; set; } = true;
        public DevExpress.XtraGrid.Columns.AutoFilterCondition AutoFilterCondition { get; set; }
        public bool ImmediateUpdateAutoFilter { get; set; } = true;
        public DefaultBoolean ShowEmptyDateFilter { get; set; }
        public DevExpress.XtraGrid.Columns.FilterPopupMode FilterPopupMode { get; set; }
    }
    public enum AutoFilterCondition { Default, Like, Equals, Contains, BeginsWith, EndsWith }
    public enum FilterPopupMode { Default, List, CheckedList, Date, DateSmart, DateAlt, Excel }

    /// <summary>A column of a grid view: the field it shows and how.</summary>
    public class GridColumn : Component
    {
        string _fieldName = "", _caption;
        int _width = 75;
        FixedStyle _fixed;
        internal ColumnSortOrder _sortOrder;
        internal int _sortIndex = -1;
        int _groupIndex = -1;
        internal ColumnView View;
        internal GridColumnCollection Owner;

        public GridColumn() { Summary = new GridColumnSummaryItemCollection { Column = this }; }
        public string Name { get; set; } = "";
        public string FieldName { get => _fieldName; set { _fieldName = value ?? ""; Changed(); } }
        public string Caption { get => _caption ?? _fieldName; set { _caption = value; Changed(); } }
        public string CustomizationCaption { get; set; }
        public int Width { get => _width; set { _width = value; Changed(); } }
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public FixedStyle Fixed { get => _fixed; set { _fixed = value; Changed(); } }
        RepositoryItem _columnEdit;
        public RepositoryItem ColumnEdit { get => _columnEdit; set { _columnEdit = value; Changed(); } }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public GridColumnSummaryItemCollection Summary { get; }
        public GridColumnSummaryItem SummaryItem { get { if (Summary.Count == 0) Summary.Add(new GridColumnSummaryItem()); return Summary[0]; } }
        public ColumnSortMode SortMode { get; set; }
        public ColumnFilterMode FilterMode { get; set; }
        public string FieldNameSortGroup { get; set; }
        public object Tag { get; set; }
        public string ToolTip { get; set; }
        public UnboundColumnType UnboundType { get; set; }
        public string UnboundExpression { get; set; }
        public bool ShowUnboundExpressionMenu { get; set; }
        public ColumnFilterInfo FilterInfo { get; set; } = ColumnFilterInfo.Empty;
        public ColumnView ColumnView => View;
        public int AbsoluteIndex => Owner?.IndexOf(this) ?? -1;
        public int ColumnHandle => AbsoluteIndex;
        public ColumnSortOrder SortOrder { get => _sortOrder; set => SetSort(value, value == ColumnSortOrder.None ? -1 : _sortIndex < 0 ? (Owner?.Count(c => c._sortIndex >= 0) ?? 0) : _sortIndex); }
        public int SortIndex { get => _sortIndex; set => SetSort(value < 0 ? ColumnSortOrder.None : _sortOrder == ColumnSortOrder.None ? ColumnSortOrder.Ascending : _sortOrder, value); }
        internal void SetSort(ColumnSortOrder order, int index) { _sortOrder = order; _sortIndex = order == ColumnSortOrder.None ? -1 : index; View?.RefreshRows(); }
        public int GroupIndex { get => _groupIndex; set { _groupIndex = value; if (value >= 0 && _sortOrder == ColumnSortOrder.None) _sortOrder = ColumnSortOrder.Ascending; View?.RefreshRows(); } }
        public void Group() => GroupIndex = Owner?.Count(c => c.GroupIndex >= 0) ?? 0;
        public void UnGroup() => GroupIndex = -1;
        public bool Visible { get => VisibleIndex >= 0; set { if (value == Visible) return; VisibleIndex = value ? int.MaxValue : -1; } }
        public int VisibleIndex
        {
            get => Owner == null ? -1 : Owner.Visible.IndexOf(this);
            set
            {
                if (Owner == null) return;
                Owner.Visible.Remove(this);
                if (value >= 0) Owner.Visible.Insert(Math.Min(value, Owner.Visible.Count), this);
                Changed();
            }
        }
        /// <summary>
        /// Empty in this stub, unlike DevExpress, which resizes the column to fit its content.
        /// </summary>
        public void BestFit() { }
        public object GetSummaryValue() => Summary.Count == 0 ? null : Summary[0].SummaryValue;
        void Changed() => View?.RefreshLayout();
        public override string ToString() => Caption;
    }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }

    public class GridColumnCollection : Collection<GridColumn>
    {
        internal readonly List<GridColumn> Visible = new List<GridColumn>();
        internal ColumnView View;
        /// <summary>The column whose FieldName (else Name) is the one given; null when none.</summary>
        public GridColumn this[string fieldName] =>
            this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? this.FirstOrDefault(c => string.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByFieldName(string fieldName) => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByName(string name) => this.FirstOrDefault(c => c.Name == name);
        public void AddRange(GridColumn[] columns) { View?.BeginUpdate(); foreach (var c in columns) Add(c); View?.EndUpdate(); }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Name = "col" + fieldName }; Add(c); Visible.Remove(c); return c; }
        public GridColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        public GridColumn AddVisible(string fieldName, string caption) { var c = AddVisible(fieldName); c.Caption = caption; return c; }
        protected override void InsertItem(int index, GridColumn item)
        {
            item.Owner = this; item.View = View;
            foreach (var s in item.Summary) s.View = View;
            base.InsertItem(index, item);
            if (!Visible.Contains(item)) Visible.Add(item);
            View?.RefreshLayout();
        }
        protected override void RemoveItem(int index) { Visible.Remove(this[index]); this[index].Owner = null; base.RemoveItem(index); View?.RefreshLayout(); }
        protected override void ClearItems() { foreach (var c in this) c.Owner = null; Visible.Clear(); base.ClearItems(); View?.RefreshLayout(); }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ScrollVisibility { Never, Always, Auto }
    public enum GridAnimationType { Default, AnimateAllContent, AnimateFocusedItem, NeverAnimate }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);
    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);
    public class FocusedColumnChangedEventArgs : EventArgs
    {
        public FocusedColumnChangedEventArgs(GridColumn prev, GridColumn focused) { PrevFocusedColumn = prev; FocusedColumn = focused; }
        public GridColumn PrevFocusedColumn { get; }
        public GridColumn FocusedColumn { get; }
    }
    public delegate void FocusedColumnChangedEventHandler(object sender, FocusedColumnChangedEventArgs e);
    public class RowObjectEventArgs : EventArgs
    {
        public RowObjectEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }
    public delegate void RowObjectEventHandler(object sender, RowObjectEventArgs e);
    public class ValidateRowEventArgs : RowObjectEventArgs
    {
        public ValidateRowEventArgs(int rowHandle, object row) : base(rowHandle, row) { }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; }
    }
    public delegate void ValidateRowEventHandler(object sender, ValidateRowEventArgs e);
    public class FilterControlEventArgs : EventArgs
    {
        public FilterControlEventArgs(DevExpress.XtraEditors.FilterControl filterControl) { FilterControl = filterControl; }
        public DevExpress.XtraEditors.FilterControl FilterControl { get; }
        public bool ShowFilterEditor { get; set; } = true;
    }
    public delegate void FilterControlEventHandler(object sender, FilterControlEventArgs e);
    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(int rowHandle, GridColumn column, object value, string text) { ListSourceRowIndex = rowHandle; Column = column; Value = value; DisplayText = text; }
        public int ListSourceRowIndex { get; }
        public GridColumn Column { get; }
        public object Value { get; }
        public string DisplayText { get; set; }
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);
    public class InitNewRowEventArgs : EventArgs
    {
        public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }
    public delegate void InitNewRowEventHandler(object sender, InitNewRowEventArgs e);

    public class CellToolTipInfo
    {
        public CellToolTipInfo(int rowHandle, GridColumn column, object obj) { RowHandle = rowHandle; Column = column; Object = obj; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Object { get; }
    }

    /// <summary>The column filters set one by one (ActiveFilter.Add); they join into ActiveFilterString.</summary>
    public class ViewFilter : IEnumerable<GridColumn>
    {
        readonly ColumnView _view;
        internal ViewFilter(ColumnView view) { _view = view; }
        IEnumerable<GridColumn> Filtered => _view.Columns.Where(c => !string.IsNullOrEmpty(c.FilterInfo.FilterString));
        public int Count => Filtered.Count();
        public void Add(GridColumn column, ColumnFilterInfo info) { if (column == null) return; column.FilterInfo = info ?? ColumnFilterInfo.Empty; _view.RefreshRows(); }
        public void Remove(GridColumn column) { if (column == null) return; column.FilterInfo = ColumnFilterInfo.Empty; _view.RefreshRows(); }
        public void Clear() { foreach (var c in _view.Columns) c.FilterInfo = ColumnFilterInfo.Empty; _view.RefreshRows(); }
        public bool IsEmpty => Count == 0;
        public string Expression => string.Join(" AND ", Filtered.Select(c => "(" + c.FilterInfo.FilterString + ")"));
        public IEnumerator<GridColumn> GetEnumerator() => Filtered.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class ColumnViewOptionsBehavior
    {
        internal Action Changed;
        bool _editable = true, _readOnly;
        public bool Editable { get => _editable; set { _editable = value; Changed?.Invoke(); } }
        public bool ReadOnly { get => _readOnly; set { _readOnly = value; Changed?.Invoke(); } }
        public bool AutoPopulateColumns { get; set; } = true;
        public DefaultBoolean AllowAddRows { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
        public EditorShowMode EditorShowMode { get; set; }
        public bool AutoExpandAllGroups { get; set; }
        public bool AllowIncrementalSearch { get; set; }
        public bool ImmediateUpdateRowPosition { get; set; } = true;
        public bool KeepFocusedRowOnUpdate { get; set; } = true;
        public bool FocusLeaveOnTab { get; set; }
        public bool CopyToClipboardWithColumnHeaders { get; set; } = true;
        public bool AlignGroupSummaryInGroupRow { get; set; }
        public bool AutoSelectAllInEditor { get; set; } = true;
        public bool AutoUpdateTotalSummary { get; set; } = true;
        public bool SmartVertScrollBar { get; set; } = true;
        public bool AllowPixelScrolling { get; set; }
        public DefaultBoolean AllowValidationErrors { get; set; }
    }
    public class ColumnViewOptionsSelection
    {
        internal Action Changed;
        bool _multi;
        public bool MultiSelect { get => _multi; set { _multi = value; Changed?.Invoke(); } }
        public GridMultiSelectMode MultiSelectMode { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool EnableAppearanceHideSelection { get; set; } = true;
        public bool InvertSelection { get; set; }
        public bool UseIndicatorForSelection { get; set; } = true;
        public DefaultBoolean ShowCheckBoxSelectorInColumnHeader { get; set; }
        public DefaultBoolean ShowCheckBoxSelectorInGroupRow { get; set; }
        public int CheckBoxSelectorColumnWidth { get; set; }
    }
    public class ColumnViewOptionsFind
    {
        public FindPanelBehaviorHolder BehaviorHolder { get; } = new FindPanelBehaviorHolder();
        public DevExpress.XtraEditors.FindPanelBehavior Behavior { get; set; }
        public DevExpress.XtraEditors.FindMode FindMode { get; set; }
        public string FindNullPrompt { get; set; }
        public bool SearchInPreview { get; set; }
        public bool AlwaysVisible { get; set; }
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowFindButton { get; set; } = true;
        public bool ShowClearButton { get; set; } = true;
        public bool HighlightFindResults { get; set; } = true;
        public string FindFilterColumns { get; set; } = "*";
        public int FindDelay { get; set; } = 1000;
        public DefaultBoolean AllowFindPanel { get; set; }
        public DevExpress.Data.Filtering.FilterCondition Condition { get; set; }
    }
    public class FindPanelBehaviorHolder { }
    public class ColumnViewOptionsFilter
    {
        public bool ShowAllTableValuesInFilterPopup { get; set; }
        public bool AllowFilterEditor { get; set; } = true;
        public bool AllowColumnMRUFilterList { get; set; } = true;
        public bool AllowMRUFilterList { get; set; } = true;
        public bool UseNewCustomFilterDialog { get; set; }
        public DefaultBoolean AllowFilterIncrementalSearch { get; set; }
        public DefaultBoolean ColumnFilterPopupMode { get; set; }
        public int MaxCheckedListItemCount { get; set; }
        public DevExpress.XtraGrid.Columns.FilterPopupMode DefaultFilterEditorView { get; set; }
    }
    public class ColumnViewOptionsView
    {
        internal Action Changed;
        bool _showFooter, _showAutoFilterRow, _showIndicator = true, _showColumnHeaders = true, _rowAutoHeight;
        /// <summary>
        /// ShowFooter and ShowAutoFilterRow only trigger a relayout here; no footer or auto filter
        /// row is drawn, unlike DevExpress.
        /// </summary>
        public bool ShowFooter { get => _showFooter; set { _showFooter = value; Changed?.Invoke(); } }
        public bool ShowAutoFilterRow { get => _showAutoFilterRow; set { _showAutoFilterRow = value; Changed?.Invoke(); } }
        public bool ShowIndicator { get => _showIndicator; set { _showIndicator = value; Changed?.Invoke(); } }
        public bool ShowColumnHeaders { get => _showColumnHeaders; set { _showColumnHeaders = value; Changed?.Invoke(); } }
        public bool RowAutoHeight { get => _rowAutoHeight; set { _rowAutoHeight = value; Changed?.Invoke(); } }
        public bool ShowGroupPanel { get; set; } = true;
        public bool ColumnAutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public DefaultBoolean ShowHorizontalLines { get; set; }
        public DefaultBoolean ShowVerticalLines { get; set; }
        public GroupFooterShowMode GroupFooterShowMode { get; set; }
        public GridAnimationType AnimationType { get; set; }
        public bool AllowGlyphSkinning { get; set; }
        public bool AllowHtmlDrawHeaders { get; set; }
        public bool AllowHtmlDrawGroups { get; set; }
        public DefaultBoolean ColumnHeaderAutoHeight { get; set; }
        public bool ShowGroupedColumns { get; set; }
        public bool ShowDetailButtons { get; set; } = true;
        public bool ShowViewCaption { get; set; }
        public bool ShowPreview { get; set; }
        public bool ShowButtonMode2 { get; set; }
        public bool ShowFilterPanel2 { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public NewItemRowPosition NewItemRowPosition { get; set; }
        public int BestFitMaxRowCount { get; set; } = -1;
        public bool ShowChildrenInGroupPanel { get; set; }
        public bool ShowEmptyPriorityImage { get; set; }
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public bool WaitAnimationOptions { get; set; }
        public bool AutoCalcPreviewLineCount { get; set; }
        public DefaultBoolean EnableAppearanceFocusedRow { get; set; }
    }
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }
    public enum NewItemRowPosition { None, Top, Bottom }
    public class ColumnViewOptionsClipboard
    {
        public DefaultBoolean AllowCopy { get; set; }
        public DefaultBoolean AllowCsvFormat { get; set; }
        public DefaultBoolean AllowExcelFormat { get; set; }
        public DefaultBoolean AllowTxtFormat { get; set; }
        public DefaultBoolean AllowHtmlFormat { get; set; }
        public DefaultBoolean AllowRtfFormat { get; set; }
        public DefaultBoolean CopyColumnHeaders { get; set; }
        public DevExpress.Export.PasteMode PasteMode { get; set; }
        public DevExpress.Export.ProgressMode ShowProgress { get; set; }
        public DefaultBoolean ClipboardMode { get; set; }
    }
    public class ColumnViewOptionsCustomization
    {
        public bool AllowRowSizing { get; set; }
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowChangeColumnParent { get; set; }
        public DefaultBoolean CustomizationFormSearchBoxVisible { get; set; }
    }
    public class ColumnViewOptionsDetail
    {
        public DetailMode DetailMode { get; set; }
        public bool EnableDetailToolTip { get; set; }
        public bool EnableMasterViewMode { get; set; } = true;
        public bool ShowDetailTabs { get; set; } = true;
        public bool AllowExpandEmptyDetails { get; set; }
        public bool SmartDetailExpand { get; set; } = true;
        public DefaultBoolean ShowEmbeddedDetailIndent { get; set; }
    }
    public class ColumnViewOptionsPrint
    {
        public bool AutoWidth { get; set; } = true;
        public bool PrintHeader { get; set; } = true;
        public bool PrintFooter { get; set; } = true;
        public bool PrintGroupFooter { get; set; } = true;
        public bool PrintSelectedRowsOnly { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool ExpandAllDetails { get; set; }
        public bool PrintDetails { get; set; }
    }
    public class ColumnViewOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowAutoFilterRowItem { get; set; } = true;
        public bool ShowGroupSortSummaryItems { get; set; } = true;
        public DefaultBoolean ShowConditionalFormattingItem { get; set; }
    }
    public class ColumnViewOptionsNavigation
    {
        public bool AutoFocusNewRow { get; set; }
        public bool EnterMoveNextColumn { get; set; }
        public bool AutoMoveRowFocus { get; set; } = true;
        public bool UseTabKey { get; set; } = true;
    }

    /// <summary>A view of a GridControl: what every view has.</summary>
    public class BaseView : Component, ISupportInitialize
    {
        GridControl _grid;
        protected int UpdateCount;
        public GridControl GridControl
        {
            get => _grid;
            set
            {
                if (_grid == value) return;
                _grid = value;
                if (value != null && value.MainView == null) value.MainView = this;
                OnGridControlChanged();
            }
        }
        protected virtual void OnGridControlChanged() { }
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public string PaintStyleName { get; set; } = "";
        public string ViewCaption { get; set; } = "";
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public virtual object DataSource => _grid?.DataSource;
        public bool IsDetailView => false;
        public BaseView ParentView => null;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event EventHandler Layout;
        protected internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        protected internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        protected internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        protected internal void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        protected internal void RaiseMouseUp(MouseEventArgs e) => MouseUp?.Invoke(this, e);
        public virtual void BeginUpdate() => UpdateCount++;
        public virtual void EndUpdate() { if (UpdateCount > 0) UpdateCount--; if (UpdateCount == 0) RefreshLayout(); }
        public void BeginDataUpdate() => BeginUpdate();
        public void EndDataUpdate() => EndUpdate();
        public void BeginSort() => BeginUpdate();
        public void EndSort() => EndUpdate();
        public void BeginInit() => BeginUpdate();
        public void EndInit() => EndUpdate();
        public virtual void RefreshLayout() { }
        public void LayoutChanged() => RefreshLayout();
        public void Invalidate() => _grid?.Invalidate(true);
        public virtual void RefreshData() { }
        public virtual bool UpdateCurrentRow() => true;
        public virtual void SaveLayoutToXml(string xmlFile) { }
        public virtual void RestoreLayoutFromXml(string xmlFile) { }
        public virtual void SaveLayoutToStream(Stream stream) { }
        public virtual void RestoreLayoutFromStream(Stream stream) { }
    }

    /// <summary>A view with columns and rows: row handles, cells, focus, selection, filter, sort.</summary>
    public class ColumnView : BaseView
    {
        IList _rows = new object[0];
        DataView _dataView;
        IBindingList _listening;
        int _focused = GridControl.InvalidRowHandle;
        GridColumn _focusedColumn;
        readonly HashSet<object> _selected = new HashSet<object>();
        string _filterString = "", _findText = "";
        bool _syncing, _rowModified;

        public ColumnView()
        {
            Columns = new GridColumnCollection { View = this };
            ActiveFilter = new ViewFilter(this);
            SortInfo = new GridColumnSortInfoCollection { View = this };
            GroupSummary = new GridGroupSummaryItemCollection { View = this };
            OptionsBehavior.Changed = RefreshLayout;
            OptionsSelection.Changed = () => { if (!OptionsSelection.MultiSelect) ClearSelectionSilently(); RefreshLayout(); };
            OptionsView.Changed = RefreshLayout;
        }
        public ColumnView(GridControl grid) : this() { GridControl = grid; }

        public GridColumnCollection Columns { get; }
        public ViewFilter ActiveFilter { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        public GridGroupSummaryItemCollection GroupSummary { get; }
        public StyleFormatConditionCollection FormatConditions { get; } = new StyleFormatConditionCollection();
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        public ColumnViewOptionsView OptionsView { get; } = new ColumnViewOptionsView();
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public ColumnViewOptionsClipboard OptionsClipboard { get; } = new ColumnViewOptionsClipboard();
        public ColumnViewOptionsCustomization OptionsCustomization { get; } = new ColumnViewOptionsCustomization();
        public ColumnViewOptionsDetail OptionsDetail { get; } = new ColumnViewOptionsDetail();
        public ColumnViewOptionsPrint OptionsPrint { get; } = new ColumnViewOptionsPrint();
        public ColumnViewOptionsMenu OptionsMenu { get; } = new ColumnViewOptionsMenu();
        public ColumnViewOptionsNavigation OptionsNavigation { get; } = new ColumnViewOptionsNavigation();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridViewAppearances AppearancePrint { get; } = new GridViewAppearances();
        public bool ActiveFilterEnabled { get; set; } = true;

        public event CellValueChangedEventHandler CellValueChanged;
        public event CellValueChangedEventHandler CellValueChanging;
        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event FocusedColumnChangedEventHandler FocusedColumnChanged;
        public event ValidateRowEventHandler ValidateRow;
        public event RowObjectEventHandler RowUpdated;
        public event CancelEventHandler ShowingEditor;
        /// <summary>
        /// ShownEditor and HiddenEditor are never raised in this stub, unlike DevExpress, which
        /// raises them when a cell editor opens and closes.
        /// </summary>
        public event EventHandler ShownEditor;
        public event EventHandler HiddenEditor;
        public event SelectionChangedEventHandler SelectionChanged;
        public event EventHandler ColumnFilterChanged;
        public event EventHandler DataSourceChanged;
        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;
        public event InitNewRowEventHandler InitNewRow;
        public event FilterControlEventHandler FilterEditorCreated;
        public event CustomSummaryEventHandler CustomSummaryCalculate;
        public event EventHandler FocusedRowObjectChanged;

        internal DataGridView Dgv => GridControl?.Grid;

        // ---------------- data ----------------
        protected override void OnGridControlChanged()
        {
            var g = Dgv;
            if (g == null) return;
            g.CurrentCellChanged += Dgv_CurrentCellChanged;
            g.SelectionChanged += Dgv_SelectionChanged;
            g.CellValueChanged += (s, e) => { if (_syncing || e.RowIndex < 0) return; _rowModified = true; CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(e.RowIndex, ColumnOf(e.ColumnIndex), GetRowCellValue(e.RowIndex, ColumnOf(e.ColumnIndex)))); };
            g.CellBeginEdit += (s, e) => { var ce = new CancelEventArgs(); ShowingEditor?.Invoke(this, ce); e.Cancel = ce.Cancel; };
            g.RowValidating += (s, e) => { if (_syncing || !_rowModified) return; var ve = new ValidateRowEventArgs(e.RowIndex, GetRow(e.RowIndex)); ValidateRow?.Invoke(this, ve); e.Cancel = !ve.Valid; };
            g.RowValidated += (s, e) => { if (_syncing || !_rowModified) return; _rowModified = false; RowUpdated?.Invoke(this, new RowObjectEventArgs(e.RowIndex, GetRow(e.RowIndex))); };
            g.CellFormatting += Dgv_CellFormatting;
            g.DoubleClick += (s, e) => RaiseDoubleClick(e);
            g.Click += (s, e) => RaiseClick(e);
            g.KeyDown += (s, e) => RaiseKeyDown(e);
            g.MouseDown += (s, e) => RaiseMouseDown(e);
            g.MouseUp += (s, e) => { RaiseMouseUp(e); OnGridMouseUp(e); };
            g.CellClick += (s, e) => { if (e.RowIndex >= 0) OnGridCellClick(e.RowIndex, ColumnOf(e.ColumnIndex), MouseButtons.Left); };
            g.RowPostPaint += (s, e) => OnGridRowPostPaint(e);
            g.DataError += (s, e) => { e.ThrowException = false; };
            OnDataSourceChanged();
        }
        protected virtual void OnGridMouseUp(MouseEventArgs e) { }
        protected virtual void OnGridCellClick(int rowHandle, GridColumn column, MouseButtons button) { }
        protected virtual void OnGridRowPostPaint(DataGridViewRowPostPaintEventArgs e) { }
        protected virtual void OnCellStyle(int rowHandle, GridColumn column, AppearanceObject appearance) { }

        internal void OnDataSourceChanged()
        {
            if (_listening != null) _listening.ListChanged -= Source_ListChanged;
            _listening = null;
            var src = DataSource;
            var list = src == null ? null : ListBindingHelper.GetList(src, GridControl?.DataMember ?? "") as IList;
            _baseView = list as DataView;
            _baseList = list;
            if (list is IBindingList bl) { _listening = bl; bl.ListChanged += Source_ListChanged; }
            if (list != null && OptionsBehavior.AutoPopulateColumns && Columns.Count == 0) PopulateColumns(list);
            _selected.Clear();
            RefreshRows();
            DataSourceChanged?.Invoke(this, EventArgs.Empty);
        }
        DataView _baseView;
        IList _baseList;
        void Source_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (_syncing) return;
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.Reset)
                RefreshRows();
        }
        /// <summary>Makes one column per field of the source, in source order.</summary>
        public void PopulateColumns() { if (_baseList != null) PopulateColumns(_baseList); }
        void PopulateColumns(IList list)
        {
            BeginUpdate();
            try
            {
                Columns.Clear();
                foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(list))
                    Columns.Add(new GridColumn { FieldName = p.Name, Name = "col" + p.Name, Caption = p.Name });
            }
            finally { EndUpdate(); }
        }

        /// <summary>The DevExpress criteria text as DataView.RowFilter reads it.</summary>
        internal static string ToRowFilter(string criteria)
        {
            if (string.IsNullOrWhiteSpace(criteria)) return "";
            string s = criteria;
            s = Regex.Replace(s, @"Contains\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => "Convert(" + m.Groups[1].Value + ", 'System.String') LIKE '%" + m.Groups[2].Value + "%'", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"StartsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => "Convert(" + m.Groups[1].Value + ", 'System.String') LIKE '" + m.Groups[2].Value + "%'", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"EndsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => "Convert(" + m.Groups[1].Value + ", 'System.String') LIKE '%" + m.Groups[2].Value + "'", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"IsNullOrEmpty\(\s*(\[[^\]]+\])\s*\)", m => "(" + m.Groups[1].Value + " IS NULL OR Convert(" + m.Groups[1].Value + ", 'System.String') = '')", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"\bIs\s+Null\b", "IS NULL", RegexOptions.IgnoreCase);
            s = s.Replace("==", "=");
            return s;
        }
        string FindRowFilter()
        {
            if (string.IsNullOrWhiteSpace(_findText) || _baseView == null) return "";
            string esc = _findText.Trim().Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]");
            var cols = Columns.Visible.Where(c => _baseView.Table.Columns.Contains(c.FieldName)).ToList();
            if (cols.Count == 0) return "";
            return string.Join(" OR ", cols.Select(c => "Convert([" + c.FieldName + "], 'System.String') LIKE '%" + esc + "%'"));
        }
        string SortString()
        {
            var cols = Columns.Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex)
                .Concat(Columns.Where(c => c.GroupIndex < 0 && c._sortOrder != ColumnSortOrder.None).OrderBy(c => c._sortIndex));
            return string.Join(", ", cols.Where(c => c._sortOrder != ColumnSortOrder.None || c.GroupIndex >= 0)
                .Where(c => _baseView == null || _baseView.Table.Columns.Contains(c.FieldName))
                .Select(c => "[" + c.FieldName + "]" + (c._sortOrder == ColumnSortOrder.Descending ? " DESC" : " ASC")));
        }

        /// <summary>Rebuilds the row list from the source with the filter, find text and sort.</summary>
        public void RefreshRows()
        {
            if (UpdateCount > 0) return;
            object focusedKey = IsValidRowHandle(_focused) ? KeyOf(_rows[_focused]) : null;
            if (_baseView != null)
            {
                var parts = new List<string>();
                if (!string.IsNullOrWhiteSpace(_baseView.RowFilter)) parts.Add(_baseView.RowFilter);
                if (ActiveFilterEnabled && !string.IsNullOrWhiteSpace(ActiveFilterString)) parts.Add(ToRowFilter(ActiveFilterString));
                var find = FindRowFilter();
                if (find.Length > 0) parts.Add(find);
                string sort = SortString();
                try { _dataView = new DataView(_baseView.Table, string.Join(" AND ", parts.Select(p => "(" + p + ")")), sort.Length > 0 ? sort : _baseView.Sort, _baseView.RowStateFilter); }
                catch (Exception) { _dataView = new DataView(_baseView.Table, _baseView.RowFilter, _baseView.Sort, _baseView.RowStateFilter); }
                _rows = _dataView;
            }
            else
            {
                _dataView = null;
                IEnumerable<object> items = _baseList == null ? Enumerable.Empty<object>() : _baseList.Cast<object>();
                if (!string.IsNullOrWhiteSpace(_findText))
                    items = items.Where(r => Columns.Visible.Any(c => (Convert.ToString(Field(r, c.FieldName)) ?? "").IndexOf(_findText.Trim(), StringComparison.CurrentCultureIgnoreCase) >= 0));
                var sortCols = Columns.Where(c => c._sortOrder != ColumnSortOrder.None).OrderBy(c => c.GroupIndex >= 0 ? c.GroupIndex - 1000 : c._sortIndex).ToList();
                if (sortCols.Count > 0)
                {
                    IOrderedEnumerable<object> o = null;
                    foreach (var c in sortCols)
                    {
                        Func<object, object> k = r => Field(r, c.FieldName);
                        bool desc = c._sortOrder == ColumnSortOrder.Descending;
                        o = o == null ? (desc ? items.OrderByDescending(k, Comparer.Default.AsGeneric()) : items.OrderBy(k, Comparer.Default.AsGeneric()))
                                      : (desc ? o.ThenByDescending(k, Comparer.Default.AsGeneric()) : o.ThenBy(k, Comparer.Default.AsGeneric()));
                    }
                    items = o;
                }
                _rows = _baseList == null ? (IList)new object[0] : (sortCols.Count == 0 && string.IsNullOrWhiteSpace(_findText) ? _baseList : items.ToList());
            }
            int prev = _focused;
            int nf = GridControl.InvalidRowHandle;
            if (focusedKey != null) for (int i = 0; i < _rows.Count; i++) if (Equals(KeyOf(_rows[i]), focusedKey)) { nf = i; break; }
            if (nf == GridControl.InvalidRowHandle && _rows.Count > 0) nf = Math.Max(0, Math.Min(prev < 0 ? 0 : prev, _rows.Count - 1));
            _focused = nf;
            RefreshLayout();
            if (prev != _focused) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, _focused));
        }

        /// <summary>Lays the visible columns and the rows out in the DataGridView.</summary>
        public override void RefreshLayout()
        {
            var g = Dgv;
            if (g == null || UpdateCount > 0 || GridControl.Updating) return;
            _syncing = true;
            try
            {
                var vis = Columns.Visible.ToList();
                var ordered = vis.Where(c => c.Fixed == FixedStyle.Left).Concat(vis.Where(c => c.Fixed == FixedStyle.None)).Concat(vis.Where(c => c.Fixed == FixedStyle.Right)).ToList();
                g.DataSource = null;
                g.Columns.Clear();
                foreach (var c in ordered)
                {
                    // Only check editors get their own cell type; other repository items such as
                    // combo boxes, lookups or dates show as plain text boxes, unlike DevExpress,
                    // which paints and edits the cell with the item's editor.
                    DataGridViewColumn dc = c.ColumnEdit is RepositoryItemCheckEdit ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                    dc.DataPropertyName = c.FieldName;
                    dc.HeaderText = c.Caption;
                    dc.Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name;
                    dc.Width = Math.Max(5, c.Width);
                    dc.Tag = c;
                    // Only left-fixed columns freeze; right-fixed ones are just placed last and
                    // scroll with the rest, unlike DevExpress, which pins them to the right edge.
                    dc.Frozen = c.Fixed == FixedStyle.Left;
                    dc.ReadOnly = !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly || c.ColumnEdit?.ReadOnly == true;
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    if (!string.IsNullOrEmpty(c.DisplayFormat.FormatString)) dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString.Replace("{0:", "").Replace("}", "");
                    g.Columns.Add(dc);
                }
                g.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
                g.MultiSelect = OptionsSelection.MultiSelect;
                g.RowHeadersVisible = OptionsView.ShowIndicator;
                g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
                g.AutoSizeRowsMode = OptionsView.RowAutoHeight ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
                g.DataSource = _rows;
                SyncDgvFocusAndSelection();
            }
            catch (Exception) { }
            finally { _syncing = false; }
            GridControl?.UpdateNavigator(this);
        }
        void SyncDgvFocusAndSelection()
        {
            var g = Dgv;
            if (g == null || g.Columns.Count == 0) return;
            bool was = _syncing; _syncing = true;
            try
            {
                if (IsValidRowHandle(_focused) && _focused < g.Rows.Count)
                {
                    var col = g.Columns.Cast<DataGridViewColumn>().FirstOrDefault(c => c.Tag == _focusedColumn) ?? g.Columns[0];
                    if (col.Visible) g.CurrentCell = g.Rows[_focused].Cells[col.Index];
                }
                g.ClearSelection();
                foreach (var h in GetSelectedRows()) if (h >= 0 && h < g.Rows.Count) g.Rows[h].Selected = true;
            }
            catch (Exception) { }
            finally { _syncing = was; }
        }
        void Dgv_CurrentCellChanged(object sender, EventArgs e)
        {
            if (_syncing) return;
            var cell = Dgv.CurrentCell;
            if (cell == null) return;
            var col = ColumnOf(cell.ColumnIndex);
            if (col != _focusedColumn) { var p = _focusedColumn; _focusedColumn = col; FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(p, col)); }
            if (cell.RowIndex != _focused) SetFocused(cell.RowIndex, false);
        }
        void Dgv_SelectionChanged(object sender, EventArgs e)
        {
            if (_syncing || !OptionsSelection.MultiSelect) return;
            _selected.Clear();
            foreach (DataGridViewRow r in Dgv.SelectedRows) if (r.Index < _rows.Count) _selected.Add(KeyOf(_rows[r.Index]));
            SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle));
        }
        void Dgv_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= _rows.Count) return;
            var col = ColumnOf(e.ColumnIndex);
            if (col == null) return;
            var ap = new AppearanceObject();
            ap.Assign(col.AppearanceCell);
            foreach (var fc in FormatConditions)
                if ((fc.ApplyToRow || fc.Column == col) && fc.Column != null && fc.Matches(GetRowCellValue(e.RowIndex, fc.Column))) ap.Assign(fc.Appearance);
            OnCellStyle(e.RowIndex, col, ap);
            if (!ap.ForeColor.IsEmpty) e.CellStyle.ForeColor = ap.ForeColor;
            if (!ap.BackColor.IsEmpty) e.CellStyle.BackColor = ap.BackColor;
            var f = ap.Font ?? e.CellStyle.Font;
            if (f != null && ap.FontStyleDelta != FontStyle.Regular) f = new Font(f, f.Style | ap.FontStyleDelta);
            if (f != null && ap.FontSizeDelta != 0) f = new Font(f.FontFamily, Math.Max(1, f.Size + ap.FontSizeDelta), f.Style);
            if (f != null) e.CellStyle.Font = f;
            if (CustomColumnDisplayText != null && e.Value != null)
            {
                var ce = new CustomColumnDisplayTextEventArgs(e.RowIndex, col, e.Value, Convert.ToString(e.Value));
                CustomColumnDisplayText(this, ce);
                e.Value = ce.DisplayText; e.FormattingApplied = true;
            }
        }
        internal GridColumn ColumnOf(int dgvColumnIndex)
        {
            var g = Dgv;
            return g == null || dgvColumnIndex < 0 || dgvColumnIndex >= g.Columns.Count ? null : g.Columns[dgvColumnIndex].Tag as GridColumn;
        }

        // ---------------- rows and cells ----------------
        static object KeyOf(object row) => row is DataRowView drv ? drv.Row : row;
        internal static object Field(object row, string field) => RepositoryItemLookUpEditBase.Field(row, field);
        public int RowCount => _rows.Count;
        public int DataRowCount => _rows.Count;
        public bool IsValidRowHandle(int rowHandle) => rowHandle >= 0 && rowHandle < _rows.Count;
        public bool IsDataRow(int rowHandle) => IsValidRowHandle(rowHandle);
        /// <summary>
        /// Always false because this stub never makes group rows; DevExpress gives group rows
        /// negative handles when columns are grouped.
        /// </summary>
        public bool IsGroupRow(int rowHandle) => false;
        public bool IsNewItemRow(int rowHandle) => rowHandle == GridControl.NewItemRowHandle;
        public int GetDataSourceRowIndex(int rowHandle) => IsValidRowHandle(rowHandle) && _baseList != null ? _baseList.IndexOf(_rows[rowHandle]) is int i && i >= 0 ? i : IndexInTable(_rows[rowHandle]) : -1;
        int IndexInTable(object row) => row is DataRowView drv ? drv.Row.Table.Rows.IndexOf(drv.Row) : -1;
        public int GetRowHandle(int dataSourceIndex)
        {
            if (_baseList == null || dataSourceIndex < 0 || dataSourceIndex >= _baseList.Count) return GridControl.InvalidRowHandle;
            var key = KeyOf(_baseList[dataSourceIndex]);
            for (int i = 0; i < _rows.Count; i++) if (Equals(KeyOf(_rows[i]), key)) return i;
            return GridControl.InvalidRowHandle;
        }
        public int GetVisibleIndex(int rowHandle) => rowHandle;
        public int GetVisibleRowHandle(int visibleIndex) => IsValidRowHandle(visibleIndex) ? visibleIndex : GridControl.InvalidRowHandle;
        public object GetRow(int rowHandle) => IsValidRowHandle(rowHandle) ? _rows[rowHandle] : null;
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;
        public object GetFocusedRow() => GetRow(_focused);
        public DataRow GetFocusedDataRow() => GetDataRow(_focused);
        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var row = GetRow(rowHandle);
            if (row == null) return null;
            if (row is DataRowView drv) return drv.Row.Table.Columns.Contains(fieldName) ? drv[fieldName] : null;
            return Field(row, fieldName);
        }
        public object GetRowCellValue(int rowHandle, GridColumn column) => column == null ? null : GetRowCellValue(rowHandle, column.FieldName);
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(_focused, fieldName);
        public object GetFocusedRowCellValue(GridColumn column) => GetRowCellValue(_focused, column);
        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            if (column == null) return "";
            var v = GetRowCellValue(rowHandle, column);
            string t = column.DisplayFormat.FormatType != FormatType.None || !string.IsNullOrEmpty(column.DisplayFormat.FormatString) ? column.DisplayFormat.GetDisplayText(v) : EditorsNull(v) ? "" : Convert.ToString(v);
            if (CustomColumnDisplayText != null) { var e = new CustomColumnDisplayTextEventArgs(rowHandle, column, v, t); CustomColumnDisplayText(this, e); t = e.DisplayText; }
            return t;
        }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) => GetRowCellDisplayText(rowHandle, Columns[fieldName] ?? new GridColumn { FieldName = fieldName });
        public string GetFocusedRowCellDisplayText(string fieldName) => GetRowCellDisplayText(_focused, fieldName);
        static bool EditorsNull(object v) => v == null || v == DBNull.Value;
        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var row = GetRow(rowHandle);
            if (row == null) return;
            var col = Columns[fieldName];
            // Raised here from SetRowCellValue, unlike DevExpress, which raises CellValueChanging
            // while the user edits a cell in its editor rather than on SetRowCellValue.
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(rowHandle, col, value));
            _syncing = true;
            try
            {
                if (row is DataRowView drv) drv.Row[fieldName] = value ?? DBNull.Value;
                else TypeDescriptor.GetProperties(row).Find(fieldName, true)?.SetValue(row, value);
            }
            finally { _syncing = false; }
            _rowModified = true;
            Dgv?.InvalidateRow(rowHandle < (Dgv?.Rows.Count ?? 0) ? rowHandle : 0);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, col, value));
        }
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) { if (column != null) SetRowCellValue(rowHandle, column.FieldName, value); }
        public void SetFocusedRowCellValue(string fieldName, object value) => SetRowCellValue(_focused, fieldName, value);
        public void SetFocusedRowCellValue(GridColumn column, object value) => SetRowCellValue(_focused, column, value);
        public void SetFocusedValue(object value) => SetRowCellValue(_focused, _focusedColumn, value);
        public object GetFocusedValue() => GetRowCellValue(_focused, _focusedColumn);
        public object EditingValue { get => GetFocusedValue(); set => SetFocusedValue(value); }
        public object FocusedValue => GetFocusedValue();

        /// <summary>Ends the edit of the focused row: ValidateRow, then RowUpdated when it was changed.</summary>
        public override bool UpdateCurrentRow()
        {
            Dgv?.EndEdit();
            var row = GetRow(_focused);
            if (row is DataRowView drv && drv.IsEdit) { _rowModified = true; drv.EndEdit(); }
            if (!_rowModified) return true;
            var ve = new ValidateRowEventArgs(_focused, row);
            ValidateRow?.Invoke(this, ve);
            if (!ve.Valid) return false;
            _rowModified = false;
            RowUpdated?.Invoke(this, new RowObjectEventArgs(_focused, row));
            return true;
        }
        public bool PostEditor() { Dgv?.EndEdit(); return true; }
        public void CloseEditor() => Dgv?.EndEdit();
        public void HideEditor() => Dgv?.CancelEdit();
        public void ShowEditor() { if (Dgv != null && Dgv.CurrentCell != null) Dgv.BeginEdit(true); }
        public bool IsEditing => Dgv?.IsCurrentCellInEditMode ?? false;
        public void CancelUpdateCurrentRow() { if (GetRow(_focused) is DataRowView drv) drv.CancelEdit(); _rowModified = false; }

        public void DeleteRow(int rowHandle)
        {
            var row = GetRow(rowHandle);
            if (row == null) return;
            _selected.Remove(KeyOf(row));
            if (row is DataRowView drv) drv.Delete();
            else _baseList?.Remove(row);
            RefreshRows();
        }
        public void DeleteSelectedRows()
        {
            var rows = GetSelectedRows().Select(GetRow).Where(r => r != null).ToList();
            _selected.Clear();
            foreach (var row in rows) { if (row is DataRowView drv) drv.Delete(); else _baseList?.Remove(row); }
            RefreshRows();
            SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(CollectionChangeAction.Refresh, GridControl.InvalidRowHandle));
        }
        /// <summary>Adds a row to the source and focuses it.</summary>
        public void AddNewRow()
        {
            // The new row goes straight into the source and gets an ordinary handle, so the
            // focused handle never becomes NewItemRowHandle, unlike DevExpress, which focuses a
            // pending new item row until it is posted.
            if (_baseView != null) { var r = _baseView.Table.NewRow(); _baseView.Table.Rows.Add(r); RefreshRows(); FocusedRowHandle = IndexOfKey(r); }
            else if (_baseList is IBindingList bl && bl.AllowNew) { var o = bl.AddNew(); RefreshRows(); FocusedRowHandle = IndexOfKey(o); }
            InitNewRow?.Invoke(this, new InitNewRowEventArgs(_focused));
        }
        int IndexOfKey(object key) { for (int i = 0; i < _rows.Count; i++) if (Equals(KeyOf(_rows[i]), key)) return i; return GridControl.InvalidRowHandle; }
        public int LocateByValue(string fieldName, object value)
        {
            for (int i = 0; i < _rows.Count; i++) if (Equals(GetRowCellValue(i, fieldName), value) || value != null && Convert.ToString(GetRowCellValue(i, fieldName)) == Convert.ToString(value)) return i;
            return GridControl.InvalidRowHandle;
        }
        /// <summary>
        /// Searches from row 0, unlike DevExpress, which starts at startRowHandle; when the first
        /// match lies before startRowHandle the result is InvalidRowHandle even if a later row
        /// matches.
        /// </summary>
        public int LocateByValue(int startRowHandle, GridColumn column, object value) { int i = LocateByValue(column.FieldName, value); return i >= startRowHandle ? i : GridControl.InvalidRowHandle; }
        public override void RefreshData() => RefreshRows();
        public void RefreshRow(int rowHandle) { if (Dgv != null && rowHandle >= 0 && rowHandle < Dgv.Rows.Count) Dgv.InvalidateRow(rowHandle); }

        // ---------------- focus ----------------
        public int FocusedRowHandle { get => _focused; set => SetFocused(value, true); }
        void SetFocused(int value, bool syncDgv)
        {
            if (value != GridControl.InvalidRowHandle && !IsValidRowHandle(value)) value = _rows.Count == 0 ? GridControl.InvalidRowHandle : Math.Max(0, Math.Min(value, _rows.Count - 1));
            if (value == _focused) return;
            int prev = _focused;
            _focused = value;
            if (syncDgv) SyncDgvFocusAndSelection();
            GridControl?.UpdateNavigator(this);
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, value));
            FocusedRowObjectChanged?.Invoke(this, EventArgs.Empty);
            if (!OptionsSelection.MultiSelect) SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(CollectionChangeAction.Refresh, value));
        }
        public GridColumn FocusedColumn
        {
            get => _focusedColumn ?? Columns.Visible.FirstOrDefault();
            set { var p = _focusedColumn; _focusedColumn = value; SyncDgvFocusAndSelection(); if (p != value) FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(p, value)); }
        }
        public void MoveFirst() => FocusedRowHandle = 0;
        public void MoveLast() => FocusedRowHandle = _rows.Count - 1;
        public void MoveNext() => FocusedRowHandle = _focused + 1;
        public void MovePrev() => FocusedRowHandle = Math.Max(0, _focused - 1);
        public void MoveBy(int delta) => FocusedRowHandle = _focused + delta;
        public bool IsFirstRow => _focused == 0;
        public bool IsLastRow => _focused == _rows.Count - 1;
        /// <summary>
        /// Setting it does not scroll in this stub, unlike DevExpress; MakeRowVisible is what moves
        /// the DataGridView here.
        /// </summary>
        public int TopRowIndex { get; set; }
        public void MakeRowVisible(int rowHandle) { if (Dgv != null && rowHandle >= 0 && rowHandle < Dgv.Rows.Count) try { Dgv.FirstDisplayedScrollingRowIndex = rowHandle; } catch (Exception) { } }
        /// <summary>
        /// Empty, unlike DevExpress, which scrolls the column into view.
        /// </summary>
        public void MakeColumnVisible(GridColumn column) { }

        // ---------------- selection ----------------
        void ClearSelectionSilently() => _selected.Clear();
        /// <summary>The selected row handles; without MultiSelect the focused row.</summary>
        public int[] GetSelectedRows()
        {
            if (!OptionsSelection.MultiSelect) return IsValidRowHandle(_focused) ? new[] { _focused } : new int[0];
            var r = new List<int>();
            for (int i = 0; i < _rows.Count; i++) if (_selected.Contains(KeyOf(_rows[i]))) r.Add(i);
            return r.ToArray();
        }
        public int SelectedRowsCount => GetSelectedRows().Length;
        public bool IsRowSelected(int rowHandle) => GetSelectedRows().Contains(rowHandle);
        public void SelectRow(int rowHandle) { if (!IsValidRowHandle(rowHandle)) return; if (!OptionsSelection.MultiSelect) { FocusedRowHandle = rowHandle; return; } _selected.Add(KeyOf(_rows[rowHandle])); SelectionDone(rowHandle); }
        public void UnselectRow(int rowHandle) { if (!IsValidRowHandle(rowHandle)) return; _selected.Remove(KeyOf(_rows[rowHandle])); SelectionDone(rowHandle); }
        public void SelectRange(int startRowHandle, int endRowHandle) { for (int i = Math.Min(startRowHandle, endRowHandle); i <= Math.Max(startRowHandle, endRowHandle); i++) if (IsValidRowHandle(i)) _selected.Add(KeyOf(_rows[i])); SelectionDone(GridControl.InvalidRowHandle); }
        public void SelectAll() { if (!OptionsSelection.MultiSelect) return; foreach (var r in _rows) _selected.Add(KeyOf(r)); SelectionDone(GridControl.InvalidRowHandle); }
        public void ClearSelection() { _selected.Clear(); SelectionDone(GridControl.InvalidRowHandle); }
        public void InvertRowSelection(int rowHandle) { if (IsRowSelected(rowHandle)) UnselectRow(rowHandle); else SelectRow(rowHandle); }
        void SelectionDone(int rowHandle)
        {
            SyncDgvFocusAndSelection();
            SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(CollectionChangeAction.Refresh, rowHandle));
        }

        // ---------------- filter and find ----------------
        public string ActiveFilterString
        {
            get
            {
                var col = ActiveFilter.Expression;
                if (string.IsNullOrEmpty(_filterString)) return col;
                return string.IsNullOrEmpty(col) ? _filterString : "(" + _filterString + ") AND " + col;
            }
            set
            {
                foreach (var c in Columns) c.FilterInfo = ColumnFilterInfo.Empty;
                _filterString = value ?? "";
                RefreshRows();
                ColumnFilterChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public DevExpress.Data.Filtering.CriteriaOperator ActiveFilterCriteria { get => DevExpress.Data.Filtering.CriteriaOperator.Parse(ActiveFilterString); set => ActiveFilterString = value?.ToString(); }
        public string RowFilter => ActiveFilterString;
        public void ClearColumnsFilter() { foreach (var c in Columns) c.FilterInfo = ColumnFilterInfo.Empty; _filterString = ""; RefreshRows(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }
        /// <summary>
        /// Empty, since this stub keeps no column errors; DevExpress clears the errors set on the
        /// row's cells.
        /// </summary>
        public void ClearColumnErrors() { }
        public void ClearSorting() { foreach (var c in Columns) c.SetSort(ColumnSortOrder.None, -1); RefreshRows(); }
        public string FindFilterText { get => _findText; set { _findText = value ?? ""; RefreshRows(); } }
        public void ApplyFindFilter(string text) => FindFilterText = text;
        public void ClearFindFilter() => FindFilterText = "";
        bool _findPanel;
        /// <summary>
        /// The find panel is only a flag in this stub and nothing is shown, unlike DevExpress;
        /// searching works through FindFilterText.
        /// </summary>
        public bool FindPanelVisible { get => _findPanel; set => _findPanel = value; }
        public bool IsFindPanelVisible => _findPanel;
        public void ShowFindPanel() => _findPanel = true;
        public void HideFindPanel() => _findPanel = false;
        /// <summary>Raises FilterEditorCreated with a filter control holding the current filter.</summary>
        public void ShowFilterEditor(GridColumn defaultColumn)
        {
            var fc = new DevExpress.XtraEditors.FilterControl { FilterString = ActiveFilterString };
            var e = new FilterControlEventArgs(fc);
            FilterEditorCreated?.Invoke(this, e);
            if (!e.ShowFilterEditor) return;
            using (var f = new Form { Text = "Filter", Width = 500, Height = 300, StartPosition = FormStartPosition.CenterParent })
            {
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
                fc.Dock = DockStyle.Fill;
                f.Controls.Add(fc); f.Controls.Add(ok); f.AcceptButton = ok;
                if (f.ShowDialog(GridControl?.FindForm()) == DialogResult.OK) ActiveFilterString = fc.FilterString;
            }
        }

        // ---------------- groups and summaries ----------------
        /// <summary>Set by the designers after SortInfo: its first columns become the groups.</summary>
        public int GroupCount
        {
            get => Columns.Count(c => c.GroupIndex >= 0);
            set { for (int i = 0; i < value && i < SortInfo.Count; i++) SortInfo[i].Column.GroupIndex = i; }
        }
        /// <summary>
        /// Both are empty because there are no group rows to expand or collapse here.
        /// </summary>
        public void ExpandAllGroups() { }
        public void CollapseAllGroups() { }
        internal object ComputeSummary(GridSummaryItem item)
        {
            var vals = Enumerable.Range(0, _rows.Count).Select(i => GetRowCellValue(i, item.FieldName)).ToList();
            var nums = vals.Where(v => v != null && v != DBNull.Value).Select(v => { try { return (decimal?)Convert.ToDecimal(v); } catch (Exception) { return null; } }).Where(d => d.HasValue).Select(d => d.Value).ToList();
            switch (item.SummaryType)
            {
                case SummaryItemType.Count: return vals.Count;
                case SummaryItemType.Sum: return nums.Sum();
                case SummaryItemType.Min: return nums.Count == 0 ? (object)null : nums.Min();
                case SummaryItemType.Max: return nums.Count == 0 ? (object)null : nums.Max();
                case SummaryItemType.Average: return nums.Count == 0 ? (object)null : nums.Average();
                // Raises only Start and Finalize, unlike DevExpress, which also raises a Calculate
                // stage once per data row; handlers that build the total during Calculate return
                // whatever TotalValue holds.
                case SummaryItemType.Custom:
                    var e = new CustomSummaryEventArgs { Item = item, IsTotalSummary = true, SummaryProcess = CustomSummaryProcess.Start };
                    CustomSummaryCalculate?.Invoke(this, e);
                    e.SummaryProcess = CustomSummaryProcess.Finalize;
                    CustomSummaryCalculate?.Invoke(this, e);
                    return e.TotalValue;
                default: return null;
            }
        }
        public void UpdateTotalSummary() { }
        public void UpdateGroupSummary() { }

        // ---------------- layout file ----------------
        /// <summary>Writes the columns' order, visibility, width, sort, group and the filter as XML.</summary>
        public override void SaveLayoutToXml(string xmlFile)
        {
            var dir = Path.GetDirectoryName(xmlFile);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            using (var s = File.Create(xmlFile)) SaveLayoutToStream(s);
        }
        /// <summary>
        /// Writes only column order, size, fixing, sort, group and filters in this stub's own
        /// shape, unlike DevExpress's layout files, which hold many more view and column
        /// properties.
        /// </summary>
        public override void SaveLayoutToStream(Stream stream)
        {
            var doc = new XDocument(new XElement("XtraSerializer",
                new XAttribute("version", "1.0"), new XAttribute("application", "View"),
                new XElement("Columns", Columns.Select(c => new XElement("Column",
                    new XAttribute("Name", c.Name ?? ""), new XAttribute("FieldName", c.FieldName),
                    new XAttribute("Caption", c.Caption ?? ""), new XAttribute("VisibleIndex", c.VisibleIndex),
                    new XAttribute("Width", c.Width), new XAttribute("Fixed", c.Fixed),
                    new XAttribute("SortOrder", c.SortOrder), new XAttribute("SortIndex", c.SortIndex),
                    new XAttribute("GroupIndex", c.GroupIndex)))),
                new XElement("ActiveFilterString", _filterString),
                new XElement("ColumnFilters", Columns.Where(c => !string.IsNullOrEmpty(c.FilterInfo.FilterString)).Select(c =>
                    new XElement("Filter", new XAttribute("FieldName", c.FieldName), c.FilterInfo.FilterString)))));
            doc.Save(stream);
        }
        public override void RestoreLayoutFromXml(string xmlFile) { using (var s = File.OpenRead(xmlFile)) RestoreLayoutFromStream(s); }
        /// <summary>Applies a saved layout to the columns with the same field name.</summary>
        public override void RestoreLayoutFromStream(Stream stream)
        {
            var doc = XDocument.Load(stream);
            BeginUpdate();
            try
            {
                var saved = doc.Root.Element("Columns")?.Elements("Column").ToList() ?? new List<XElement>();
                foreach (var x in saved)
                {
                    // Saved columns are matched by FieldName here, unlike DevExpress, which
                    // matches them by the column's Name.
                    var c = Columns.ColumnByFieldName((string)x.Attribute("FieldName"));
                    if (c == null) continue;
                    c.Caption = (string)x.Attribute("Caption");
                    c.Width = (int)x.Attribute("Width");
                    c.Fixed = (FixedStyle)Enum.Parse(typeof(FixedStyle), (string)x.Attribute("Fixed"));
                    c._sortOrder = (ColumnSortOrder)Enum.Parse(typeof(ColumnSortOrder), (string)x.Attribute("SortOrder"));
                    c._sortIndex = (int)x.Attribute("SortIndex");
                    c.GroupIndex = (int)x.Attribute("GroupIndex");
                    c.VisibleIndex = -1;
                }
                foreach (var x in saved.Where(x => (int)x.Attribute("VisibleIndex") >= 0).OrderBy(x => (int)x.Attribute("VisibleIndex")))
                {
                    var c = Columns.ColumnByFieldName((string)x.Attribute("FieldName"));
                    if (c != null) c.VisibleIndex = Columns.Visible.Count;
                }
                _filterString = (string)doc.Root.Element("ActiveFilterString") ?? "";
                foreach (var f in doc.Root.Element("ColumnFilters")?.Elements("Filter") ?? Enumerable.Empty<XElement>())
                {
                    var c = Columns.ColumnByFieldName((string)f.Attribute("FieldName"));
                    if (c != null) c.FilterInfo = new ColumnFilterInfo(f.Value);
                }
            }
            finally { EndUpdate(); }
            RefreshRows();
        }
        /// <summary>
        /// Both are empty, unlike DevExpress, which saves and restores the layout under the given
        /// registry path.
        /// </summary>
        public void SaveLayoutToRegistry(string path) { }
        public void RestoreLayoutFromRegistry(string path) { }

        // ---------------- export ----------------
        IEnumerable<GridColumn> ExportColumns => Columns.Visible.ToList();
        internal List<string[]> ExportTable()
        {
            var cols = ExportColumns.ToList();
            var t = new List<string[]> { cols.Select(c => c.Caption).ToArray() };
            for (int i = 0; i < _rows.Count; i++) t.Add(cols.Select(c => GetRowCellDisplayText(i, c)).ToArray());
            return t;
        }
        public void ExportToXlsx(string path) => DevExpress.XtraPrinting.SimpleExport.WriteXlsx(path, ExportTable());
        public void ExportToXls(string path) => DevExpress.XtraPrinting.SimpleExport.WriteXml2003(path, ExportTable());
        public void ExportToXlsx(string path, DevExpress.XtraPrinting.XlsxExportOptions options) => ExportToXlsx(path);
        public void ExportToXls(string path, DevExpress.XtraPrinting.XlsExportOptions options) => ExportToXls(path);
        public void ExportToCsv(string path) => DevExpress.XtraPrinting.SimpleExport.WriteCsv(path, ExportTable());
        public void ExportToPdf(string path) => DevExpress.XtraPrinting.SimpleExport.WritePdf(path, ExportTable().Select(r => string.Join("  |  ", r)).ToList());
        public void ShowPrintPreview() => DevExpress.XtraPrinting.SimpleExport.ShowPreview(GridControl?.FindForm(), ViewCaption, ExportTable().Select(r => string.Join("\t", r)).ToList());
        public void Print() => ShowPrintPreview();
        /// <summary>
        /// Copies no header line, unlike DevExpress, which by default copies the column captions
        /// first, as CopyToClipboardWithColumnHeaders set to true asks.
        /// </summary>
        public void CopyToClipboard() { var rows = GetSelectedRows(); var cols = ExportColumns.ToList(); Clipboard.SetText(string.Join(Environment.NewLine, rows.Select(r => string.Join("\t", cols.Select(c => GetRowCellDisplayText(r, c)))))); }
        /// <summary>
        /// Both overloads are empty, and CalcColumnBestWidth returns the current width, unlike
        /// DevExpress, which measures cell content.
        /// </summary>
        public void BestFitColumns() { }
        public void BestFitColumns(bool onlyVisible) { }
        public int CalcColumnBestWidth(GridColumn column) => column?.Width ?? 0;
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum GridMultiSelectMode { RowSelect, CellSelect, CheckBoxRowSelect }
    public enum GridState { Normal, Editing, Sizing, ColumnDragging, Selection, IncrementalSearch, Scrolling, FilterPanelActiveButtonPressed }
    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }
    public enum DetailMode { Default, Classic, Embedded }
    public enum GridMenuType { User, Summary, Column, Group, Row, AutoFilter }

    public class RowCellClickEventArgs : MouseEventArgs
    {
        public RowCellClickEventArgs(int rowHandle, GridColumn column, object cellValue, MouseButtons button, int clicks, Point location)
            : base(button, clicks, location.X, location.Y, 0) { RowHandle = rowHandle; Column = column; CellValue = cellValue; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object CellValue { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);
    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(int rowHandle, MouseButtons button, int clicks, Point location) : base(button, clicks, location.X, location.Y, 0) { RowHandle = rowHandle; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowClickEventHandler(object sender, RowClickEventArgs e);
    public class RowCellStyleEventArgs : EventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance) { RowHandle = rowHandle; Column = column; Appearance = appearance; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);
    public class RowStyleEventArgs : EventArgs
    {
        public RowStyleEventArgs(int rowHandle, AppearanceObject appearance) { RowHandle = rowHandle; Appearance = appearance; }
        public int RowHandle { get; }
        public AppearanceObject Appearance { get; }
        public bool HighPriority { get; set; }
    }
    public delegate void RowStyleEventHandler(object sender, RowStyleEventArgs e);
    public class RowHeightEventArgs : EventArgs
    {
        public RowHeightEventArgs(int rowHandle, int rowHeight) { RowHandle = rowHandle; RowHeight = rowHeight; }
        public int RowHandle { get; }
        public int RowHeight { get; set; }
    }
    public delegate void RowHeightEventHandler(object sender, RowHeightEventArgs e);
    public class IndicatorObjectInfoArgs : DevExpress.Utils.Drawing.ObjectInfoArgs { }
    public class RowIndicatorCustomDrawEventArgs : EventArgs
    {
        public RowIndicatorCustomDrawEventArgs(DevExpress.Utils.Drawing.GraphicsCache cache, int rowHandle, Rectangle bounds)
        { Cache = cache; RowHandle = rowHandle; Bounds = bounds; Info = new IndicatorObjectInfoArgs { Bounds = bounds, Cache = cache }; }
        public DevExpress.Utils.Drawing.GraphicsCache Cache { get; }
        public Graphics Graphics => Cache.Graphics;
        public int RowHandle { get; }
        public Rectangle Bounds { get; }
        public IndicatorObjectInfoArgs Info { get; }
        public DevExpress.Utils.Drawing.ObjectPainter Painter { get; } = new DevExpress.Utils.Drawing.ObjectPainter();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool Handled { get; set; }
    }
    public delegate void RowIndicatorCustomDrawEventHandler(object sender, RowIndicatorCustomDrawEventArgs e);
    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(GridMenuType menuType, DevExpress.XtraGrid.Menu.GridViewMenu menu, GridHitInfo hitInfo, Point point) { MenuType = menuType; Menu = menu; HitInfo = hitInfo; Point = point; }
        public GridMenuType MenuType { get; }
        public DevExpress.XtraGrid.Menu.GridViewMenu Menu { get; set; }
        public GridHitInfo HitInfo { get; }
        public Point Point { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>The grid view: a ColumnView with row events, indicator, summaries and hit tests.</summary>
    public class GridView : ColumnView
    {
        public GridView() { }
        public GridView(GridControl grid) : base(grid) { }
        public string GroupPanelText { get; set; } = "";
        public int RowHeight { get; set; } = -1;
        public int IndicatorWidth { get; set; } = -1;
        public int FooterPanelHeight { get; set; }
        public int DetailHeight { get; set; } = 350;
        public int HorzScrollStep { get; set; }
        public int GroupRowHeight { get; set; }
        public int ColumnPanelRowHeight { get; set; }
        public int RowSeparatorHeight { get; set; }
        public int LevelIndent { get; set; }
        public ScrollVisibility HorzScrollVisibility { get; set; }
        public ScrollVisibility VertScrollVisibility { get; set; }
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public Rectangle CustomizationFormBounds { get; set; }
        /// <summary>
        /// Only Normal or Editing is reported, unlike DevExpress, which also reports sizing,
        /// dragging, scrolling and other states.
        /// </summary>
        public GridState State => IsEditing ? GridState.Editing : GridState.Normal;
        public string NewItemRowText { get; set; }
        public event RowCellClickEventHandler RowCellClick;
        public event RowClickEventHandler RowClick;
        public event RowCellStyleEventHandler RowCellStyle;
        public event RowStyleEventHandler RowStyle;
        public event RowIndicatorCustomDrawEventHandler CustomDrawRowIndicator;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event RowHeightEventHandler CalcRowHeight;
        /// <summary>
        /// Never raised in this stub, unlike DevExpress, which raises it as each cell is painted.
        /// </summary>
        public event EventHandler CustomDrawCell;

        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo { HitPoint = pt };
            var g = Dgv;
            if (g == null) return hi;
            var p = g.PointToClient(GridControl.PointToScreen(pt));
            var ht = g.HitTest(p.X, p.Y);
            switch (ht.Type)
            {
                case DataGridViewHitTestType.Cell: hi.HitTest = GridHitTest.RowCell; hi.RowHandle = ht.RowIndex; hi.Column = ColumnOf(ht.ColumnIndex); break;
                case DataGridViewHitTestType.RowHeader: hi.HitTest = GridHitTest.RowIndicator; hi.RowHandle = ht.RowIndex; break;
                case DataGridViewHitTestType.ColumnHeader: hi.HitTest = GridHitTest.Column; hi.Column = ColumnOf(ht.ColumnIndex); break;
                default: hi.HitTest = GridHitTest.EmptyRow; break;
            }
            return hi;
        }
        public GridHitInfo CalcHitInfo(int x, int y) => CalcHitInfo(new Point(x, y));

        protected override void OnCellStyle(int rowHandle, GridColumn column, AppearanceObject appearance)
        {
            RowStyle?.Invoke(this, new RowStyleEventArgs(rowHandle, appearance));
            RowCellStyle?.Invoke(this, new RowCellStyleEventArgs(rowHandle, column, appearance));
        }
        protected override void OnGridCellClick(int rowHandle, GridColumn column, MouseButtons button)
        {
            var p = Dgv.PointToClient(Control.MousePosition);
            RowClick?.Invoke(this, new RowClickEventArgs(rowHandle, button, 1, p));
            RowCellClick?.Invoke(this, new RowCellClickEventArgs(rowHandle, column, GetRowCellValue(rowHandle, column), button, 1, p));
        }
        protected override void OnGridRowPostPaint(DataGridViewRowPostPaintEventArgs e)
        {
            if (CustomDrawRowIndicator == null || !OptionsView.ShowIndicator) return;
            var r = new Rectangle(e.RowBounds.Left, e.RowBounds.Top, Dgv.RowHeadersWidth, e.RowBounds.Height);
            var cache = new DevExpress.Utils.Drawing.GraphicsCache(e.Graphics);
            try { CustomDrawRowIndicator(this, new RowIndicatorCustomDrawEventArgs(cache, e.RowIndex, r)); } catch (Exception) { }
        }
        protected override void OnGridMouseUp(MouseEventArgs e)
        {
            // Only row hits get a menu, and it starts empty; column header, footer and group panel
            // hits pass a null menu, unlike DevExpress, which supplies those menus with built-in
            // items.
            if (e.Button != MouseButtons.Right || PopupMenuShowing == null) return;
            var pt = GridControl.PointToClient(Dgv.PointToScreen(e.Location));
            var hi = CalcHitInfo(pt);
            if (hi.InRow) FocusedRowHandle = hi.RowHandle;
            var menu = new DevExpress.XtraGrid.Menu.GridViewMenu(this);
            var pe = new PopupMenuShowingEventArgs(hi.InRow ? GridMenuType.Row : GridMenuType.User, hi.InRow ? menu : null, hi, pt);
            PopupMenuShowing(this, pe);
            if (pe.Allow && pe.Menu != null && pe.Menu.Items.Count > 0) pe.Menu.Show(GridControl, pt);
        }
        public int GetRowHeight(int rowHandle)
        {
            var e = new RowHeightEventArgs(rowHandle, RowHeight);
            CalcRowHeight?.Invoke(this, e);
            return e.RowHeight;
        }
        /// <summary>
        /// Both are empty, unlike DevExpress, which shows and hides the column customization form.
        /// </summary>
        public void ShowCustomization() { }
        public void HideCustomization() { }
        public bool IsRowVisible(int rowHandle) => IsValidRowHandle(rowHandle);
        /// <summary>
        /// Both are empty because this stub has no master-detail rows.
        /// </summary>
        public void ExpandMasterRow(int rowHandle) { }
        public void CollapseMasterRow(int rowHandle) { }
        public void FocusInvalidRow() => FocusedRowHandle = GridControl.InvalidRowHandle;
    }

    /// <summary>Appearances of the parts of a grid or tree view; plain holders.</summary>
    public class GridViewAppearances : DevExpress.XtraGrid.Views.Base.GridViewAppearances { }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public class GridViewAppearances
    {
        public AppearanceObject Caption { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButton { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject CustomizationFormHint { get; } = new AppearanceObject();
        public AppearanceObject DetailTip { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject FilterCloseButton { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject HotTrackedRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
        public AppearanceObject ViewCaption { get; } = new AppearanceObject();
        public AppearanceObject TreeLine { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel2 { get; } = new AppearanceObject();
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, Row, RowCell, RowIndicator, EmptyRow, Column, ColumnButton, ColumnEdge, GroupPanel, GroupPanelColumn, Footer, RowFooter, FilterPanel, RowDetail, VScrollBar, HScrollBar }
    public class GridRowInfo
    {
        public int RowHandle { get; set; }
    }
    public class GridHitInfo
    {
        public GridHitTest HitTest { get; set; }
        public int RowHandle { get; set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; set; }
        public Point HitPoint { get; set; }
        public bool InRow => RowHandle >= 0;
        public bool InRowCell => HitTest == GridHitTest.RowCell;
        public bool InColumn => HitTest == GridHitTest.Column;
        public bool InColumnPanel => HitTest == GridHitTest.Column;
        public bool InGroupPanel => HitTest == GridHitTest.GroupPanel;
        public bool InFilterPanel => HitTest == GridHitTest.FilterPanel;
        /// <summary>
        /// Always true in this stub, unlike DevExpress, where hit info can be invalid.
        /// </summary>
        public bool IsValid => true;
        public GridRowInfo RowInfo => InRow ? new GridRowInfo { RowHandle = RowHandle } : null;
    }
}

namespace DevExpress.XtraGrid.Menu
{
    public class GridViewMenu : DevExpress.Utils.Menu.DXPopupMenu
    {
        public GridViewMenu(GridView view) { View = view; }
        public GridView View { get; }
    }
}

namespace DevExpress.XtraGrid.Views.Tile
{
    public class KanbanGroup
    {
        public object GroupValue { get; set; }
        public string Caption { get; set; }
    }
    public class KanbanGroupFooterButton
    {
        public DefaultBoolean Visible { get; set; }
        public string Text { get; set; }
    }
    public class TileViewOptionsKanban
    {
        public List<KanbanGroup> Groups { get; } = new List<KanbanGroup>();
        public DefaultBoolean ShowGroupBackground { get; set; }
        public KanbanGroupFooterButton GroupFooterButton { get; } = new KanbanGroupFooterButton();
    }
    /// <summary>A card view; its rows are those of ColumnView, kanban options plain.</summary>
    public class TileView : ColumnView
    {
        public TileViewOptionsKanban OptionsKanban { get; } = new TileViewOptionsKanban();
    }
}

namespace DevExpress.XtraGrid.Views.Layout
{
    /// <summary>
    /// Shows its records as plain grid rows, unlike DevExpress, which lays each record out as a
    /// card; the same holds for CardView below.
    /// </summary>
    public class LayoutView : ColumnView { }
}

namespace DevExpress.XtraGrid.Views.Card
{
    public class CardView : ColumnView { }
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType { None, Default, Information, Warning, Critical, User1 }
    /// <summary>Shows an error mark next to a control; a WinForms ErrorProvider.</summary>
    public class DXErrorProvider : ErrorProvider
    {
        public DXErrorProvider() { }
        public DXErrorProvider(IContainer container) : base(container) { }
        /// <summary>
        /// The error type is dropped, unlike DevExpress, which picks the icon by type.
        /// </summary>
        public void SetError(Control control, string text, ErrorType type) => SetError(control, text);
        /// <summary>
        /// Always false even after SetError, unlike DevExpress, which reports whether any control
        /// has an error.
        /// </summary>
        public bool HasErrors => false;
        /// <summary>
        /// Empty in this stub, unlike DevExpress, which removes every error set.
        /// </summary>
        public void ClearErrors() { }
    }
}

namespace DevExpress.Data.Filtering
{
    public enum FilterCondition { Default, Contains, StartsWith, Like, Equals }
}

namespace DevExpress.Data
{
    internal static class ComparerExt
    {
        internal static IComparer<object> AsGeneric(this System.Collections.Comparer c) => Comparer<object>.Create((a, b) =>
        {
            a = a == DBNull.Value ? null : a; b = b == DBNull.Value ? null : b;
            try { return c.Compare(a, b); } catch (ArgumentException) { return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture); }
        });
    }
}
