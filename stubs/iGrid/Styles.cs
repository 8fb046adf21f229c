// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// cell and column header styles, pen styles, indents and the column/row patterns, written from
// the callers in 015 (designer code and forms), 018 and 006. A style property left at its
// "not set" value (Color.Empty, null, NotSet) takes its value from the next style in the chain
// cell -> row -> column -> grid.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    public class iGCellStyle : Component
    {
        public iGCellStyle() { }
        /// <summary>The designer's form: a style made for one column.</summary>
        public iGCellStyle(bool forColumn) { }

        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public iGContentAlignment TextAlign { get; set; }
        public iGContentAlignment ImageAlign { get; set; }
        public ImageList ImageList { get; set; }
        public iGIndent ContentIndent { get; set; }
        public iGBool ReadOnly { get; set; } = iGBool.NotSet;
        public iGBool Selectable { get; set; } = iGBool.NotSet;
        public iGBool SingleClickEdit { get; set; } = iGBool.NotSet;
        public iGBool Enabled { get; set; } = iGBool.NotSet;
        public iGCellType Type { get; set; }
        public iGCellTypeFlags TypeFlags { get; set; } = iGCellTypeFlags.NotSet;
        public iGCellFlags Flags { get; set; } = iGCellFlags.NotSet;
        public iGCustomDrawFlags CustomDrawFlags { get; set; } = iGCustomDrawFlags.NotSet;
        public Type ValueType { get; set; }
        public string FormatString { get; set; }
        public iGEmptyStringAs EmptyStringAs { get; set; }
        public iGStringFormatFlags TextFormatFlags { get; set; } = iGStringFormatFlags.NotSet;
        public iGStringTrimming TextTrimming { get; set; } = iGStringTrimming.NotSet;
        public IiGDropDownControl DropDownControl { get; set; }
        /// <summary>Longest text the cell editor takes; 0 for no limit.</summary>
        public int MaxInputLength { get; set; }
    }

    /// <summary>A cell style placed on a form in the designer.</summary>
    [ToolboxItem(true)]
    public class iGCellStyleDesign : iGCellStyle
    {
    }

    public class iGColHdrStyle : Component
    {
        public iGColHdrStyle() { }
        /// <summary>The designer's form: a style made for one column.</summary>
        public iGColHdrStyle(bool forColumn) { }

        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public iGContentAlignment TextAlign { get; set; }
        public iGContentAlignment ImageAlign { get; set; }
        public iGColHdrFlags Flags { get; set; } = iGColHdrFlags.NotSet;
        public iGStringFormatFlags TextFormatFlags { get; set; } = iGStringFormatFlags.NotSet;
        /// <summary>Whether the sort arrow is drawn in the header of a sorted column.</summary>
        public bool SortInfoVisible { get; set; } = true;
    }

    [ToolboxItem(true)]
    public class iGColHdrStyleDesign : iGColHdrStyle
    {
    }

    public class iGPenStyle
    {
        public iGPenStyle() : this(SystemColors.ControlLight, 1, DashStyle.Solid) { }
        public iGPenStyle(Color color, int width, DashStyle dashStyle) { Color = color; Width = width; DashStyle = dashStyle; }
        public Color Color { get; set; }
        public int Width { get; set; }
        public DashStyle DashStyle { get; set; }
        public iGPenStyle Clone() { return new iGPenStyle(Color, Width, DashStyle); }

        /// <summary>A pen for this style, or null when the line is not drawn (no width or no color).</summary>
        internal Pen CreatePen()
        {
            if (Width <= 0 || Color.IsEmpty || Color.A == 0) return null;
            return new Pen(Color, Width) { DashStyle = DashStyle };
        }
    }

    public class iGIndent
    {
        public iGIndent() { }
        public iGIndent(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public int Left { get; set; }
        public int Top { get; set; }
        public int Right { get; set; }
        public int Bottom { get; set; }
        public override bool Equals(object obj)
        {
            var o = obj as iGIndent;
            return o != null && o.Left == Left && o.Top == Top && o.Right == Right && o.Bottom == Bottom;
        }
        public override int GetHashCode() { return Left ^ (Top << 8) ^ (Right << 16) ^ (Bottom << 24); }
    }

    /// <summary>The settings a new column takes (Cols.Add(pattern), iGrid.DefaultCol).</summary>
    public class iGColPattern
    {
        public string Key { get; set; }
        public object Text { get; set; }
        public int Width { get; set; } = 60;
        public bool Visible { get; set; } = true;
        public bool AllowSizing { get; set; } = true;
        public bool AllowMoving { get; set; } = true;
        public bool AllowGrouping { get; set; } = true;
        public bool IncludeInSelect { get; set; } = true;
        public bool ShowWhenGrouped { get; set; }
        public iGSortType SortType { get; set; } = iGSortType.ByValue;
        public iGSortOrder SortOrder { get; set; } = iGSortOrder.Ascending;
        public object Tag { get; set; }
        public iGCellStyle CellStyle { get; set; }
        public iGColHdrStyle ColHdrStyle { get; set; }
    }

    /// <summary>The settings a new row takes (iGrid.DefaultRow) or a row's settings as a whole (iGRow.Pattern).</summary>
    public class iGRowPattern
    {
        private int fHeight = 17;
        /// <summary>Set for iGrid.DefaultRow: its height follows the grid font until it is set.</summary>
        internal iGrid Owner;
        public int Height { get { return fHeight; } set { fHeight = value; if (Owner != null) Owner.DefaultRowHeightAutoSet = false; } }
        internal void SetAutoHeight(int height) { fHeight = height; NormalCellHeight = height; }
        public int NormalCellHeight { get; set; } = 17;
        public bool Visible { get; set; } = true;
        public bool Sortable { get; set; } = true;
        public bool Selectable { get; set; } = true;
        public int Level { get; set; }
        public iGRowType Type { get; set; }
        public object Tag { get; set; }
        public iGCellStyle CellStyle { get; set; }
    }

    /// <summary>iGrid.DefaultAutoGroupRow: the settings of the rows that grouping makes.</summary>
    public class iGAutoGroupRowPattern
    {
        private readonly iGrid fGrid;
        internal iGAutoGroupRowPattern(iGrid grid) { fGrid = grid; }
        public int Height { get { return fGrid.AutoGroupRowHeight; } set { fGrid.AutoGroupRowHeight = value; } }
        public bool Expanded { get { return fGrid.AutoGroupRowExpanded; } set { fGrid.AutoGroupRowExpanded = value; } }
    }
}
