// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the internal data behind rows, columns and cells. Rows live in pages (iGrid.fPages) and are
// reached through iGrid.fRowsMap, so sorting and inserting move only navigators, never row data.
// Written from the callers in 015, 018, 006 and 017's kept iGrid.v6.0.cs.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace EvteRio.Windows.iGridLib
{
    /// <summary>One cell's stored data; its own style holds the values set on the cell itself.</summary>
    internal sealed class iGCellData
    {
        public iGRowData Row;
        public iGColData Col;
        public object Value;
        public object AuxValue;
        public int ImageIndex = -1;
        public bool Selected;
        /// <summary>The span the code sets; the stand-in's painter draws each cell on its own.</summary>
        public int SpanRows = 1, SpanCols = 1;
        /// <summary>A style shared with other cells (iGCell.Style).</summary>
        public iGCellStyle Style;
        /// <summary>Values set directly on this cell (iGCell.ForeColor and the like); made on first use.</summary>
        public iGCellStyle Own;

        public iGCellData(iGRowData row, iGColData col) { Row = row; Col = col; }
        public int ColIndex { get { return Col == null ? -1 : Col.Index; } }
        public iGCellStyle OwnStyle { get { return Own ?? (Own = new iGCellStyle()); } }
    }

    internal sealed class iGRowData
    {
        public int Index = -1;
        public string Key;
        public object Tag;
        public int Height;
        public int NormalCellHeight;
        public bool Visible = true;
        public bool Selected;
        public bool Sortable = true;
        public bool Selectable = true;
        public bool Expanded = true;
        public int Level;
        public iGRowType Type = iGRowType.Normal;
        public iGCellStyle CellStyle;
        public readonly List<iGCellData> Cells = new List<iGCellData>();
        public iGCellData RowHdrCell;
        public iGCellData RowTextCell;

        public iGCellData Cell(int colIndex)
        {
            if (colIndex == -1)
                return RowHdrCell ?? (RowHdrCell = new iGCellData(this, null));
            return Cells[colIndex];
        }
    }

    /// <summary>A page of row slots; a slot freed by a removed row is used again (iGrid.fDeletedRows).</summary>
    internal sealed class iGPage
    {
        public readonly iGRowData[] Rows;
        public int Used;
        public iGPage(int capacity) { Rows = new iGRowData[capacity]; }
    }

    internal sealed class iGColHdrData
    {
        public object Value;
        public IiGDropDownControl DropDownControl;
        public iGColHdrStyle Style;
    }

    internal sealed class iGColData
    {
        public int Index = -1;
        public int Order = -1;
        public string Key;
        public object Tag;
        public int Width = 60;
        public bool Visible = true;
        public bool AllowSizing = true;
        public bool AllowMoving = true;
        public bool AllowGrouping = true;
        public bool IncludeInSelect = true;
        public bool ShowWhenGrouped;
        public iGSortType SortType = iGSortType.ByValue;
        public iGSortOrder SortOrder = iGSortOrder.Ascending;
        public iGCellStyle CellStyle = new iGCellStyle();
        public iGColHdrStyle ColHdrStyle = new iGColHdrStyle();
        /// <summary>One per header row; [0] holds the column's text.</summary>
        public iGColHdrData[] Hdr = { new iGColHdrData() };

        public iGColHdrData HdrCell(int hdrRow)
        {
            if (hdrRow >= Hdr.Length)
            {
                var a = new iGColHdrData[hdrRow + 1];
                Array.Copy(Hdr, a, Hdr.Length);
                for (int i = Hdr.Length; i < a.Length; i++) a[i] = new iGColHdrData();
                Hdr = a;
            }
            return Hdr[hdrRow];
        }
    }

    /// <summary>A cell position held by the row data, so it follows the row through sorting.</summary>
    internal struct iGCellNavigator
    {
        public static readonly iGCellNavigator Empty = new iGCellNavigator();
        public iGRowData Row;
        public iGColData Col;
        public iGCellNavigator(iGRowData row, iGColData col) { Row = row; Col = col; }
        public bool IsEmpty { get { return Row == null || Row.Index < 0; } }
        public int RowIndex { get { return IsEmpty ? -1 : Row.Index; } }
        public int ColIndex { get { return Col == null ? -1 : Col.Index; } }
    }

    internal struct iGColHdrNavigator
    {
        public static readonly iGColHdrNavigator Empty = new iGColHdrNavigator(-1, -1);
        public int RowIndex, ColIndex;
        public iGColHdrNavigator(int rowIndex, int colIndex) { RowIndex = rowIndex; ColIndex = colIndex; }
        public bool IsEmpty { get { return ColIndex < 0; } }
    }

    /// <summary>What the mouse pressed last: the area, the cell and the point.</summary>
    internal struct iGMouseEventsData
    {
        public static readonly iGMouseEventsData Empty = new iGMouseEventsData { RowIndex = -1, ColIndex = -1 };
        public iGMouseArea Area;
        public int RowIndex, ColIndex;
        public Point DownPoint;
        public bool DragStarted;
    }

    /// <summary>Keys of rows or columns (compared without case, as SQL column names are).</summary>
    internal sealed class iGKeyManager
    {
        private readonly Dictionary<string, object> fItems;
        public iGKeyManager(int capacity) { fItems = new Dictionary<string, object>(capacity, StringComparer.OrdinalIgnoreCase); }
        public object Get(string key) { object o; return key != null && fItems.TryGetValue(key, out o) ? o : null; }
        public void Set(string oldKey, string newKey, object item)
        {
            if (oldKey != null && fItems.TryGetValue(oldKey, out var o) && o == item) fItems.Remove(oldKey);
            if (!string.IsNullOrEmpty(newKey))
            {
                var cur = Get(newKey);
                if (cur != null && cur != item) throw new ArgumentException("The key '" + newKey + "' is already used.");
                fItems[newKey] = item;
            }
        }
        public void Clear() { fItems.Clear(); }
    }
}
