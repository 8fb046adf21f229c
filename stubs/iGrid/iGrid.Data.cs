// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the iGrid members that 017's kept iGrid.v6.0.cs and the callers in 015, 018 and 006 use -
// storage of rows, columns and cells, FillWithData, sorting, grouping, selection, the current
// cell and the events. Painting, mouse and keys are in iGrid.View.cs. Written from the callers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Win32;

namespace EvteRio.Windows.iGridLib
{
    public partial class iGrid
    {
        #region Defaults

        private static readonly Color cDefaultBackColor = SystemColors.Window;
        private static readonly Color cDefaultForeColor = SystemColors.WindowText;
        private static readonly Color cDefaultBorderColor = SystemColors.ControlDark;
        private static readonly Color cDefaultForeColorDisabled = SystemColors.GrayText;
        private static readonly Color cDefaultBackColorEvenRows = Color.Empty;
        private static readonly Color cDefaultBackColorOddRows = Color.Empty;
        private static readonly Color cDefaultFocusRectColor1 = SystemColors.WindowText;
        private static readonly Color cDefaultFocusRectColor2 = Color.Empty;
        private static readonly Color cDefaultSelCellsBackColor = SystemColors.Highlight;
        private static readonly Color cDefaultSelCellsForeColor = SystemColors.HighlightText;
        private static readonly Color cDefaultSelCellsBackColorNoFocus = SystemColors.Control;
        private static readonly Color cDefaultSelCellsForeColorNoFocus = SystemColors.ControlText;
        private static readonly Color cDefaultSelRowsBackColor = Color.Empty;
        private static readonly Color cDefaultSelRowsForeColor = Color.Empty;
        private static readonly Color cDefaultSelRowsBackColorNoFocus = Color.Empty;
        private static readonly Color cDefaultSelRowsForeColorNoFocus = Color.Empty;
        private static readonly Color cDefaultCurCellBackColor = Color.Empty;
        private static readonly Color cDefaultCurCellForeColor = Color.Empty;
        private static readonly Color cDefaultCurCellBackColorNoFocus = Color.Empty;
        private static readonly Color cDefaultCurCellForeColorNoFocus = Color.Empty;

        #endregion

        #region Fields the kept iGrid.v6.0.cs reads

        private bool fRowMode;
        private bool fRowModeHasCurCell;
        private bool fSelectInvisibleCells;
        private iGHighlightSelCellItems fHighlightSelCellItems = iGHighlightSelCellItems.None;
        private iGRowSelectionInCellModeTypes fRowSelectionInCellMode = iGRowSelectionInCellModeTypes.None;
        private bool fRowTextVisible;
        private int fRowTextEndColFar = 0;
        internal int fColCount;
        private readonly List<iGCellData> fSelectedCells = new List<iGCellData>();
        private readonly List<iGRowData> fSelectedRows = new List<iGRowData>();
        private iGSelectedCellsCollection fSelectedCellsPublicCollection;
        private iGSelectedRowsCollection fSelectedRowsPublicCollection;
        private iGUIStrings fUIStrings;
        private iGLayout fLayout;
        private iGControlPaintStyle fHeaderControlPaintStyle;
        private iGControlPaintStyle fCellControlPaintStyle;
        private ToolTip fGridToolTip;

        #endregion

        #region Own fields

        internal int fRowCount;
        /// <summary>Counts changes of row order and row selection (the selected-rows list is cached on it).</summary>
        internal int fRowsVersion;
        private int fFrozenRowCount;
        private int fUpdateCount;
        private bool fReadOnly;
        private bool fSingleClickEdit;
        private bool fStaySorted;
        private bool fDrawCustomBackground;
        private bool fAutoResizeCols;
        private bool fScrollGroupRows;
        private bool fStretchComboButton = true;
        private char fPasswordChar;
        private Image fEllipsisButtonGlyph;
        private ImageList fImageList;
        private iGControlPaintAppearance fAppearance = iGControlPaintAppearance.Style3D;
        private System.Drawing.Text.TextRenderingHint fTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault;
        private int fMarginAfterLastCol, fMarginAfterLastRow;
        private iGColPattern fDefaultCol;
        private iGRowPattern fDefaultRow;
        private iGAutoGroupRowPattern fDefaultAutoGroupRow;
        private iGRowCollection fRows;
        private iGColCollection fCols;
        private iGCellCollection fCells;
        private iGHeader fHeader;
        private iGFooter fFooter;
        private iGRowHeader fRowHeader;
        private iGGroupBox fGroupBox;
        private iGGridLines fGridLines;
        private iGFrozenArea fFrozenArea;
        private iGTreeLines fTreeLines;
        private iGSortObject fSortObject;
        private iGGroupObject fGroupObject;
        private iGSearchAsType fSearchAsType;
        private iGScrollBarSettings fScrollBarSettings;
        private iGCellStyle[] fGroupRowLevelStyles;
        private iGColData fRowTextColData;
        private iGRowData fHotToolTipRow;

        #endregion

        #region Set-up (called from the kept constructor)

        private void InitializeData()
        {
            // The default column has its own cell style, which the code changes in place (DefaultCol.CellStyle.Font).
            fDefaultCol = new iGColPattern { CellStyle = new iGCellStyle() };
            fDefaultRow = new iGRowPattern { Owner = this };
            fDefaultAutoGroupRow = new iGAutoGroupRowPattern(this);
            fRows = new iGRowCollection(this);
            fCols = new iGColCollection(this);
            fCells = new iGCellCollection(this);
            fHeader = new iGHeader(this);
            fFooter = new iGFooter(this);
            fGroupBox = new iGGroupBox(this);
            fGridLines = new iGGridLines(this);
            fFrozenArea = new iGFrozenArea(this);
            fTreeLines = new iGTreeLines();
            fSortObject = new iGSortObject(this);
            fGroupObject = new iGGroupObject(this);
            fSearchAsType = new iGSearchAsType();
            fScrollBarSettings = new iGScrollBarSettings(this);
            fRowTextColData = new iGColData { Index = -2, Key = "RowText" };
        }

        private void InitializeRowHeader()
        {
            fRowHeader = new iGRowHeader(this);
        }

        private void SetPasswordCharEffective()
        {
            // The cell editor shows fPasswordChar in place of the typed characters ('\0': none).
            EnsureEditor();
            fEditor.PasswordChar = fPasswordChar;
        }

        private void SystemEvents_UserPreferenceChanged(object sender, UserPreferenceChangedEventArgs e)
        {
            if (fRedraw) Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                SystemEvents.UserPreferenceChanged -= SystemEvents_UserPreferenceChanged;
                CloseDropDown();
                if (fGridToolTip != null) fGridToolTip.Dispose();
            }
            base.Dispose(disposing);
        }

        void ISupportInitialize.BeginInit() { BeginUpdate(); }
        void ISupportInitialize.EndInit() { EndUpdate(); }

        #endregion

        #region Rules the kept RowMode setter calls

        private static bool IsRowTextEnabled(bool rowMode, bool rowTextVisible) { return rowMode && rowTextVisible; }

        private static bool IsRowTextDisplayed(bool rowMode, bool rowTextVisible, int startColNear, int endColFar, int colCount)
        {
            // Near and far are counted in column orders from each edge (the row header is order 0).
            return IsRowTextEnabled(rowMode, rowTextVisible) && startColNear <= colCount - endColFar;
        }

        private static bool WillMergedCellsIntersectRowTexts(int startColNear, int endColFar, int[] colIdxFromOrd, int rowCount, int firstRow)
        {
            // The stand-in merges no cells, so row texts can meet none.
            return false;
        }

        private void AdjustSelectionOnModeChanged()
        {
            // Leave what the new mode can hold: rows in row mode, cells in cell mode.
            if (fRowMode)
                ClearCellSelection();
            else if (fRowSelectionInCellMode == iGRowSelectionInCellModeTypes.None)
                ClearRowSelection();
            if (fSelectionMode == iGSelectionMode.None)
            {
                ClearCellSelection();
                ClearRowSelection();
            }
            else if (fSelectionMode == iGSelectionMode.One)
            {
                while (fSelectedRows.Count > 1) SetRowSelected(fSelectedRows[0], false);
                while (fSelectedCells.Count > 1) SetCellSelected(fSelectedCells[0], false);
            }
        }

        private void InvalidateCurrentCellOrRowIfNecessary() { if (fRedraw && !fCurCell.IsEmpty) Invalidate(); }
        private void InvalidateSelected() { if (fSelectedRows.Count + fSelectedCells.Count > 0) Invalidate(); }

        #endregion

        #region Columns

        internal iGColData ColData(int index)
        {
            if (index < 0 || index >= fColCount) throw new ArgumentOutOfRangeException("index", index, "There is no column with this index.");
            return fColDatas[index];
        }

        internal iGColData ColData(string key)
        {
            var col = fColKeys.Get(key) as iGColData;
            if (col == null) throw new ArgumentException("There is no column with the key '" + key + "'.", "key");
            return col;
        }

        internal bool ColKeyExists(string key) { return fColKeys.Get(key) != null; }
        internal void SetColKey(iGColData col, string key) { fColKeys.Set(col.Key, key, col); col.Key = key; }

        /// <summary>Adds columns at the end, one per pattern, and raises ColsAdded once for them.</summary>
        internal int AddCols(IList<iGColPattern> patterns)
        {
            int first = fColCount;
            foreach (var p in patterns)
            {
                var col = new iGColData();
                var d = p ?? fDefaultCol;
                col.Width = d.Width; col.Visible = d.Visible; col.AllowSizing = d.AllowSizing; col.AllowMoving = d.AllowMoving;
                col.AllowGrouping = d.AllowGrouping; col.IncludeInSelect = d.IncludeInSelect; col.ShowWhenGrouped = d.ShowWhenGrouped;
                col.SortType = d.SortType; col.SortOrder = d.SortOrder; col.Tag = d.Tag;
                col.CellStyle = d.CellStyle ?? fDefaultCol.CellStyle ?? new iGCellStyle();
                col.ColHdrStyle = d.ColHdrStyle ?? fDefaultCol.ColHdrStyle ?? new iGColHdrStyle();
                // A style shared by the default column would tie all columns together; each column
                // made from the default gets its own.
                if (p == null || p.CellStyle == null) col.CellStyle = CopyStyle(col.CellStyle);
                if (p == null || p.ColHdrStyle == null) col.ColHdrStyle = CopyStyle(col.ColHdrStyle);
                col.HdrCell(0).Value = d.Text ?? string.Empty;
                if (fColCount == fColDatas.Length)
                {
                    Array.Resize(ref fColDatas, fColCount * 2);
                    Array.Resize(ref fColIdxFromOrd, fColCount * 2);
                }
                col.Index = fColCount;
                col.Order = fColCount;
                fColDatas[fColCount] = col;
                fColIdxFromOrd[fColCount] = fColCount;
                fColCount++;
                if (!string.IsNullOrEmpty(d.Key)) SetColKey(col, d.Key);
                for (int r = 0; r < fRowCount; r++)
                {
                    var row = RowData(r);
                    row.Cells.Add(new iGCellData(row, col));
                }
            }
            LayoutChanged();
            if (fColCount > first) OnColsAdded(new iGColSetChangeEventArgs(first, fColCount - first));
            return first;
        }

        internal void RemoveCols(int index, int count)
        {
            if (count <= 0) return;
            if (index < 0 || index + count > fColCount) throw new ArgumentOutOfRangeException("index");
            OnColsRemoving(new iGColSetChangeEventArgs(index, count));
            CommitEditCurCell();
            for (int i = index; i < index + count; i++)
            {
                var col = fColDatas[i];
                fColKeys.Set(col.Key, null, col);
                fSortObject.RemoveCol(col);
                fGroupObject.RemoveCol(col);
                if (fCurCell.Col == col) fCurCell = iGCellNavigator.Empty;
                fSelectedCells.RemoveAll(c => c.Col == col);
                col.Index = -1;
            }
            var kept = new List<iGColData>();
            for (int ord = 0; ord < fColCount; ord++)
            {
                var col = fColDatas[fColIdxFromOrd[ord]];
                if (col.Index >= 0) kept.Add(col);
            }
            for (int r = 0; r < fRowCount; r++) RowData(r).Cells.RemoveRange(index, count);
            var byIndex = new List<iGColData>();
            for (int i = 0; i < fColCount; i++) if (fColDatas[i].Index >= 0) byIndex.Add(fColDatas[i]);
            fColCount = byIndex.Count;
            for (int i = 0; i < fColCount; i++) { fColDatas[i] = byIndex[i]; fColDatas[i].Index = i; }
            for (int ord = 0; ord < kept.Count; ord++) { kept[ord].Order = ord; fColIdxFromOrd[ord] = kept[ord].Index; }
            if (fTreeColIndex >= fColCount) fTreeColIndex = -1;
            LayoutChanged();
        }

        internal void SetColOrder(iGColData col, int order)
        {
            if (order < 0 || order >= fColCount) throw new ArgumentOutOfRangeException("order");
            var list = new List<iGColData>();
            for (int ord = 0; ord < fColCount; ord++) list.Add(fColDatas[fColIdxFromOrd[ord]]);
            list.Remove(col);
            list.Insert(order, col);
            for (int ord = 0; ord < fColCount; ord++) { list[ord].Order = ord; fColIdxFromOrd[ord] = list[ord].Index; }
            LayoutChanged();
        }

        internal IEnumerable<iGColData> ColsByOrder()
        {
            for (int ord = 0; ord < fColCount; ord++) yield return fColDatas[fColIdxFromOrd[ord]];
        }

        private static iGCellStyle CopyStyle(iGCellStyle s)
        {
            return new iGCellStyle
            {
                BackColor = s.BackColor, ForeColor = s.ForeColor, Font = s.Font, TextAlign = s.TextAlign, ImageAlign = s.ImageAlign,
                ImageList = s.ImageList, ContentIndent = s.ContentIndent, ReadOnly = s.ReadOnly, Selectable = s.Selectable,
                SingleClickEdit = s.SingleClickEdit, Enabled = s.Enabled, Type = s.Type, TypeFlags = s.TypeFlags, Flags = s.Flags,
                CustomDrawFlags = s.CustomDrawFlags, ValueType = s.ValueType, FormatString = s.FormatString, EmptyStringAs = s.EmptyStringAs,
                TextFormatFlags = s.TextFormatFlags, TextTrimming = s.TextTrimming, DropDownControl = s.DropDownControl, MaxInputLength = s.MaxInputLength
            };
        }

        private static iGColHdrStyle CopyStyle(iGColHdrStyle s)
        {
            return new iGColHdrStyle
            {
                BackColor = s.BackColor, ForeColor = s.ForeColor, Font = s.Font, TextAlign = s.TextAlign, ImageAlign = s.ImageAlign,
                Flags = s.Flags, TextFormatFlags = s.TextFormatFlags, SortInfoVisible = s.SortInfoVisible
            };
        }

        #endregion

        #region Rows

        internal iGRowData RowData(int index)
        {
            if (index < 0 || index >= fRowCount) throw new ArgumentOutOfRangeException("index", index, "There is no row with this index.");
            var nav = fRowsMap[index];
            return fPages[nav.PageIndex].Rows[nav.RowIndex];
        }

        internal iGRowData RowData(string key)
        {
            var row = fRowKeys.Get(key) as iGRowData;
            if (row == null) throw new ArgumentException("There is no row with the key '" + key + "'.", "key");
            return row;
        }

        internal void SetRowKey(iGRowData row, string key) { fRowKeys.Set(row.Key, key, row); row.Key = key; }

        private iGRowNavigator AllocRowSlot(iGRowData row)
        {
            iGRowNavigator nav;
            if (fDeletedRows.Count > 0)
                nav = (iGRowNavigator)fDeletedRows.Pop();
            else
            {
                int p = 0;
                while (p < fPages.Length && fPages[p] != null && fPages[p].Used == fPageCapacity) p++;
                if (p == fPages.Length) Array.Resize(ref fPages, fPages.Length * 2);
                if (fPages[p] == null) fPages[p] = new iGPage(fPageCapacity);
                nav = new iGRowNavigator(p, fPages[p].Used++);
            }
            fPages[nav.PageIndex].Rows[nav.RowIndex] = row;
            return nav;
        }

        private iGRowData NewRow()
        {
            var d = fDefaultRow;
            var row = new iGRowData
            {
                Height = d.Height, NormalCellHeight = d.NormalCellHeight, Visible = d.Visible, Sortable = d.Sortable,
                Selectable = d.Selectable, Level = d.Level, Type = d.Type, Tag = d.Tag, CellStyle = d.CellStyle
            };
            for (int c = 0; c < fColCount; c++) row.Cells.Add(new iGCellData(row, fColDatas[c]));
            return row;
        }

        /// <summary>Inserts count new rows at index and returns the first.</summary>
        internal iGRowData InsertRows(int index, int count)
        {
            if (index < 0 || index > fRowCount) throw new ArgumentOutOfRangeException("index");
            if (fRowCount + count > fRowsMap.Length) Array.Resize(ref fRowsMap, Math.Max(fRowsMap.Length * 2, fRowCount + count));
            Array.Copy(fRowsMap, index, fRowsMap, index + count, fRowCount - index);
            iGRowData first = null;
            for (int i = 0; i < count; i++)
            {
                var row = NewRow();
                fRowsMap[index + i] = AllocRowSlot(row);
                if (first == null) first = row;
            }
            fRowCount += count;
            RenumberRows(index);
            RowsChanged();
            return first;
        }

        internal void RemoveRows(int index, int count)
        {
            if (count <= 0) return;
            if (index < 0 || index + count > fRowCount) throw new ArgumentOutOfRangeException("index");
            if (fEditCell.Row != null && fEditCell.Row.Index >= index && fEditCell.Row.Index < index + count) CancelEdit();
            for (int i = index; i < index + count; i++)
            {
                var row = RowData(i);
                var nav = fRowsMap[i];
                fPages[nav.PageIndex].Rows[nav.RowIndex] = null;
                fDeletedRows.Push(nav);
                fRowKeys.Set(row.Key, null, row);
                if (row.Selected) { fSelectedRows.Remove(row); fRowsVersion++; }
                fSelectedCells.RemoveAll(c => c.Row == row);
                row.Index = -1;
            }
            Array.Copy(fRowsMap, index + count, fRowsMap, index, fRowCount - index - count);
            fRowCount -= count;
            RenumberRows(index);
            if (fCurCell.Row != null && fCurCell.Row.Index < 0) fCurCell = iGCellNavigator.Empty;
            RowsChanged();
        }

        internal void ClearRows()
        {
            CancelEdit();
            fPages = new iGPage[5];
            fRowsMap = new iGRowNavigator[100];
            fDeletedRows.Clear();
            fRowKeys.Clear();
            fSelectedRows.Clear();
            fSelectedCells.Clear();
            fRowCount = 0;
            fRowsVersion++;
            fCurCell = iGCellNavigator.Empty;
            fFirstDisplayed = 0;
            RowsChanged();
        }

        private void RenumberRows(int from)
        {
            fRowsVersion++;
            for (int i = from; i < fRowCount; i++) RowData(i).Index = i;
        }

        /// <summary>Puts the rows in the given order (all rows, each once).</summary>
        private void ReorderRows(IList<iGRowData> order)
        {
            var navs = new iGRowNavigator[order.Count];
            var byRow = new Dictionary<iGRowData, iGRowNavigator>();
            for (int i = 0; i < fRowCount; i++) byRow[RowData(i)] = fRowsMap[i];
            for (int i = 0; i < order.Count; i++) navs[i] = byRow[order[i]];
            Array.Copy(navs, fRowsMap, navs.Length);
            RenumberRows(0);
            RowsChanged();
        }

        internal IEnumerable<iGRowData> AllRows()
        {
            for (int i = 0; i < fRowCount; i++) yield return RowData(i);
        }

        #endregion

        #region Cells and styles

        internal iGCellData CellData(int rowIndex, int colIndex)
        {
            if (colIndex == -2) return RowTextCell(RowData(rowIndex));
            var row = RowData(rowIndex);
            if (colIndex != -1) ColData(colIndex);
            return row.Cell(colIndex);
        }

        internal iGCellData RowTextCell(iGRowData row)
        {
            return row.RowTextCell ?? (row.RowTextCell = new iGCellData(row, fRowTextColData));
        }

        /// <summary>The styles a cell's looks come from, nearest first.</summary>
        private IEnumerable<iGCellStyle> StyleChain(iGCellData cell)
        {
            if (cell.Own != null) yield return cell.Own;
            if (cell.Style != null) yield return cell.Style;
            if (cell.Row.Type != iGRowType.Normal && fGroupRowLevelStyles != null && fGroupRowLevelStyles.Length > 0)
            {
                var s = fGroupRowLevelStyles[Math.Min(cell.Row.Level, fGroupRowLevelStyles.Length - 1)];
                if (s != null) yield return s;
            }
            if (cell.Row.CellStyle != null) yield return cell.Row.CellStyle;
            if (cell.Col != null && cell.Col.CellStyle != null) yield return cell.Col.CellStyle;
        }

        internal T Effective<T>(iGCellData cell, Func<iGCellStyle, T> get, Func<T, bool> isSet, T fallback)
        {
            foreach (var s in StyleChain(cell))
            {
                var v = get(s);
                if (isSet(v)) return v;
            }
            return fallback;
        }

        internal Color EffectiveBackColor(iGCellData cell) { return Effective(cell, s => s.BackColor, c => !c.IsEmpty, Color.Empty); }
        internal Color EffectiveForeColor(iGCellData cell) { return Effective(cell, s => s.ForeColor, c => !c.IsEmpty, ForeColor); }
        internal Font EffectiveFont(iGCellData cell) { return Effective(cell, s => s.Font, f => f != null, Font); }
        internal iGCellType EffectiveType(iGCellData cell) { return Effective(cell, s => s.Type, t => t != iGCellType.NotSet, iGCellType.Text); }
        internal iGCellTypeFlags EffectiveTypeFlags(iGCellData cell) { return Effective(cell, s => s.TypeFlags, t => t != iGCellTypeFlags.NotSet, iGCellTypeFlags.None); }
        internal iGContentAlignment EffectiveTextAlign(iGCellData cell) { return Effective(cell, s => s.TextAlign, a => a != iGContentAlignment.NotSet, iGContentAlignment.MiddleLeft); }
        internal iGContentAlignment EffectiveImageAlign(iGCellData cell) { return Effective(cell, s => s.ImageAlign, a => a != iGContentAlignment.NotSet, iGContentAlignment.MiddleLeft); }
        internal string EffectiveFormatString(iGCellData cell) { return Effective(cell, s => s.FormatString, f => !string.IsNullOrEmpty(f), null); }
        internal IiGDropDownControl EffectiveDropDown(iGCellData cell) { return Effective(cell, s => s.DropDownControl, d => d != null, null); }
        internal iGCustomDrawFlags EffectiveCustomDraw(iGCellData cell) { return Effective(cell, s => s.CustomDrawFlags, f => f != iGCustomDrawFlags.NotSet, iGCustomDrawFlags.None); }

        internal bool EffectiveReadOnly(iGCellData cell)
        {
            var b = Effective(cell, s => s.ReadOnly, v => v != iGBool.NotSet, iGBool.NotSet);
            return b == iGBool.NotSet ? fReadOnly : b == iGBool.True;
        }

        internal bool EffectiveSelectable(iGCellData cell)
        {
            return cell.Row.Selectable && Effective(cell, s => s.Selectable, v => v != iGBool.NotSet, iGBool.True) != iGBool.False;
        }

        /// <summary>The text a cell shows: its value through the format string, or "" for no value.</summary>
        internal string CellText(iGCellData cell)
        {
            var v = cell.Value;
            if (v == null || v is DBNull) return string.Empty;
            var fmt = EffectiveFormatString(cell);
            if (fmt != null)
            {
                try { return string.Format(fmt, v); }
                catch (FormatException) { }
            }
            return Convert.ToString(v);
        }

        #endregion

        #region FillWithData

        /// <summary>
        /// Loads a DataTable or DataView: one row per data row. With keepCols the grid keeps its
        /// columns and fills those whose Key matches a data column (a data column with no such
        /// column gets a new one); otherwise the columns are made anew, one per data column.
        /// </summary>
        public void FillWithData(object dataSource, bool keepCols)
        {
            DataView view = dataSource as DataView;
            DataTable table = view != null ? view.Table : dataSource as DataTable;
            if (table == null)
            {
                if (dataSource is DataSet ds && ds.Tables.Count > 0) table = ds.Tables[0];
                else throw new ArgumentException("FillWithData takes a DataTable, DataView or DataSet.", "dataSource");
            }
            BeginUpdate();
            try
            {
                ClearRows();
                if (!keepCols) RemoveCols(0, fColCount);
                var colFor = new int[table.Columns.Count];
                var added = new List<iGColPattern>();
                for (int i = 0; i < table.Columns.Count; i++)
                {
                    var dc = table.Columns[i];
                    if (ColKeyExists(dc.ColumnName)) colFor[i] = ColData(dc.ColumnName).Index;
                    else
                    {
                        colFor[i] = fColCount + added.Count;
                        added.Add(new iGColPattern
                        {
                            Key = dc.ColumnName, Text = dc.ColumnName, Width = fDefaultCol.Width, Visible = fDefaultCol.Visible,
                            SortType = fDefaultCol.SortType, AllowSizing = fDefaultCol.AllowSizing, AllowMoving = fDefaultCol.AllowMoving
                        });
                    }
                }
                if (added.Count > 0)
                {
                    int first = AddCols(added);
                    for (int i = 0; i < added.Count; i++)
                    {
                        var dc = table.Columns[added[i].Key];
                        var col = fColDatas[first + i];
                        col.CellStyle.ValueType = dc.DataType;
                        if (dc.DataType == typeof(bool)) col.CellStyle.Type = iGCellType.Check;
                    }
                }
                var rows = view != null ? view.Cast<DataRowView>().Select(v => v.Row) : table.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted);
                var list = rows.ToList();
                if (list.Count > 0)
                {
                    int start = fRowCount;
                    InsertRows(start, list.Count);
                    for (int r = 0; r < list.Count; r++)
                    {
                        var row = RowData(start + r);
                        var items = list[r].ItemArray;
                        for (int i = 0; i < items.Length; i++) row.Cells[colFor[i]].Value = items[i];
                    }
                }
                if (fStaySorted && fSortObject.Count > 0) Sort();
            }
            finally
            {
                EndUpdate();
            }
        }

        public void FillWithData(object dataSource) { FillWithData(dataSource, false); }

        #endregion

        #region Sorting and grouping

        internal int CompareCells(iGCellData a, iGCellData b, iGSortType type)
        {
            switch (type)
            {
                case iGSortType.ByText: return string.Compare(CellText(a), CellText(b), StringComparison.CurrentCulture);
                case iGSortType.ByTextNoCase: return string.Compare(CellText(a), CellText(b), StringComparison.CurrentCultureIgnoreCase);
                case iGSortType.ByAuxValue: return CompareValues(a.AuxValue, b.AuxValue);
                case iGSortType.ByImageIndex: return a.ImageIndex.CompareTo(b.ImageIndex);
                case iGSortType.BySelected: return a.Selected.CompareTo(b.Selected);
                default: return CompareValues(a.Value, b.Value);
            }
        }

        /// <summary>No value sorts first; values of one type compare as that type, others as text.</summary>
        internal static int CompareValues(object x, object y)
        {
            bool nx = x == null || x is DBNull, ny = y == null || y is DBNull;
            if (nx || ny) return nx == ny ? 0 : (nx ? -1 : 1);
            if (x.GetType() == y.GetType() && x is IComparable cx) return cx.CompareTo(y);
            if (IsNumber(x) && IsNumber(y)) return Convert.ToDecimal(x).CompareTo(Convert.ToDecimal(y));
            return string.Compare(Convert.ToString(x), Convert.ToString(y), StringComparison.CurrentCulture);
        }

        private static bool IsNumber(object v)
        {
            return v is int || v is long || v is short || v is byte || v is decimal || v is double || v is float || v is uint || v is ulong || v is ushort || v is sbyte;
        }

        private int CompareRows(iGRowData a, iGRowData b, IList<iGSortItem> keys)
        {
            foreach (var k in keys)
            {
                if (k.SortType == iGSortType.None || k.SortOrder == iGSortOrder.None) continue;
                int c = CompareCells(a.Cells[k.Col.Index], b.Cells[k.Col.Index], k.SortType);
                if (c != 0) return k.SortOrder == iGSortOrder.Descending ? -c : c;
            }
            return a.Index.CompareTo(b.Index);
        }

        /// <summary>Sorts the normal rows by SortObject (and regroups when the grid is grouped).</summary>
        public void Sort()
        {
            if (fGroupObject.Count > 0) { Group(); return; }
            var keys = fSortObject.Items;
            if (keys.Count == 0) return;
            var all = AllRows().ToList();
            var movable = all.Where(r => r.Sortable && r.Type == iGRowType.Normal).ToList();
            movable.Sort((a, b) => CompareRows(a, b, keys));
            int m = 0;
            for (int i = 0; i < all.Count; i++)
                if (all[i].Sortable && all[i].Type == iGRowType.Normal) all[i] = movable[m++];
            ReorderRows(all);
        }

        /// <summary>
        /// Groups the normal rows by GroupObject: drops the old group rows, sorts by the grouped
        /// columns and then SortObject, and puts one AutoGroupRow before each run of equal values
        /// (one level per grouped column). With no grouped column this ungroups.
        /// </summary>
        public void Group()
        {
            BeginUpdate();
            try
            {
                var normal = AllRows().Where(r => r.Type != iGRowType.AutoGroupRow).ToList();
                for (int i = fRowCount - 1; i >= 0; i--)
                    if (RowData(i).Type == iGRowType.AutoGroupRow) RemoveRows(i, 1);
                var groups = fGroupObject.Items;
                foreach (var r in normal) r.Level = groups.Count;
                if (groups.Count == 0)
                {
                    foreach (var r in normal) r.Level = 0;
                    if (fSortObject.Count > 0) { normal.Sort((a, b) => CompareRows(a, b, fSortObject.Items)); ReorderRows(normal); }
                    return;
                }
                var keys = groups.Concat(fSortObject.Items.Where(s => !groups.Any(g => g.Col == s.Col))).ToList();
                normal.Sort((a, b) => CompareRows(a, b, keys));
                ReorderRows(normal);
                var created = new List<Tuple<iGRowData, iGRowData, iGColData>>();
                iGRowData prev = null;
                for (int i = 0; i < fRowCount; i++)
                {
                    var row = RowData(i);
                    int level = 0;
                    if (prev != null)
                        while (level < groups.Count && CompareCells(prev.Cells[groups[level].Col.Index], row.Cells[groups[level].Col.Index], groups[level].SortType) == 0) level++;
                    for (int l = level; l < groups.Count; l++)
                    {
                        var col = groups[l].Col;
                        var g = InsertRows(i, 1);
                        g.Type = iGRowType.AutoGroupRow;
                        g.Level = l;
                        g.Height = fDefaultAutoGroupRowHeight;
                        g.Expanded = fDefaultAutoGroupRowExpanded;
                        g.Sortable = false;
                        g.Cells[col.Index].Value = row.Cells[col.Index].Value;
                        RowTextCell(g).Value = Convert.ToString(col.HdrCell(0).Value) + ": " + CellText(row.Cells[col.Index]);
                        created.Add(Tuple.Create(g, row, col));
                        i++;
                    }
                    prev = row;
                }
                foreach (var t in created)
                    OnAfterAutoGroupRowCreated(new iGAfterAutoGroupRowCreatedEventArgs(t.Item1.Index, t.Item2.Index, t.Item3.Index));
            }
            finally
            {
                EndUpdate();
            }
        }

        internal void SetExpanded(iGRowData row, bool expanded)
        {
            if (row.Expanded == expanded) return;
            row.Expanded = expanded;
            RowsChanged();
        }

        /// <summary>Whether every group row above this row (by level) is expanded.</summary>
        internal bool ParentsExpanded(iGRowData row)
        {
            int level = row.Level;
            for (int i = row.Index - 1; i >= 0 && level > 0; i--)
            {
                var r = RowData(i);
                if (r.Level < level)
                {
                    if (!r.Expanded) return false;
                    level = r.Level;
                }
            }
            return true;
        }

        #endregion

        #region Selection and current cell

        internal void SetRowSelected(iGRowData row, bool selected)
        {
            if (row.Selected == selected) return;
            if (selected && !row.Selectable) return;
            row.Selected = selected;
            if (selected) fSelectedRows.Add(row); else fSelectedRows.Remove(row);
            fRowsVersion++;
            if (fRedraw) Invalidate();
        }

        internal void SetCellSelected(iGCellData cell, bool selected)
        {
            if (cell.Selected == selected) return;
            cell.Selected = selected;
            if (selected) fSelectedCells.Add(cell); else fSelectedCells.Remove(cell);
            if (fRedraw) Invalidate();
        }

        private void ClearRowSelection() { while (fSelectedRows.Count > 0) SetRowSelected(fSelectedRows[fSelectedRows.Count - 1], false); }
        private void ClearCellSelection() { while (fSelectedCells.Count > 0) SetCellSelected(fSelectedCells[fSelectedCells.Count - 1], false); }

        private bool MultiSelect { get { return fSelectionMode != iGSelectionMode.None && fSelectionMode != iGSelectionMode.One; } }

        /// <summary>Selects a cell (and in row mode its row) the way a click does; returns whether the selection changed.</summary>
        private bool SelectByUser(iGCellData cell, bool toggle, bool extend)
        {
            if (fSelectionMode == iGSelectionMode.None) return false;
            // A group row becomes current without taking the selection: the callers read the data
            // cells of the selected row (e.g. a SelectionChanged handler on a grouped list).
            if (cell.Row.Type == iGRowType.AutoGroupRow) return false;
            int before = SelectionStamp();
            bool rows = fRowMode || fRowSelectionInCellMode != iGRowSelectionInCellModeTypes.None;
            if (!MultiSelect || (!toggle && !extend))
            {
                ClearRowSelection();
                ClearCellSelection();
            }
            if (extend && MultiSelect && !fBeginSelectWithShiftCell.IsEmpty)
            {
                int a = Math.Min(fBeginSelectWithShiftCell.RowIndex, cell.Row.Index), b = Math.Max(fBeginSelectWithShiftCell.RowIndex, cell.Row.Index);
                if (!toggle) { ClearRowSelection(); ClearCellSelection(); }
                for (int i = a; i <= b; i++)
                {
                    var r = RowData(i);
                    if (!fSelectInvisibleCells && !r.Visible) continue;
                    if (rows) SetRowSelected(r, true);
                    if (!fRowMode && cell.Col != null) SetCellSelected(r.Cells[cell.Col.Index], true);
                }
            }
            else
            {
                bool on = !(toggle && MultiSelect) || !(fRowMode ? cell.Row.Selected : cell.Selected);
                if (rows) SetRowSelected(cell.Row, on);
                if (!fRowMode && cell.Col != null && EffectiveSelectable(cell)) SetCellSelected(cell, on);
                fBeginSelectWithShiftCell = new iGCellNavigator(cell.Row, cell.Col);
            }
            return SelectionStamp() != before;
        }

        private int SelectionStamp()
        {
            int h = fSelectedRows.Count * 31 + fSelectedCells.Count;
            foreach (var r in fSelectedRows) h = h * 17 + r.GetHashCode();
            foreach (var c in fSelectedCells) h = h * 17 + c.GetHashCode();
            return h;
        }

        public void SetCurCell(int rowIndex, int colIndex)
        {
            var cell = CellData(rowIndex, colIndex);
            MoveCurCell(cell, false, false, false);
        }

        public void SetCurRow(int rowIndex)
        {
            var row = RowData(rowIndex);
            int col = fCurCell.Col != null && fCurCell.Col.Index >= 0 ? fCurCell.Col.Index : FirstVisibleColIndex();
            MoveCurCell(col >= 0 ? row.Cells[col] : row.Cell(-1), false, false, false);
        }

        private void SetCurCellToNone()
        {
            if (fCurCell.IsEmpty) return;
            CommitEditCurCell();
            fCurCell = iGCellNavigator.Empty;
            OnCurCellChanged(EventArgs.Empty);
            DoCurRowChanged();
            if (fRedraw) Invalidate();
        }

        /// <summary>Makes a cell current; with byUser it also selects it (toggle: Ctrl, extend: Shift) and raises SelectionChanged.</summary>
        private void MoveCurCell(iGCellData cell, bool byUser, bool toggle, bool extend)
        {
            var oldRow = fCurCell.Row;
            bool changed = fCurCell.Row != cell.Row || fCurCell.Col != cell.Col;
            if (changed && byUser && cell.Row != oldRow)
            {
                var req = new iGCurRowChangeRequestEventArgs(cell.Row.Index);
                OnCurRowChangeRequest(req);
                if (!req.DoDefault) return;
            }
            if (changed) CommitEditCurCell();
            fCurCell = new iGCellNavigator(cell.Row, cell.Col);
            bool selChanged = SelectByUser(cell, byUser && toggle, byUser && extend);
            if (changed)
            {
                OnCurCellChanged(EventArgs.Empty);
                if (cell.Row != oldRow) DoCurRowChanged();
            }
            EnsureRowVisible(cell.Row);
            if (selChanged) OnSelectionChanged(EventArgs.Empty);
            if (fRedraw) Invalidate();
        }

        private int FirstVisibleColIndex()
        {
            foreach (var c in ColsByOrder()) if (c.Visible) return c.Index;
            return -1;
        }

        protected virtual void OnCurCellChanged(EventArgs e) { CurCellChanged?.Invoke(this, e); }
        protected virtual void OnSelectionChanged(EventArgs e) { SelectionChanged?.Invoke(this, e); }

        #endregion

        #region Updating

        public void BeginUpdate()
        {
            fUpdateCount++;
            fRedraw = false;
        }

        public void EndUpdate()
        {
            if (fUpdateCount > 0) fUpdateCount--;
            if (fUpdateCount > 0) return;
            fRedraw = true;
            // A column header drop-down that asks to be hidden on changes closes when they end.
            if (fOpenDropDown != null && fOpenDropDownIsHeader && fOpenDropDown.HideColHdrDropDown) CancelEditColHdr();
            RowsChanged();
            LayoutChanged();
        }

        #endregion

        #region Events

        public event iGColSetChangeEventHandler ColsAdded;
        public event iGColSetChangeEventHandler ColsRemoving;
        public event iGAfterCommitEditEventHandler AfterCommitEdit;
        public event iGBeforeCommitEditEventHandler BeforeCommitEdit;
        public event iGCellClickEventHandler CellClick;
        public event iGCellMouseUpEventHandler CellMouseUp;
        public event iGColHdrClickEventHandler ColHdrClick;
        public event iGCustomDrawControlEventHandler CustomDrawBackground;
        public event iGCustomDrawCellEventHandler CustomDrawCellForeground;
        public event iGCustomDrawComboButtonEventHandler CustomDrawColHdrComboButton;
        public event iGRequestCellToolTipTextEventHandler RequestCellToolTipText;
        public event iGRequestElemControlToolTipTextEventHandler RequestColHdrElemControlToolTipText;
        public event iGRequestEditEventHandler RequestEdit;
        public event iGStartDragCellEventHandler StartDragCell;
        public event iGAfterAutoGroupRowCreatedEventHandler AfterAutoGroupRowCreated;

        protected virtual void OnColsAdded(iGColSetChangeEventArgs e) { ColsAdded?.Invoke(this, e); }
        protected virtual void OnColsRemoving(iGColSetChangeEventArgs e) { ColsRemoving?.Invoke(this, e); }
        protected virtual void OnAfterCommitEdit(iGAfterCommitEditEventArgs e) { AfterCommitEdit?.Invoke(this, e); }
        protected virtual void OnBeforeCommitEdit(iGBeforeCommitEditEventArgs e) { BeforeCommitEdit?.Invoke(this, e); }
        protected virtual void OnCellClick(iGCellClickEventArgs e) { CellClick?.Invoke(this, e); }
        protected virtual void OnCellMouseUp(iGCellMouseUpEventArgs e) { CellMouseUp?.Invoke(this, e); }
        protected virtual void OnColHdrClick(iGColHdrClickEventArgs e) { ColHdrClick?.Invoke(this, e); }
        protected virtual void OnStartDragCell(iGStartDragCellEventArgs e) { StartDragCell?.Invoke(this, e); }
        protected virtual void OnAfterAutoGroupRowCreated(iGAfterAutoGroupRowCreatedEventArgs e) { AfterAutoGroupRowCreated?.Invoke(this, e); }

        #endregion

        #region Public properties

        [Browsable(false)] public iGRowCollection Rows { get { return fRows; } }
        [Browsable(false)] public iGColCollection Cols { get { return fCols; } }
        [Browsable(false)] public iGCellCollection Cells { get { return fCells; } }
        public iGColPattern DefaultCol { get { return fDefaultCol; } }
        public iGRowPattern DefaultRow { get { return fDefaultRow; } }
        public iGAutoGroupRowPattern DefaultAutoGroupRow { get { return fDefaultAutoGroupRow; } }
        internal int AutoGroupRowHeight { get { return fDefaultAutoGroupRowHeight; } set { fDefaultAutoGroupRowHeight = value; LayoutChanged(); } }
        internal bool AutoGroupRowExpanded { get { return fDefaultAutoGroupRowExpanded; } set { fDefaultAutoGroupRowExpanded = value; } }
        public iGHeader Header { get { return fHeader; } }
        public iGFooter Footer { get { return fFooter; } }
        public iGRowHeader RowHeader { get { return fRowHeader; } }
        public iGGroupBox GroupBox { get { return fGroupBox; } }
        public iGGridLines GridLines { get { return fGridLines; } }
        public iGFrozenArea FrozenArea { get { return fFrozenArea; } }
        internal int FrozenRowCount { get { return fFrozenRowCount; } set { fFrozenRowCount = value; } }
        /// <summary>Frozen columns; fFrozenColCount counts the row header as well.</summary>
        internal int FrozenColCount { get { return fFrozenColCount - 1; } set { fFrozenColCount = value + 1; } }
        public iGTreeLines TreeLines { get { return fTreeLines; } }
        public iGSortObject SortObject { get { return fSortObject; } }
        public iGGroupObject GroupObject { get { return fGroupObject; } }
        public iGSearchAsType SearchAsType { get { return fSearchAsType; } }
        public iGScrollBarSettings ScrollBarSettings { get { return fScrollBarSettings; } }
        public iGLayout LayoutObject { get { return fLayout; } }
        public iGUIStrings UIStrings { get { return fUIStrings; } }

        public bool ReadOnly { get { return fReadOnly; } set { fReadOnly = value; } }
        public bool SingleClickEdit { get { return fSingleClickEdit; } set { fSingleClickEdit = value; } }
        public bool StaySorted { get { return fStaySorted; } set { fStaySorted = value; } }
        public bool ProcessTab { get { return fProcessTab; } set { fProcessTab = value; } }
        public bool HideDropDownOnDeactivate { get { return fHideDropDownOnDeactivate; } set { fHideDropDownOnDeactivate = value; } }
        public bool DrawCustomBackground { get { return fDrawCustomBackground; } set { fDrawCustomBackground = value; if (fRedraw) Invalidate(); } }
        public bool AutoResizeCols { get { return fAutoResizeCols; } set { fAutoResizeCols = value; LayoutChanged(); } }
        public bool ScrollGroupRows { get { return fScrollGroupRows; } set { fScrollGroupRows = value; } }
        public bool StretchComboButton { get { return fStretchComboButton; } set { fStretchComboButton = value; } }
        public bool ColorizeRowLevelIndent { get { return fColorizeRowLevelIndent; } set { fColorizeRowLevelIndent = value; } }
        public int LevelIndent { get { return fLevelIndent; } set { fLevelIndent = value; LayoutChanged(); } }
        public int PageCapacity
        {
            get { return fPageCapacity; }
            set
            {
                if (value < 1) throw new ArgumentOutOfRangeException("value");
                if (fRowCount > 0 || fDeletedRows.Count > 0) throw new InvalidOperationException("PageCapacity can be changed only while the grid holds no rows.");
                fPageCapacity = value;
                fPages = new iGPage[5];
            }
        }
        public int MarginAfterLastCol { get { return fMarginAfterLastCol; } set { fMarginAfterLastCol = value; LayoutChanged(); } }
        public int MarginAfterLastRow { get { return fMarginAfterLastRow; } set { fMarginAfterLastRow = value; LayoutChanged(); } }
        public Image EllipsisButtonGlyph { get { return fEllipsisButtonGlyph; } set { fEllipsisButtonGlyph = value; } }
        public ImageList ImageList { get { return fImageList; } set { fImageList = value; if (fRedraw) Invalidate(); } }
        public iGControlPaintAppearance Appearance { get { return fAppearance; } set { fAppearance = value; if (fRedraw) Invalidate(); } }
        public System.Drawing.Text.TextRenderingHint TextRenderingHint { get { return fTextRenderingHint; } set { fTextRenderingHint = value; if (fRedraw) Invalidate(); } }
        public iGCellStyle[] GroupRowLevelStyles { get { return fGroupRowLevelStyles; } set { fGroupRowLevelStyles = value; if (fRedraw) Invalidate(); } }
        public Color CellCtrlBackColor { get; set; } = SystemColors.Control;

        public iGBorderStyle BorderStyle { get { return fBorderStyle; } set { fBorderStyle = value; LayoutChanged(); } }
        public int BorderWidth { get { return fBorderWidth; } set { fBorderWidth = value; LayoutChanged(); } }
        public Color BorderColor { get { return fBorderColor; } set { fBorderColor = value; if (fRedraw) Invalidate(); } }
        public Color BackColorEvenRows { get { return fBackColorEvenRows; } set { fBackColorEvenRows = value; if (fRedraw) Invalidate(); } }
        public Color BackColorOddRows { get { return fBackColorOddRows; } set { fBackColorOddRows = value; if (fRedraw) Invalidate(); } }

        public bool RowTextVisible { get { return fRowTextVisible; } set { fRowTextVisible = value; if (fRedraw) Invalidate(); } }
        public int RowTextStartColNear { get { return fRowTextStartColNear; } set { fRowTextStartColNear = value; } }
        public int RowTextEndColFar { get { return fRowTextEndColFar; } set { fRowTextEndColFar = value; } }
        /// <summary>The row text column: one text cell per row (group rows show their caption in it).</summary>
        public iGCol RowTextCol { get { return new iGCol(this, fRowTextColData); } }

        public iGCol TreeCol
        {
            get { return fTreeColIndex >= 0 && fTreeColIndex < fColCount ? new iGCol(this, fColDatas[fTreeColIndex]) : null; }
            set { fTreeColIndex = value == null ? -1 : value.Index; if (fRedraw) Invalidate(); }
        }

        #endregion
    }
}
