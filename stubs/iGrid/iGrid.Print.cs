// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the drawing entry points the printing add-in (006) calls to put the grid's parts on a page,
// and the helpers it shares. They draw what the screen painter draws, without the current-cell
// and selection marks. Written from 006's calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    public partial class iGrid
    {
        /// <summary>Space left of a tree button within its level.</summary>
        public static int GetTreeButtonIndent() { return 4; }

        /// <summary>Draws one cell for a page: its background (when asked) and its contents.</summary>
        public void DrawCellContents(Graphics g, int rowIndex, int colIndex, int contentsX, int contentsY, int contentsWidth, int contentsHeight,
            bool fillBackground, int backgroundX, int backgroundY, int backgroundWidth, int backgroundHeight, bool isEven, bool isOdd,
            bool drawComboButton, bool drawEllipsisButton, bool drawTreeButton, iGTreeBranchState treeBranchState, bool forceExpandGroups,
            Pen treeLinesPen, bool flatCheckBox, bool printing)
        {
            var cell = CellData(rowIndex, colIndex);
            var content = new Rectangle(contentsX, contentsY, contentsWidth, contentsHeight);
            if (fillBackground)
            {
                var back = EffectiveBackColor(cell);
                if (back.IsEmpty) back = isEven ? fBackColorEvenRows : isOdd ? fBackColorOddRows : Color.Empty;
                if (back.IsEmpty && cell.Row.Type != iGRowType.Normal) back = SystemColors.Control;
                if (!back.IsEmpty) using (var b = new SolidBrush(back)) g.FillRectangle(b, backgroundX, backgroundY, backgroundWidth, backgroundHeight);
            }
            if (cell.Row.Type != iGRowType.Normal && drawTreeButton)
            {
                var btn = new Rectangle(content.Left + GetTreeButtonIndent(), content.Top + (content.Height - cTreeButtonSize) / 2, cTreeButtonSize, cTreeButtonSize);
                g.DrawRectangle(SystemPens.ControlDark, btn);
                g.DrawLine(SystemPens.ControlText, btn.Left + 2, btn.Top + btn.Height / 2, btn.Right - 2, btn.Top + btn.Height / 2);
                if (!cell.Row.Expanded && !forceExpandGroups) g.DrawLine(SystemPens.ControlText, btn.Left + btn.Width / 2, btn.Top + 2, btn.Left + btn.Width / 2, btn.Bottom - 2);
                content = new Rectangle(btn.Right + 4, content.Top, Math.Max(0, content.Right - btn.Right - 4), content.Height);
            }
            DrawCellContent(g, cell, content, EffectiveForeColor(cell));
        }

        /// <summary>Draws a row header cell for a page (its background only: a page has no current row).</summary>
        public void DrawRowHdrContents(Graphics g, int rowIndex, int x, int y, int width, int height, bool fillBackground, bool drawSystem, bool printing)
        {
            RowData(rowIndex);
            if (fillBackground) using (var b = new SolidBrush(fRowHeader.BackColor)) g.FillRectangle(b, x, y, width, height);
        }

        /// <summary>Draws the header cell above the row header for a page.</summary>
        public void DrawRowHeaderColHdrContents(Graphics g, int x, int y, int width, int height, bool fillBackground, bool drawSystem,
            int systemBackgroundX, int systemBackgroundWidth, bool printing)
        {
            if (fillBackground) using (var b = new SolidBrush(fHeader.BackColor)) g.FillRectangle(b, x, y, width, height);
        }

        /// <summary>Draws a column header cell for a page.</summary>
        public void DrawColHdrContents(Graphics g, int rowIndex, int colIndex, int x, int y, int width, int height, bool fillBackground, bool drawSystem,
            int systemBackgroundX, int systemBackgroundWidth, bool drawSortInfo, bool drawComboButton, bool printing)
        {
            DrawColHdr(g, ColData(colIndex), new Rectangle(x, y, width, height), fillBackground, drawSortInfo, drawComboButton, false);
        }

        /// <summary>Draws the group box for a page.</summary>
        public void DrawGroupBox(Graphics g, int x, int y, int width, int height, Color gridLineColor, bool drawBorder, bool fillColHdrBackground,
            bool drawSystem, bool drawSortInfo, bool printing)
        {
            var area = new Rectangle(x, y, width, height);
            DrawGroupBoxArea(g, area, fillColHdrBackground);
            if (drawBorder) using (var pen = new Pen(gridLineColor)) g.DrawRectangle(pen, x, y, width - 1, height - 1);
        }
    }

    public static class iGColorManager
    {
        /// <summary>The darker shade of a color that the grid draws edges with.</summary>
        public static Color GetColorControlDark(Color color) { return ControlPaint.Dark(color); }
    }

    public static partial class iGInternalInfrastructure
    {
        /// <summary>
        /// Fills, per tree level, whether a branch line runs down through the given row: at a
        /// level lower than the row's, when a later row shown at that level follows before any
        /// row of a lower level. fromScratch sizes the list first.
        /// </summary>
        public static void FillTreeBranchData(iGrid grid, List<iGTreeBranchState> data, int rowIndex, bool fromScratch, iGIsRowVisibleDelegate isRowVisible)
        {
            int maxLevel = 0;
            for (int i = 0; i < grid.Rows.Count; i++) maxLevel = Math.Max(maxLevel, grid.Rows[i].Level);
            if (fromScratch || data.Count < maxLevel + 1)
            {
                data.Clear();
                for (int l = 0; l <= maxLevel; l++) data.Add(iGTreeBranchState.None);
            }
            int level = grid.Rows[rowIndex].Level;
            for (int l = 0; l <= maxLevel; l++)
            {
                var state = iGTreeBranchState.None;
                if (l < level)
                    for (int i = rowIndex + 1; i < grid.Rows.Count; i++)
                    {
                        if (!isRowVisible(i)) continue;
                        int rl = grid.Rows[i].Level;
                        if (rl < l) break;
                        if (rl == l) { state = iGTreeBranchState.Vertical; break; }
                    }
                data[l] = state;
            }
        }
    }
}
