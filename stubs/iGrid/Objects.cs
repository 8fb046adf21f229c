// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// rows, columns, cells and column header cells as handed out to callers, and their collections.
// Each object is a handle on the grid's own data (Model.cs), so it follows its row through
// sorting and grouping. Written from the callers in 015, 018, 006 and 017's iGrid.v6.0.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace EvteRio.Windows.iGridLib
{
    public class iGRow
    {
        private readonly iGrid fGrid;
        internal readonly iGRowData fData;

        internal iGRow(iGrid grid, int rowIndex) : this(grid, grid.RowData(rowIndex)) { }
        internal iGRow(iGrid grid, iGRowData data) { fGrid = grid; fData = data; }

        public int Index { get { return fData.Index; } }
        public string Key { get { return fData.Key; } set { fGrid.SetRowKey(fData, value); } }
        public object Tag { get { return fData.Tag; } set { fData.Tag = value; } }
        public int Height { get { return fData.Height; } set { fData.Height = value; fGrid.RowsChanged(); } }
        public int NormalCellHeight { get { return fData.NormalCellHeight; } set { fData.NormalCellHeight = value; } }
        public bool Visible { get { return fData.Visible; } set { if (fData.Visible != value) { fData.Visible = value; fGrid.RowsChanged(); } } }
        public bool Selected { get { return fData.Selected; } set { fGrid.SetRowSelected(fData, value); } }
        public bool Sortable { get { return fData.Sortable; } set { fData.Sortable = value; } }
        public bool Selectable { get { return fData.Selectable; } set { fData.Selectable = value; } }
        public bool Expanded { get { return fData.Expanded; } set { fGrid.SetExpanded(fData, value); } }
        public int Level { get { return fData.Level; } set { fData.Level = value; fGrid.RowsChanged(); } }
        public iGRowType Type { get { return fData.Type; } set { fData.Type = value; fGrid.RowsChanged(); } }
        /// <summary>The row's own cell style, made on first use.</summary>
        public iGCellStyle CellStyle { get { return fData.CellStyle ?? (fData.CellStyle = new iGCellStyle()); } set { fData.CellStyle = value; fGrid.Invalidate(); } }
        public iGRowCellCollection Cells { get { return new iGRowCellCollection(fGrid, fData); } }
        public iGCell RowTextCell { get { return new iGCell(fGrid, fGrid.RowTextCell(fData)); } }
        public bool VisibleParentExpanded { get { return fGrid.ParentsExpanded(fData); } }
        /// <summary>Top of the row in the grid's client area (rows scrolled away give a point outside it).</summary>
        public int Y { get { return fGrid.RowY(fData); } }

        public iGRowPattern Pattern
        {
            get
            {
                return new iGRowPattern
                {
                    Height = fData.Height, NormalCellHeight = fData.NormalCellHeight, Visible = fData.Visible, Sortable = fData.Sortable,
                    Selectable = fData.Selectable, Level = fData.Level, Type = fData.Type, Tag = fData.Tag, CellStyle = fData.CellStyle
                };
            }
            set
            {
                fData.Height = value.Height; fData.NormalCellHeight = value.NormalCellHeight; fData.Visible = value.Visible;
                fData.Sortable = value.Sortable; fData.Selectable = value.Selectable; fData.Level = value.Level; fData.Type = value.Type;
                fData.Tag = value.Tag; fData.CellStyle = value.CellStyle;
                fGrid.RowsChanged();
            }
        }

        public void EnsureVisible() { fGrid.EnsureRowVisible(fData); }
        internal void AutoHeight() { Height = fGrid.PreferredRowHeight(fData); }
    }

    public class iGCol
    {
        private readonly iGrid fGrid;
        internal readonly iGColData fData;

        internal iGCol(iGrid grid, iGColData data) { fGrid = grid; fData = data; }

        public int Index { get { return fData.Index; } }
        public string Key { get { return fData.Key; } set { fGrid.SetColKey(fData, value); } }
        public object Text { get { return fData.HdrCell(0).Value; } set { fData.HdrCell(0).Value = value; fGrid.Invalidate(); } }
        public object Tag { get { return fData.Tag; } set { fData.Tag = value; } }
        public int Width { get { return fData.Width; } set { fData.Width = Math.Max(0, value); fGrid.LayoutChanged(); } }
        public bool Visible { get { return fData.Visible; } set { if (fData.Visible != value) { fData.Visible = value; fGrid.LayoutChanged(); } } }
        public int Order { get { return fData.Order; } set { fGrid.SetColOrder(fData, value); } }
        public bool AllowSizing { get { return fData.AllowSizing; } set { fData.AllowSizing = value; } }
        public bool AllowMoving { get { return fData.AllowMoving; } set { fData.AllowMoving = value; } }
        public bool AllowGrouping { get { return fData.AllowGrouping; } set { fData.AllowGrouping = value; } }
        public bool IncludeInSelect { get { return fData.IncludeInSelect; } set { fData.IncludeInSelect = value; } }
        public bool ShowWhenGrouped { get { return fData.ShowWhenGrouped; } set { fData.ShowWhenGrouped = value; } }
        public iGSortType SortType { get { return fData.SortType; } set { fData.SortType = value; } }
        public iGSortOrder SortOrder { get { return fData.SortOrder; } set { fData.SortOrder = value; } }
        public iGCellStyle CellStyle { get { return fData.CellStyle; } set { fData.CellStyle = value ?? new iGCellStyle(); fGrid.Invalidate(); } }
        public iGColHdrStyle ColHdrStyle { get { return fData.ColHdrStyle; } set { fData.ColHdrStyle = value ?? new iGColHdrStyle(); fGrid.Invalidate(); } }
        /// <summary>Position of the column among the grouped columns, or -1.</summary>
        public int GroupIndex { get { return fGrid.GroupObject.IndexOf(fData); } }
        public iGColCellCollection Cells { get { return new iGColCellCollection(fGrid, fData); } }

        public void Move(int order) { Order = order; }
        public int AutoWidth() { return AutoWidth(true); }
        /// <summary>Sets the width that shows the header and (with cells) every cell's text whole.</summary>
        public int AutoWidth(bool cells) { return Width = fGrid.PreferredColWidth(fData, cells); }
    }

    public class iGCell
    {
        private readonly iGrid fGrid;
        internal readonly iGCellData fData;

        internal iGCell(iGrid grid, int rowIndex, int colIndex) : this(grid, grid.CellData(rowIndex, colIndex)) { }
        internal iGCell(iGrid grid, iGCellData data) { fGrid = grid; fData = data; }

        public int RowIndex { get { return fData.Row.Index; } }
        public int ColIndex { get { return fData.ColIndex; } }
        public iGRow Row { get { return new iGRow(fGrid, fData.Row); } }
        public iGCol Col { get { return fData.Col == null ? null : new iGCol(fGrid, fData.Col); } }
        public string ColKey { get { return fData.Col == null ? null : fData.Col.Key; } }
        public object Value { get { return fData.Value; } set { fData.Value = value; fGrid.CellChanged(fData); } }
        public object AuxValue { get { return fData.AuxValue; } set { fData.AuxValue = value; } }
        public int ImageIndex { get { return fData.ImageIndex; } set { fData.ImageIndex = value; fGrid.CellChanged(fData); } }
        public string Text { get { return fGrid.CellText(fData); } }
        public bool Selected { get { return fData.Selected; } set { fGrid.SetCellSelected(fData, value); } }
        /// <summary>A style shared with other cells; while none is set, the cell's own (the code sets Style.Font on cells it gave no style).</summary>
        public iGCellStyle Style { get { return fData.Style ?? fData.OwnStyle; } set { fData.Style = value; fGrid.CellChanged(fData); } }
        public Rectangle Bounds { get { return fGrid.CellBounds(fData); } }

        // Looks set on the cell alone (they go to its own style, not to a shared one).
        public Color BackColor { get { return fData.Own == null ? Color.Empty : fData.Own.BackColor; } set { fData.OwnStyle.BackColor = value; fGrid.CellChanged(fData); } }
        public Color ForeColor { get { return fData.Own == null ? Color.Empty : fData.Own.ForeColor; } set { fData.OwnStyle.ForeColor = value; fGrid.CellChanged(fData); } }
        public Font Font { get { return fData.Own == null ? null : fData.Own.Font; } set { fData.OwnStyle.Font = value; fGrid.CellChanged(fData); } }
        public iGContentAlignment TextAlign { get { return fData.Own == null ? iGContentAlignment.NotSet : fData.Own.TextAlign; } set { fData.OwnStyle.TextAlign = value; fGrid.CellChanged(fData); } }
        public iGContentAlignment ImageAlign { get { return fData.Own == null ? iGContentAlignment.NotSet : fData.Own.ImageAlign; } set { fData.OwnStyle.ImageAlign = value; fGrid.CellChanged(fData); } }
        public string FormatString { get { return fData.Own == null ? null : fData.Own.FormatString; } set { fData.OwnStyle.FormatString = value; fGrid.CellChanged(fData); } }
        public iGBool ReadOnly { get { return fData.Own == null ? iGBool.NotSet : fData.Own.ReadOnly; } set { fData.OwnStyle.ReadOnly = value; } }
        public iGCellType Type { get { return fData.Own == null ? iGCellType.NotSet : fData.Own.Type; } set { fData.OwnStyle.Type = value; fGrid.CellChanged(fData); } }
        public iGCellTypeFlags TypeFlags { get { return fData.Own == null ? iGCellTypeFlags.NotSet : fData.Own.TypeFlags; } set { fData.OwnStyle.TypeFlags = value; fGrid.CellChanged(fData); } }
        public iGEmptyStringAs EmptyStringAs { get { return fData.Own == null ? iGEmptyStringAs.NotSet : fData.Own.EmptyStringAs; } set { fData.OwnStyle.EmptyStringAs = value; } }
        public Type ValueType { get { return fData.Own == null ? null : fData.Own.ValueType; } set { fData.OwnStyle.ValueType = value; } }

        // What the cell shows once its row, column and grid styles are taken in.
        public iGCellType EffectiveType { get { return fGrid.EffectiveType(fData); } }
        public iGCellTypeFlags EffectiveTypeFlags { get { return fGrid.EffectiveTypeFlags(fData); } }
        public Color EffectiveBackColor { get { return fGrid.EffectiveBackColor(fData); } }

        // The stand-in keeps the span it is given but merges no cells: each cell is its own span root.
        public int SpanRows { get { return fData.SpanRows; } set { fData.SpanRows = value; } }
        public int SpanCols { get { return fData.SpanCols; } set { fData.SpanCols = value; } }
        public iGCell SpanRoot { get { return this; } }
    }

    public class iGColHdr
    {
        private readonly iGrid fGrid;
        private readonly int fRowIndex;
        private readonly iGColData fCol;

        internal iGColHdr(iGrid grid, int rowIndex, int colIndex) { fGrid = grid; fRowIndex = rowIndex; fCol = grid.ColData(colIndex); }

        public int RowIndex { get { return fRowIndex; } }
        public int ColIndex { get { return fCol.Index; } }
        public object Value { get { return fCol.HdrCell(fRowIndex).Value; } set { fCol.HdrCell(fRowIndex).Value = value; fGrid.Invalidate(); } }
        /// <summary>The drop-down the header cell opens from its combo button (018's filter box).</summary>
        public IiGDropDownControl DropDownControl { get { return fCol.HdrCell(fRowIndex).DropDownControl; } set { fCol.HdrCell(fRowIndex).DropDownControl = value; fGrid.Invalidate(); } }
        /// <summary>The header cell's own style; it goes before the column's header style.</summary>
        public iGColHdrStyle Style { get { return fCol.HdrCell(fRowIndex).Style; } set { fCol.HdrCell(fRowIndex).Style = value; fGrid.Invalidate(); } }
        /// <summary>
        /// Header cell spans are fixed at one row and one column in this stub, unlike the library,
        /// where a column header cell can span several header rows and columns.
        /// </summary>
        public int SpanRows { get { return 1; } }
        public int SpanCols { get { return 1; } }
        public iGColHdr SpanRoot { get { return this; } }
    }

    public class iGRowCollection : IEnumerable
    {
        private readonly iGrid fGrid;
        internal iGRowCollection(iGrid grid) { fGrid = grid; }

        /// <summary>Setting Count adds rows at the end or removes them from the end.</summary>
        public int Count
        {
            get { return fGrid.fRowCount; }
            set
            {
                if (value < 0) throw new ArgumentOutOfRangeException("value");
                if (value > fGrid.fRowCount) fGrid.InsertRows(fGrid.fRowCount, value - fGrid.fRowCount);
                else fGrid.RemoveRows(value, fGrid.fRowCount - value);
            }
        }
        public iGRow this[int index] { get { return new iGRow(fGrid, index); } }
        public iGRow this[string key] { get { return new iGRow(fGrid, fGrid.RowData(key)); } }
        public iGRow Add() { return new iGRow(fGrid, fGrid.InsertRows(fGrid.fRowCount, 1)); }
        /// <summary>Adds count rows and returns the first.</summary>
        public iGRow AddRange(int count) { return new iGRow(fGrid, fGrid.InsertRows(fGrid.fRowCount, count)); }
        public iGRow Insert(int index) { return new iGRow(fGrid, fGrid.InsertRows(index, 1)); }
        public void RemoveAt(int index) { fGrid.RemoveRows(index, 1); }
        public void Clear() { fGrid.ClearRows(); }
        public void ExpandAll() { fGrid.SetAllExpanded(true); }
        public void CollapseAll() { fGrid.SetAllExpanded(false); }
        /// <summary>Gives every row the height its contents need.</summary>
        public void AutoHeight() { fGrid.BeginUpdate(); foreach (iGRow r in this) r.AutoHeight(); fGrid.EndUpdate(); }
        /// <summary>The shown row at y (client coordinates), with its top and height; null when none is there.</summary>
        public iGRow FromY(int y, out int top, out int height)
        {
            var row = fGrid.RowFromY(y, out top, out height);
            return row == null ? null : new iGRow(fGrid, row);
        }
        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < fGrid.fRowCount; i++) yield return new iGRow(fGrid, i);
        }
    }

    public class iGColCollection : IEnumerable
    {
        private readonly iGrid fGrid;
        internal iGColCollection(iGrid grid) { fGrid = grid; }

        public int Count { get { return fGrid.fColCount; } }
        public iGCol this[int index] { get { return new iGCol(fGrid, fGrid.ColData(index)); } }
        public iGCol this[string key] { get { return new iGCol(fGrid, fGrid.ColData(key)); } }
        public bool KeyExists(string key) { return fGrid.ColKeyExists(key); }
        public iGCol FromOrder(int order) { return this[fGrid.fColIdxFromOrd[order]]; }
        public iGCol Add() { return Add(null, null, fGrid.DefaultCol.Width); }
        public iGCol Add(string text, int width) { return Add(null, text, width); }
        private iGCol Add(string key, object text, int width)
        {
            var d = fGrid.DefaultCol;
            var p = new iGColPattern
            {
                Key = key, Text = text, Width = width, Visible = d.Visible, AllowSizing = d.AllowSizing, AllowMoving = d.AllowMoving,
                AllowGrouping = d.AllowGrouping, IncludeInSelect = d.IncludeInSelect, ShowWhenGrouped = d.ShowWhenGrouped, SortType = d.SortType
            };
            return this[fGrid.AddCols(new[] { p })];
        }
        public void AddRange(iGColPattern[] patterns) { fGrid.AddCols(patterns); }
        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < fGrid.fColCount; i++) yield return this[i];
        }
    }

    /// <summary>iGrid.Cells: any cell by row and column.</summary>
    public class iGCellCollection
    {
        private readonly iGrid fGrid;
        internal iGCellCollection(iGrid grid) { fGrid = grid; }
        public iGCell this[int rowIndex, int colIndex] { get { return new iGCell(fGrid, rowIndex, colIndex); } }
        public iGCell this[int rowIndex, string colKey] { get { return new iGCell(fGrid, rowIndex, fGrid.ColData(colKey).Index); } }
        /// <summary>The cell at a point of the client area, or null.</summary>
        public iGCell FromPoint(int x, int y)
        {
            var c = fGrid.CellFromPoint(new Point(x, y));
            return c == null ? null : new iGCell(fGrid, c);
        }
    }

    /// <summary>iGRow.Cells: the cells of one row by column index or key (-1: the row header cell).</summary>
    public class iGRowCellCollection : IEnumerable
    {
        private readonly iGrid fGrid;
        private readonly iGRowData fRow;
        internal iGRowCellCollection(iGrid grid, iGRowData row) { fGrid = grid; fRow = row; }
        public int Count { get { return fRow.Cells.Count; } }
        public iGCell this[int colIndex] { get { return new iGCell(fGrid, colIndex == -2 ? fGrid.RowTextCell(fRow) : fRow.Cell(colIndex)); } }
        public iGCell this[string colKey] { get { return new iGCell(fGrid, fRow.Cells[fGrid.ColData(colKey).Index]); } }
        public IEnumerator GetEnumerator() { return fRow.Cells.Select(c => new iGCell(fGrid, c)).ToList().GetEnumerator(); }
    }

    /// <summary>iGCol.Cells: the cells of one column by row index.</summary>
    public class iGColCellCollection : IEnumerable
    {
        private readonly iGrid fGrid;
        private readonly iGColData fCol;
        internal iGColCellCollection(iGrid grid, iGColData col) { fGrid = grid; fCol = col; }
        public int Count { get { return fGrid.fRowCount; } }
        public iGCell this[int rowIndex]
        {
            get
            {
                var row = fGrid.RowData(rowIndex);
                return new iGCell(fGrid, fCol.Index == -2 ? fGrid.RowTextCell(row) : row.Cells[fCol.Index]);
            }
        }
        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < fGrid.fRowCount; i++) yield return this[i];
        }
    }

    public class iGSelectedRowsCollection : IiGEnumerableCollection, IEnumerable
    {
        private readonly iGrid fGrid;
        private readonly List<iGRowData> fRows;
        private List<iGRowData> fOrdered;
        private int fOrderedVersion = -1;
        internal iGSelectedRowsCollection(iGrid grid, List<iGRowData> rows) { fGrid = grid; fRows = rows; }
        public int Count { get { return fRows.Count; } }
        /// <summary>The selected rows in grid order.</summary>
        public iGRow this[int index] { get { return new iGRow(fGrid, Ordered()[index]); } }
        object IiGEnumerableCollection.this[int index] { get { return this[index]; } }
        public bool Contains(iGRow row) { return row != null && row.fData.Selected && fRows.Contains(row.fData); }
        private List<iGRowData> Ordered()
        {
            if (fOrderedVersion != fGrid.fRowsVersion) { fOrdered = fRows.OrderBy(r => r.Index).ToList(); fOrderedVersion = fGrid.fRowsVersion; }
            return fOrdered;
        }
        public IEnumerator GetEnumerator() { return Ordered().Select(r => new iGRow(fGrid, r)).ToList().GetEnumerator(); }
    }

    public class iGSelectedCellsCollection : IiGEnumerableCollection, IEnumerable
    {
        private readonly iGrid fGrid;
        private readonly List<iGCellData> fCells;
        internal iGSelectedCellsCollection(iGrid grid, List<iGCellData> cells) { fGrid = grid; fCells = cells; }
        public int Count { get { return fCells.Count; } }
        public iGCell this[int index] { get { return new iGCell(fGrid, fCells[index]); } }
        object IiGEnumerableCollection.this[int index] { get { return this[index]; } }
        public IEnumerator GetEnumerator() { return fCells.Select(c => new iGCell(fGrid, c)).ToList().GetEnumerator(); }
    }
}
