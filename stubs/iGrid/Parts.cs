// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the grid's areas and helper objects (header, footer, row header, group box, grid lines,
// frozen area, scroll bars, sort and group objects, layout text, UI strings), written from the
// callers in 015, 018, 006 and 017's kept iGrid.v6.0.cs. Each is a view on the grid's fields.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    public class iGControlPaintStyle
    {
        public iGControlPaintAppearance Appearance { get; set; } = iGControlPaintAppearance.Style3D;
    }

    public class iGHeader
    {
        internal static readonly Color cDefaultHotTrackForeColor = SystemColors.HotTrack;
        internal static readonly iGPenStyle cDefaultSeparatingLine = new iGPenStyle(SystemColors.ControlDark, 1, DashStyle.Solid);
        internal static readonly iGPenStyle cDefaultGridLinesStyle = new iGPenStyle(SystemColors.ControlDark, 1, DashStyle.Solid);

        private readonly iGrid fGrid;
        private int fHeight = -1;
        private Font fFont;
        private Color fBackColor = Color.Empty;
        internal iGHeader(iGrid grid) { fGrid = grid; Rows = new iGHdrRowCollection(this); }

        public bool Visible { get { return fGrid.HeaderVisible; } set { fGrid.HeaderVisible = value; } }
        /// <summary>Total height of the header; until set, it follows the font.</summary>
        public int Height { get { return fHeight >= 0 ? fHeight : fGrid.FontRowHeight(Font) + 4; } set { fHeight = value; fGrid.LayoutChanged(); } }
        public Font Font { get { return fFont ?? fGrid.Font; } set { fFont = value; fGrid.LayoutChanged(); } }
        public Color ForeColor { get { return fGrid.fHeaderForeColor.IsEmpty ? SystemColors.ControlText : fGrid.fHeaderForeColor; } set { fGrid.fHeaderForeColor = value; fGrid.Invalidate(); } }
        public Color BackColor { get { return fBackColor.IsEmpty ? SystemColors.Control : fBackColor; } set { fBackColor = value; fGrid.Invalidate(); } }
        public bool DrawSystem { get { return fGrid.HeaderDrawSystem; } set { fGrid.HeaderDrawSystem = value; } }
        public bool AllowPress { get { return fGrid.fHeaderAllowPress; } set { fGrid.fHeaderAllowPress = value; } }
        public iGControlPaintAppearance Appearance { get { return fGrid.HeaderPaintStyle.Appearance; } set { fGrid.HeaderPaintStyle.Appearance = value; fGrid.Invalidate(); } }
        public iGPenStyle SeparatingLine { get { return fGrid.fHeaderSeparatingLine; } set { fGrid.fHeaderSeparatingLine = value; fGrid.Invalidate(); } }
        public iGPenStyle HGridLinesStyle { get { return fGrid.HeaderHGridLinesStyle; } set { fGrid.HeaderHGridLinesStyle = value; } }
        public iGPenStyle VGridLinesStyle { get { return fGrid.HeaderVGridLinesStyle; } set { fGrid.HeaderVGridLinesStyle = value; } }
        public iGColHdrCellCollection Cells { get { return new iGColHdrCellCollection(fGrid); } }
        public iGHdrRowCollection Rows { get; }
        internal iGrid Grid { get { return fGrid; } }
    }

    public class iGHdrRowCollection
    {
        private readonly iGHeader fHeader;
        internal iGHdrRowCollection(iGHeader header) { fHeader = header; }
        public int Count { get { return fHeader.Grid.fHeaderRowCount; } set { fHeader.Grid.fHeaderRowCount = Math.Max(1, value); fHeader.Grid.LayoutChanged(); } }
        /// <summary>A header row; the rows share the header height evenly.</summary>
        public iGHdrRow this[int index] { get { return new iGHdrRow(fHeader, index); } }
    }

    public class iGHdrRow
    {
        private readonly iGHeader fHeader;
        private readonly int fIndex;
        internal iGHdrRow(iGHeader header, int index) { fHeader = header; fIndex = index; }
        public int Height { get { return fHeader.Height / Math.Max(1, fHeader.Rows.Count); } }
        public bool Visible { get { return fHeader.Visible; } }
    }

    public class iGColHdrCellCollection
    {
        private readonly iGrid fGrid;
        internal iGColHdrCellCollection(iGrid grid) { fGrid = grid; }
        public iGColHdr this[int rowIndex, int colIndex] { get { return new iGColHdr(fGrid, rowIndex, colIndex); } }
    }

    public class iGFooter
    {
        internal static readonly Color cDefaultBackColor = SystemColors.Control;
        internal static readonly Color cDefaultForeColor = SystemColors.ControlText;
        internal static readonly iGPenStyle cDefaultSeparatingLine = new iGPenStyle(SystemColors.ControlDark, 1, DashStyle.Solid);

        private readonly iGrid fGrid;
        private int fHeight = -1;
        private Font fFont;
        private readonly Dictionary<long, iGFooterCell> fCells = new Dictionary<long, iGFooterCell>();
        internal iGFooter(iGrid grid) { fGrid = grid; Rows = new iGFooterRowCollection(grid); }

        public bool Visible { get; set; }
        /// <summary>Total height of the footer (all its rows); until set, one text line per row.</summary>
        public int Height { get { return fHeight >= 0 ? fHeight : (fGrid.FontRowHeight(Font) + 4) * fGrid.fFooterRowCount; } set { fHeight = value; fGrid.LayoutChanged(); } }
        public Font Font { get { return fFont ?? fGrid.Font; } set { fFont = value; fGrid.Invalidate(); } }
        public Color BackColor { get { return fGrid.fFooterBackColor; } set { fGrid.fFooterBackColor = value; fGrid.Invalidate(); } }
        public Color ForeColor { get { return fGrid.fFooterForeColor; } set { fGrid.fFooterForeColor = value; fGrid.Invalidate(); } }
        public iGPenStyle SeparatingLine { get { return fGrid.fFooterSeparatingLine; } set { fGrid.fFooterSeparatingLine = value; fGrid.Invalidate(); } }
        public iGFooterRowCollection Rows { get; }

        /// <summary>A footer cell by footer row and grid column index.</summary>
        public iGFooterCell Cells(int rowIndex, int colIndex)
        {
            long k = ((long)rowIndex << 32) | (uint)colIndex;
            iGFooterCell c;
            if (!fCells.TryGetValue(k, out c)) fCells[k] = c = new iGFooterCell(fGrid, colIndex);
            return c;
        }
    }

    public class iGFooterRowCollection
    {
        private readonly iGrid fGrid;
        internal iGFooterRowCollection(iGrid grid) { fGrid = grid; }
        public int Count { get { return fGrid.fFooterRowCount; } set { fGrid.fFooterRowCount = Math.Max(1, value); fGrid.LayoutChanged(); } }
    }

    public class iGFooterCell
    {
        private readonly iGrid fGrid;
        private readonly int fColIndex;
        private object fValue;
        internal iGFooterCell(iGrid grid, int colIndex) { fGrid = grid; fColIndex = colIndex; }

        public iGAggregateFunction AggregateFunction { get; set; }
        /// <summary>With an aggregate function, the total over the shown normal rows; otherwise the value set.</summary>
        public object Value { get { return AggregateFunction == iGAggregateFunction.None ? fValue : fGrid.Aggregate(fColIndex, AggregateFunction); } set { fValue = value; fGrid.Invalidate(); } }
    }

    public class iGRowHeader
    {
        private readonly iGrid fGrid;
        private bool fVisible;
        private int fWidth = 20;
        private Color fBackColor = Color.Empty;
        internal iGRowHeader(iGrid grid) { fGrid = grid; }

        public bool Visible { get { return fVisible; } set { fVisible = value; fGrid.LayoutChanged(); } }
        public int Width { get { return fWidth; } set { fWidth = value; fGrid.LayoutChanged(); } }
        public Color BackColor { get { return fBackColor.IsEmpty ? SystemColors.Control : fBackColor; } set { fBackColor = value; fGrid.Invalidate(); } }
        public bool DrawSystem { get; set; } = true;
        public iGControlPaintAppearance Appearance { get; set; } = iGControlPaintAppearance.Style3D;
        public iGPenStyle HGridLinesStyle { get; set; } = iGHeader.cDefaultGridLinesStyle.Clone();
        public iGPenStyle VGridLinesStyle { get; set; } = iGHeader.cDefaultGridLinesStyle.Clone();
    }

    public class iGGroupBox
    {
        internal static readonly Color cDefaultHintForeColor = SystemColors.GrayText;
        internal static readonly Color cDefaultHintBackColor = SystemColors.Control;
        internal static readonly Color cDefaultBackColor = SystemColors.ControlDark;
        internal static readonly Color cDefaultColHdrBorderColor = SystemColors.ControlDarkDark;

        private readonly iGrid fGrid;
        private bool fVisible;
        internal iGGroupBox(iGrid grid) { fGrid = grid; }

        public bool Visible { get { return fVisible; } set { fVisible = value; fGrid.LayoutChanged(); } }
        public int Height { get { return fGrid.FontRowHeight(fGrid.Font) + 16; } }
        public Color BackColor { get { return fGrid.fGroupBoxBackColor; } set { fGrid.fGroupBoxBackColor = value; fGrid.Invalidate(); } }
        public Color HintBackColor { get { return fGrid.fGroupBoxHintBackColor; } set { fGrid.fGroupBoxHintBackColor = value; fGrid.Invalidate(); } }
        public Color HintForeColor { get { return fGrid.fGroupBoxHintForeColor; } set { fGrid.fGroupBoxHintForeColor = value; fGrid.Invalidate(); } }
        public Color ColHdrBorderColor { get { return fGrid.fGroupBoxColHdrBorderColor; } set { fGrid.fGroupBoxColHdrBorderColor = value; fGrid.Invalidate(); } }
    }

    public class iGGridLines
    {
        internal static readonly iGPenStyle cDefaultGridLineStyle = new iGPenStyle(SystemColors.ControlLight, 1, DashStyle.Solid);
        internal static readonly iGPenStyle cDefaultFrozenEdgeSeparatingLineStyle = new iGPenStyle(SystemColors.ControlDark, 1, DashStyle.Solid);
        internal static readonly iGPenStyle cDefaultGroupRows = new iGPenStyle(SystemColors.ControlDark, 1, DashStyle.Solid);

        private readonly iGrid fGrid;
        internal iGGridLines(iGrid grid) { fGrid = grid; }

        public iGGridLinesMode Mode { get { return fGrid.fGridLinesMode; } set { fGrid.fGridLinesMode = value; fGrid.Invalidate(); } }
        /// <summary>Which grid lines go on past the last row and column.</summary>
        public iGGridLinesMode ExtendMode { get; set; } = iGGridLinesMode.None;
        public iGPenStyle Horizontal { get { return fGrid.fHGridLinesStyle; } set { fGrid.fHGridLinesStyle = value; fGrid.Invalidate(); } }
        public iGPenStyle Vertical { get { return fGrid.fVGridLinesStyle; } set { fGrid.fVGridLinesStyle = value; fGrid.Invalidate(); } }
        public iGPenStyle HorizontalLastRow { get { return fGrid.fHLastRowGridLineStyle; } set { fGrid.fHLastRowGridLineStyle = value; fGrid.Invalidate(); } }
        public iGPenStyle VerticalLastCol { get { return fGrid.fVLastColGridLineStyle; } set { fGrid.fVLastColGridLineStyle = value; fGrid.Invalidate(); } }
        public iGPenStyle HorizontalExtended { get { return fGrid.fHExtendedGridLineStyle; } set { fGrid.fHExtendedGridLineStyle = value; fGrid.Invalidate(); } }
        public iGPenStyle GroupRows { get { return fGrid.fGroupRowsGridLinesStyle; } set { fGrid.fGroupRowsGridLinesStyle = value; fGrid.Invalidate(); } }
    }

    public class iGFrozenArea
    {
        private readonly iGrid fGrid;
        internal iGFrozenArea(iGrid grid) { fGrid = grid; }
        /// <summary>Rows at the top that do not scroll (018 leaves them out of filtering by default).</summary>
        public int RowCount { get { return fGrid.FrozenRowCount; } set { fGrid.FrozenRowCount = value; fGrid.LayoutChanged(); } }
        public int ColCount { get { return fGrid.FrozenColCount; } set { fGrid.FrozenColCount = value; fGrid.LayoutChanged(); } }
        public iGPenStyle RowsEdge { get { return fGrid.fFrozenRowsSeparatingLineStyle; } set { fGrid.fFrozenRowsSeparatingLineStyle = value; } }
        public iGPenStyle ColsEdge { get { return fGrid.fFrozenColsSeparatingLineStyle; } set { fGrid.fFrozenColsSeparatingLineStyle = value; } }
    }

    public class iGTreeLines
    {
        public bool Visible { get; set; } = true;
        public Color Color { get; set; } = SystemColors.ControlDark;
        public DashStyle DashStyle { get; set; } = DashStyle.Dot;
    }

    /// <summary>One sort key: a column, its order and how its cells compare.</summary>
    public class iGSortItem
    {
        internal readonly iGColData Col;
        internal iGSortItem(iGColData col, iGSortOrder order, iGSortType type) { Col = col; SortOrder = order; SortType = type; }
        public int ColIndex { get { return Col.Index; } }
        public iGSortOrder SortOrder { get; set; }
        public iGSortType SortType { get; set; }
    }

    public class iGSortObject
    {
        private readonly iGrid fGrid;
        internal readonly List<iGSortItem> Items = new List<iGSortItem>();
        internal iGSortObject(iGrid grid) { fGrid = grid; }

        public int Count { get { return Items.Count; } }
        public iGSortItem this[int index] { get { return Items[index]; } }
        public void Add(int colIndex) { var c = fGrid.ColData(colIndex); Add(c, c.SortOrder == iGSortOrder.None ? iGSortOrder.Ascending : c.SortOrder); }
        public void Add(string colKey) { Add(fGrid.ColData(colKey).Index); }
        public void Add(int colIndex, iGSortOrder order) { Add(fGrid.ColData(colIndex), order); }
        public void Add(string colKey, iGSortOrder order) { Add(fGrid.ColData(colKey), order); }
        private void Add(iGColData col, iGSortOrder order)
        {
            Items.RemoveAll(i => i.Col == col);
            Items.Add(new iGSortItem(col, order, col.SortType == iGSortType.None ? iGSortType.ByValue : col.SortType));
            fGrid.Invalidate();
        }
        public void Clear() { Items.Clear(); fGrid.Invalidate(); }
        internal void RemoveCol(iGColData col) { Items.RemoveAll(i => i.Col == col); }
        internal iGSortItem Find(iGColData col) { return Items.FirstOrDefault(i => i.Col == col); }
    }

    public class iGGroupObject
    {
        private readonly iGrid fGrid;
        internal readonly List<iGSortItem> Items = new List<iGSortItem>();
        internal iGGroupObject(iGrid grid) { fGrid = grid; }

        public int Count { get { return Items.Count; } }
        public void Add(int colIndex) { Add(colIndex, iGSortOrder.Ascending); }
        public void Add(string colKey) { Add(fGrid.ColData(colKey).Index, iGSortOrder.Ascending); }
        public void Add(int colIndex, iGSortOrder order)
        {
            var col = fGrid.ColData(colIndex);
            Items.RemoveAll(i => i.Col == col);
            Items.Add(new iGSortItem(col, order, col.SortType == iGSortType.None ? iGSortType.ByValue : col.SortType));
        }
        public void Clear() { Items.Clear(); }
        internal void RemoveCol(iGColData col) { Items.RemoveAll(i => i.Col == col); }
        internal int IndexOf(iGColData col) { return Items.FindIndex(i => i.Col == col); }
    }

    public class iGSearchAsType
    {
        public iGSearchAsTypeMode Mode { get; set; } = iGSearchAsTypeMode.Seek;
        public bool DisplayKeyboardHint { get; set; } = true;
        public bool DisplaySearchText { get; set; } = true;
    }

    public class iGScrollBarSettings
    {
        private readonly iGrid fGrid;
        internal iGScrollBarSettings(iGrid grid) { fGrid = grid; }
        public iGControlPaintAppearance Appearance { get; set; } = iGControlPaintAppearance.Style3D;
        public Color BackColor { get; set; } = SystemColors.Control;
        public Color ForeColor { get; set; } = SystemColors.ControlText;
        /// <summary>Images of the custom scroll bar buttons (by their ImageIndex).</summary>
        public ImageList ImageList { get; set; }
    }

    /// <summary>A grid scroll bar: a WinForms scroll bar in the grid, with custom buttons beside it.</summary>
    public class iGScrollBar
    {
        private readonly iGrid fGrid;
        internal readonly ScrollBar fBar;
        private iGScrollBarVisibility fVisibility = iGScrollBarVisibility.OnDemand;
        internal iGScrollBar(iGrid grid, ScrollBar bar) { fGrid = grid; fBar = bar; CustomButtons = new iGScrollBarCustomButtonCollection(grid); }

        public iGScrollBarVisibility Visibility { get { return fVisibility; } set { fVisibility = value; fGrid.LayoutChanged(); } }
        public int SmallChange { get { return fBar.SmallChange; } set { fBar.SmallChange = value; } }
        private int Minimum { get { return fBar.Minimum; } }
        /// <summary>The largest value that still shows a full page.</summary>
        public int Maximum { get { fGrid.UpdateLayout(); return Math.Max(fBar.Minimum, fBar.Maximum - fBar.LargeChange + 1); } }
        /// <summary>The scroll position (first shown row, or pixels for the horizontal bar); kept within range.</summary>
        public int Value { get { fGrid.UpdateLayout(); return fBar.Value; } set { fBar.Value = Math.Max(Minimum, Math.Min(Maximum, value)); } }
        public iGScrollBarCustomButtonCollection CustomButtons { get; }
    }

    public class iGScrollBarCustomButton
    {
        public iGScrollBarCustomButton() { }
        public iGScrollBarCustomButton(iGScrollBarCustomButtonAlign alignment, iGActions action, int imageIndex, string toolTipText, bool enabled, object tag)
        {
            Alignment = alignment; Action = action; ImageIndex = imageIndex; ToolTipText = toolTipText; Enabled = enabled; Tag = tag;
        }
        public iGScrollBarCustomButtonAlign Alignment { get; set; }
        /// <summary>The action a click on the button performs.</summary>
        public iGActions Action { get; set; } = iGActions.None;
        public int ImageIndex { get; set; } = -1;
        public string ToolTipText { get; set; }
        public bool Enabled { get; set; } = true;
        public object Tag { get; set; }
    }

    public class iGScrollBarCustomButtonCollection : IEnumerable
    {
        private readonly iGrid fGrid;
        internal readonly List<iGScrollBarCustomButton> Items = new List<iGScrollBarCustomButton>();
        internal iGScrollBarCustomButtonCollection(iGrid grid) { fGrid = grid; }
        public int Count { get { return Items.Count; } }
        public iGScrollBarCustomButton this[int index] { get { return Items[index]; } }
        public void AddRange(iGScrollBarCustomButton[] buttons) { Items.AddRange(buttons); fGrid.LayoutChanged(); }
        public IEnumerator GetEnumerator() { return Items.GetEnumerator(); }
    }

    /// <summary>
    /// iGrid.LayoutObject: the column layout, sorting and grouping as text, to save and restore.
    /// Flags chooses what Text holds and what setting it applies. One line per item:
    /// "C|col|order|width|visible", "S|col|order", "G|col"; col is the key with UseColKeys, else the index.
    /// </summary>
    public class iGLayout
    {
        private readonly iGrid fGrid;
        internal iGLayout(iGrid grid) { fGrid = grid; }

        public iGLayoutFlags Flags { get; set; } = iGLayoutFlags.Grouping | iGLayoutFlags.Sorting | iGLayoutFlags.ColVisibility | iGLayoutFlags.ColWidth | iGLayoutFlags.ColOrder;

        private bool Has(iGLayoutFlags f) { return (Flags & f) == f; }
        private string Id(iGColData c) { return Has(iGLayoutFlags.UseColKeys) ? c.Key : c.Index.ToString(CultureInfo.InvariantCulture); }
        private iGColData Col(string id)
        {
            if (Has(iGLayoutFlags.UseColKeys)) return fGrid.ColKeyExists(id) ? fGrid.ColData(id) : null;
            int i;
            return int.TryParse(id, NumberStyles.Integer, CultureInfo.InvariantCulture, out i) && i >= 0 && i < fGrid.fColCount ? fGrid.ColData(i) : null;
        }

        public string Text
        {
            get
            {
                var sb = new StringBuilder();
                for (int i = 0; i < fGrid.fColCount; i++)
                {
                    var c = fGrid.ColData(i);
                    sb.Append("C|").Append(Id(c)).Append('|').Append(c.Order).Append('|').Append(c.Width).Append('|').Append(c.Visible ? 1 : 0).Append('\n');
                }
                if (Has(iGLayoutFlags.Sorting))
                    foreach (var s in fGrid.SortObject.Items) sb.Append("S|").Append(Id(s.Col)).Append('|').Append((int)s.SortOrder).Append('\n');
                if (Has(iGLayoutFlags.Grouping))
                    foreach (var g in fGrid.GroupObject.Items) sb.Append("G|").Append(Id(g.Col)).Append('\n');
                return sb.ToString();
            }
            set
            {
                var orders = new List<Tuple<iGColData, int>>();
                bool sorted = Has(iGLayoutFlags.Sorting), grouped = Has(iGLayoutFlags.Grouping) && fGrid.GroupObject.Count > 0;
                fGrid.BeginUpdate();
                try
                {
                    // The text holds the whole sorting and grouping its flags name, so they start empty.
                    if (Has(iGLayoutFlags.Sorting)) fGrid.SortObject.Clear();
                    if (Has(iGLayoutFlags.Grouping)) fGrid.GroupObject.Clear();
                    foreach (var line in (value ?? string.Empty).Split(new[] { '\n', '\r' }, StringSplitOptions.RemoveEmptyEntries))
                    {
                        var p = line.Split('|');
                        var col = p.Length > 1 ? Col(p[1]) : null;
                        if (col == null) continue;
                        if (p[0] == "C" && p.Length == 5)
                        {
                            if (Has(iGLayoutFlags.ColWidth)) col.Width = int.Parse(p[3], CultureInfo.InvariantCulture);
                            if (Has(iGLayoutFlags.ColVisibility)) col.Visible = p[4] == "1";
                            orders.Add(Tuple.Create(col, int.Parse(p[2], CultureInfo.InvariantCulture)));
                        }
                        else if (p[0] == "S" && p.Length == 3 && Has(iGLayoutFlags.Sorting))
                        {
                            fGrid.SortObject.Add(col.Index, (iGSortOrder)int.Parse(p[2], CultureInfo.InvariantCulture));
                        }
                        else if (p[0] == "G" && Has(iGLayoutFlags.Grouping))
                        {
                            fGrid.GroupObject.Add(col.Index);
                            grouped = true;
                        }
                    }
                    if (Has(iGLayoutFlags.ColOrder))
                        foreach (var o in orders.OrderBy(t => t.Item2))
                            if (o.Item2 < fGrid.fColCount) fGrid.SetColOrder(o.Item1, o.Item2);
                    if (grouped) fGrid.Group();
                    else if (sorted && fGrid.SortObject.Count > 0) fGrid.Sort();
                }
                finally
                {
                    fGrid.EndUpdate();
                }
            }
        }
    }

    public class iGUIStrings
    {
        internal iGUIStrings(iGrid grid) { }
        public string GroupBoxHintText { get; set; } = "Drag a column header here to group by that column.";
        public string SearchWindowLabelNext { get; set; } = "Next";
        public string SearchWindowLabelPrev { get; set; } = "Previous";
    }
}
