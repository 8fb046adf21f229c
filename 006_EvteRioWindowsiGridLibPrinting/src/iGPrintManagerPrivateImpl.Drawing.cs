/*
 * Lays out and draws the grid part of a printed page: the group box, the column header, then each
 * row's header, cells, merged cells, row text, group level areas and tree branches, with their
 * grid lines. DrawGrid and the group box and header steps also accept a null Graphics; they then
 * only measure and advance the same paging state, so counting pages and printing follow one path.
 * DrawGrid is called once per page and uses up rows through fPrintedRowCount and column pages
 * through fCurColPage, choosing which to advance from PrintOrder. Right-to-left grids are laid out
 * left to right and mirrored about fPageBounds by the RTL helpers.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Collections.Generic;
using EvteRio.Windows.iGridLib;

namespace EvteRio.Windows.iGridLib.Printing
{
    public partial class iGPrintManager
    {
        /// <summary>
        /// True while no row has been used up in the current pass. That is the case when the page
        /// being laid out starts at the grid's first row, including later column pages that restart
        /// at that row.
        /// </summary>
        private bool WillVeryFirstRowBePrinted()
        {
            return fPrintedRowCount == 0;
        }

        /// <summary>
        /// Checks if there requires more pages.
        /// </summary>
        private bool DrawGrid(Graphics g, Rectangle gridAreaBounds, int lastRowExtraHeight, out Rectangle leftBounds)
        {
            // Lays out one page of the grid. It reserves or draws the group box and the column
            // header, fills rows until the area is used, and then decides what the next page
            // shows. It returns true when another page is needed. leftBounds receives the area
            // under the last printed row, which PrintPage uses for the document footer.
            // lastRowExtraHeight is the room the document footer needs, and it is required only
            // next to the grid's last row.
            leftBounds = gridAreaBounds;
            // An empty area prints nothing and returns false, so paging stops instead of asking
            // for more pages.
            if (gridAreaBounds.Width <= 0 || gridAreaBounds.Height <= 0)
            {
                return false;
            }

            // The scale factor is recomputed on every page from this width. The column split is
            // built only once per pass, because SetupColCountPerPageArray checks
            // fColCountPerPageArrayInitialized.
            CalculateColWidthScaleFactor(gridAreaBounds.Width);
            SetupColCountPerPageArray(gridAreaBounds.Width);
            
            Rectangle availableGridBounds = gridAreaBounds;

            // The group box is printed only when the grid shows it, shows its header, and is
            // actually grouped.
            if (fGrid.GroupBox.Visible && fGrid.Header.Visible && fGrid.GroupObject.Count > 0)
            {
                // OnFirstPage draws the group box on page index 0. On later pages that still start
                // at the first row, such as later column pages of the first row strip, it only
                // reserves the group box height through a null Graphics, so those pages get the
                // same room for rows as the first page.
                if (fPrintGroupBox == iGPrintGroupBox.OnFirstPage)
                {
                    // if fPageNumber is zero, we are printing for real, so we print for real,
                    // otherwise, we are just measuring.
                    if (fPageNumber == 0)
                    {
                        availableGridBounds = DrawGroupBoxRTL(g, availableGridBounds);
                    }
                    else if (WillVeryFirstRowBePrinted())
                    {
                        availableGridBounds = DrawGroupBoxRTL(null, availableGridBounds);
                    }
                }
                else if (fPrintGroupBox == iGPrintGroupBox.OnEachPage)
                {
                    // OnEachPage draws or measures the group box on every page. During counting g
                    // is null, so nothing is painted.
                    availableGridBounds = DrawGroupBoxRTL(g, availableGridBounds);
                }
            }

            // Top of the grid below the group box. It is kept so that the outline drawn later
            // starts under the group box but above the column header.
            Rectangle groupBoxBounds = availableGridBounds;

            // BeforeFirstRow prints the column header only on pages that start at the grid's first
            // row, while OnEveryPage repeats it on every page. Both modes need the grid's own
            // header to be visible.
            bool drawGridHeader = fGrid.Header.Visible && (fPrintGridHeader == iGPrintGridHeader.OnEveryPage ||
                                                           (fPrintGridHeader == iGPrintGridHeader.BeforeFirstRow && fPrintedRowCount == 0));
            if (drawGridHeader)
            {
                availableGridBounds = DrawGridHeader(g, availableGridBounds);
            }

            // Saved because DrawGridCellsAndRowHdr advances fPrintedRowCount. The RightDown branch
            // restores it so that the next column page prints the same rows.
            int tempPrintedRowCount = fPrintedRowCount;

            Rectangle cellsAndRowHdrBounds;
            // morePages holds true once the grid's last printable row has been placed. The returns
            // below negate it, so that the returned value means rows remain.
            bool morePages = DrawGridCellsAndRowHdr(g, availableGridBounds, lastRowExtraHeight, out cellsAndRowHdrBounds, drawGridHeader);

            // The remaining area keeps the full width and runs from the bottom of the printed rows
            // to the bottom of the grid area. Example: an area at Y 100 with height 800 and rows
            // ending at 600 gives Y 600 with height 300.
            leftBounds = new Rectangle(gridAreaBounds.X, cellsAndRowHdrBounds.Y + cellsAndRowHdrBounds.Height, gridAreaBounds.Width, (gridAreaBounds.Y + gridAreaBounds.Height) - (cellsAndRowHdrBounds.Y + cellsAndRowHdrBounds.Height));

            // The outline is drawn only when OutlineColor is set. It spans from the group box top
            // to the last printed row and across the row header and cells. The half-unit offsets
            // centre a one-unit pen on the edge pixels.
            if (g != null && fOutlineColor != Color.Empty)
            {
                RectangleF outlineBounds = new RectangleF(cellsAndRowHdrBounds.X + .5f, groupBoxBounds.Y + .5f, cellsAndRowHdrBounds.Width - 1, cellsAndRowHdrBounds.Bottom - groupBoxBounds.Y - 1);
                if (outlineBounds.Width > 0 && outlineBounds.Height > 0)
                {
                    using (Pen pen = new Pen(fOutlineColor))
                    {
                        g.DrawRectangle(pen, outlineBounds.X, outlineBounds.Y, outlineBounds.Width, outlineBounds.Height);
                    }
                }
            }

            // DownRight prints all rows of a column page before moving right. Only when those rows
            // are done does it take the next column page, starting again at row 0. The order of
            // the && matters, because NextColPage advances or wraps fCurColPage as a side effect.
            if (this.PrintOrder == iGPrintOrder.DownRight)
            {
                if (morePages && NextColPage())
                {
                    fPrintedRowCount = 0;
                    return true;
                }
                else
                {
                    // Either rows remain on this column page (true), or the last column page is
                    // done and NextColPage has wrapped fCurColPage to 0 (false).
                    return !morePages;
                }
            }
            else
            {
                // RightDown prints every column page of a row strip before moving down. Each call
                // advances the column page and rewinds fPrintedRowCount to the first row of the
                // strip. After the last column page, fCurColPage wraps to 0 and the rows stay
                // advanced, so the next page starts the next strip.
                if (NextColPage())
                {
                    fPrintedRowCount = tempPrintedRowCount;
                    return true;
                }
                else
                {
                    return !morePages;
                }
            }
        }

        /// <summary>
        /// Divisor that GetDrawColWidth applies to every column width. 1 keeps the real widths; a
        /// larger value shrinks the columns, which happens only under ResizeCols.
        /// </summary>
        private double fColWidthScaleFactor = 1d;

        private void CalculateColWidthScaleFactor(int pageWidth)
        {
            // Reset first so that modes other than ResizeCols, and grids that already fit, print
            // at their real widths.
            fColWidthScaleFactor = 1.0;

            if (fFitColsOnPage == iGFitColsOnPage.ResizeCols)
            {
                int nonSplittableAreaWidth = GetVisibleColsWidth();
                // Columns shrink only when the visible columns, level indents and row header
                // together exceed the page. Example: columns totalling 1000, a row header of 50,
                // no groups and a page of 800 give 1000 / 750 ≈ 1.333, so a 300-wide column draws
                // 225 wide.
                if (nonSplittableAreaWidth + fGrid.GroupObject.Count * fGrid.LevelIndent + GetRowHeaderAreaVisibleWidth() > pageWidth)
                {
                    fColWidthScaleFactor = (double)nonSplittableAreaWidth / GetPageColsAreaWidth(pageWidth, true);
                }
            }
        }

        /// <summary>
        /// Width left for columns after the printed row header. When includeGroupLevels is set (the
        /// first column page) the indents of all group levels are also subtracted.
        /// </summary>
        private int GetPageColsAreaWidth(int pageWidth, bool includeGroupLevels)
        {
            int width = pageWidth - GetRowHeaderAreaVisibleWidth();
            if (includeGroupLevels)
            {
                width -= fGrid.GroupObject.Count * fGrid.LevelIndent;
            }
            return width;
        }

        /// <summary>
        /// Gets the total width of the visible columns.
        /// </summary>
        private int GetVisibleColsWidth()
        {
            // Sums real, unscaled widths. Each IsColVisible call raises FilterCol.
            int width = 0;
            foreach (iGCol col in fGrid.Cols)
            {
                if (IsColVisible(col))
                {
                    width += col.Width;
                }
            }
            return width;
        }

        /// <summary>
        /// A column prints when it is visible, is not hidden by grouping, and the FilterCol handler
        /// leaves PrintCol set. The event is raised on every call, many times per page and again in
        /// counting passes. A handler must give the same answer each time, or counting and printing
        /// lay out differently.
        /// </summary>
        private bool IsColVisible(iGCol col)
        {
            if (col == null)
            {
                throw new ArgumentNullException("col");
            }

            // && binds tighter than ||, so a grouped column is hidden only when ShowWhenGrouped is
            // off.
            if (!col.Visible || col.GroupIndex >= 0 && !col.ShowWhenGrouped)
            {
                return false;
            }

            iGFilterColEventArgs ea = new iGFilterColEventArgs(fGrid, col.Index);
            OnFilterCol(ea);
            if (!ea.PrintCol)
            {
                return false;
            }

            return true;
        }

        private int GetDrawColWidth(iGCol col)
        {
            if (col == null)
            {
                throw new ArgumentNullException("col");
            }

            // The cast truncates, so a column of 100 with a factor of 1.5 draws 66 wide. The drawn
            // widths can therefore sum to a few units less than the page.
            return (int)(col.Width / fColWidthScaleFactor);
        }

        /// <summary>
        /// Returns the highest frozen column order that prints, or -1 when none does. The start is
        /// clamped so that a frozen count larger than the column count does not index past the end.
        /// </summary>
        private int GetLastVisibleFrozenColOrder()
        {
            for (int i = Math.Min(fGrid.FrozenArea.ColCount - 1, fGrid.Cols.Count - 1); i >= 0; i--)
            {
                if (IsColVisible(fGrid.Cols.FromOrder(i)))
                {
                    return i;
                }
            }
            return -1;
        }
 
        #region Enhancements for RTL

        /// <summary>
        /// Lines whose end point is less than their start on either axis are skipped, so callers
        /// can pass a reversed range and draw nothing. For right-to-left grids both x values are
        /// mirrored about the centre of fPageBounds: with X 100 and width 600, x 150 becomes 650.
        /// </summary>
        private void DrawLineRTL(Graphics g, Pen pen, float x1, float y1, float x2, float y2)
        {
            if (x1 > x2 || y1 > y2)
            {
                return;
            }

            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                x1 = 2 * fPageBounds.X + fPageBounds.Width - x1;
                x2 = 2 * fPageBounds.X + fPageBounds.Width - x2;
            }

            g.DrawLine(pen, x1, y1, x2, y2);
        }

        /// <summary>
        /// Empty rectangles are skipped. Mirroring also subtracts the width so the rectangle keeps
        /// its extent: with page X 100 and width 600, a fill at x 150 with width 50 lands at 600 to
        /// 650.
        /// </summary>
        private void FillRectangleRTL(Graphics g, Brush brush, float x, float y, float width, float height)
        {
            if (width <= 0 || height <= 0)
            {
                return;
            }

            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                x = 2 * fPageBounds.X + fPageBounds.Width - x - width;
            }

            g.FillRectangle(brush, x, y, width, height);
        }

        /// <summary>
        /// Mirrors a whole rectangle in the same way. It is used for the clip region in
        /// DrawLevelArea and for placing merged-cell bitmaps.
        /// </summary>
        private Rectangle TransformRectRTL(Rectangle value)
        {           
            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                value.X = 2 * fPageBounds.X + fPageBounds.Width - value.X - value.Width;
            }
            return value;
        }

        #endregion Enhancements for RTL

        #region Appearance

        /// <summary>
        /// Empty means no override. Grid lines and tree lines then keep the grid's own colours, and
        /// DrawGrid draws no outline.
        /// </summary>
        private static readonly Color cDefaultOutlineColor = Color.Empty;
        private static readonly Color cDefaultTreeLineColor = Color.Empty;
        private static readonly Color cDefaultGridLineColor = Color.Empty;

        private Color fOutlineColor = cDefaultOutlineColor;
        private Color fTreeLineColor = cDefaultTreeLineColor;
        private Color fGridLineColor = cDefaultGridLineColor;

        private bool ShouldSerializeOutlineColor()
        {
            return fOutlineColor != cDefaultOutlineColor;
        }

        private bool ShouldSerializeTreeLineColor()
        {
            return fTreeLineColor != cDefaultTreeLineColor;
        }

        private void ResetOutlineColor()
        {
            fOutlineColor = cDefaultOutlineColor;
        }

        private void ResetTreeLineColor()
        {
            fTreeLineColor = cDefaultTreeLineColor;
        }

        #endregion Appearance

        #region Drawing RowHeader and Cells

        /// <summary>
        /// Both lists are indexed by group level and hold the back colour and row type recorded
        /// from the most recent auto group row at that level. SetupLevelAreaArrays fills them and
        /// only ResetPrinting clears them, so entries carry over from page to page.
        /// </summary>
        private ArrayList fLevelAreaColors = new ArrayList();
        private ArrayList fGroupLevelRowTypes = new ArrayList();
        /// <summary>
        /// Grid index of the last row that prints, or -1 when none does. ResetPrinting sets it, and
        /// DrawGridCellsAndRowHdr compares against it to tell when all rows are done.
        /// </summary>
        private int fLastVisibleRowInGridIndex = -1;

        /// <summary>
        /// Places rows from fPrintedRowCount into the area in two passes. The first pass finds how
        /// many rows fit; the second draws them, only when g is not null, and advances
        /// fPrintedRowCount past them. It returns true once the grid's last printable row has been
        /// placed. cellsAndRowHdrBounds receives the rectangle the placed rows occupy.
        /// </summary>
        private bool DrawGridCellsAndRowHdr(Graphics g, Rectangle cellsAndRowHdrAreaBounds, int lastRowExtraHeight, out Rectangle cellsAndRowHdrBounds, bool gridHeaderDrawn)
        {
            // An empty area places no rows and returns true, as if every row had been placed.
            if (cellsAndRowHdrAreaBounds.Width <= 0 || cellsAndRowHdrAreaBounds.Height <= 0)
            {
                cellsAndRowHdrBounds = Rectangle.Empty;
                return true;
            }

            int lastVisibleRowIndex = -1;
            
            bool isFirstVisibleRow = true;

            int curY = cellsAndRowHdrAreaBounds.Y;

            // Fit pass. The first printable row is always taken even if it is taller than the
            // area, so each page advances by at least one row.
            for (int i = fPrintedRowCount; i <= fLastVisibleRowInGridIndex; i++)
            {
                iGRow row = fGrid.Rows[i];

                if (IsRowVisible(row))
                {
                    if (!isFirstVisibleRow)
                    {
                        int rowHeight = GetRowHeight(row);
                        // The grid's last printable row must also leave room for the document
                        // footer, so the footer always prints on the same page as that row.
                        if (i == fLastVisibleRowInGridIndex)
                        {
                            if (curY + rowHeight + lastRowExtraHeight > cellsAndRowHdrAreaBounds.Bottom)
                            {
                                break;
                            }
                        }
                        else if (curY + rowHeight > cellsAndRowHdrAreaBounds.Bottom)
                        {
                            break;
                        }

                        // RequestPageBreak is raised only for rows after the first one on the
                        // page. A true answer ends the page before this row. The event is raised
                        // again in every counting pass.
                        if (DoRequestPageBreak(i))
                        {
                            break;
                        }
                    }

                    lastVisibleRowIndex = i;
                    curY += GetRowHeight(row);
                    isFirstVisibleRow = false;
                }
            }

            // Last printable frozen row at or before the last row on this page, or -1. The search
            // runs down from that point toward the top of the grid, not only over this page's
            // rows.
            int frozenLastVisibleRowIndex = -1;
            for (int i = Math.Min(lastVisibleRowIndex,fGrid.FrozenArea.RowCount - 1); i >= 0; i--)
            {
                if (IsRowVisible(i))
                {
                    frozenLastVisibleRowIndex = i;
                    break;
                }
            }

            int pageColOrderStart;
            int pageColOrderEnd;
            // Column orders covered by the current column page. The end is start - 1 when there
            // are no column pages.
            GetStartEndPageColOrders(out pageColOrderStart, out pageColOrderEnd);

            // Searches back for the last printable column on this page. It stops at
            // pageColOrderStart - 1 when no column on the page prints.
            int lastVisibleColOrder = pageColOrderEnd;
            for (; lastVisibleColOrder >= pageColOrderStart; lastVisibleColOrder--)
            {
                if (IsColVisible(fGrid.Cols.FromOrder(lastVisibleColOrder)))
                {
                    break;
                }
            }

            // Last printable column on this page that lies in the row-text span.
            int lastVisibleAboveRowTextColOrder = lastVisibleColOrder;
            for (; lastVisibleAboveRowTextColOrder >= pageColOrderStart; lastVisibleAboveRowTextColOrder--)
            {
                if (IsColIncludedInRowText(lastVisibleAboveRowTextColOrder) && IsColVisible(fGrid.Cols.FromOrder(lastVisibleAboveRowTextColOrder)))
                {
                    break;
                }
            }

            // Last printable frozen column at or before lastVisibleColOrder. The search may go
            // below the page start, giving an order on an earlier column page, or -1.
            int lastVisibleFrozenColOrder = Math.Min(lastVisibleColOrder, fGrid.FrozenArea.ColCount - 1);
            for (; lastVisibleFrozenColOrder >= 0; lastVisibleFrozenColOrder--)
            {
                if (IsColVisible(fGrid.Cols.FromOrder(lastVisibleFrozenColOrder)))
                {
                    break;
                }
            }

            // Width of the cell section: level indents are counted only on the first column page,
            // plus the drawn widths of printable columns. Example: 2 groups, LevelIndent 16 and
            // printable columns of 100 and 80 at factor 1 give 212.
            int cellSectionWidth = 0;
            if (pageColOrderStart == 0)
            {
                cellSectionWidth += fGrid.GroupObject.Count * fGrid.LevelIndent;
            }

            int visibleColCount = 0;
            for (int i = pageColOrderStart; i <= pageColOrderEnd; i++)
            {
                iGCol col = fGrid.Cols.FromOrder(i);
                if (IsColVisible(col))
                {
                    visibleColCount++;

                    cellSectionWidth += GetDrawColWidth(col);
                }
            }

            bool isFirstPrintedRow = true;

            curY = cellsAndRowHdrAreaBounds.Y;
            cellsAndRowHdrBounds = new Rectangle(cellsAndRowHdrAreaBounds.X, cellsAndRowHdrAreaBounds.Y, cellSectionWidth + GetRowHeaderAreaVisibleWidth(), 0);
            // In right-to-left mode the occupied rectangle is mirrored within the area, so the
            // outline that DrawGrid draws from it sits on the right.
            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                cellsAndRowHdrBounds.X = 2 * cellsAndRowHdrAreaBounds.X + cellsAndRowHdrAreaBounds.Width - cellsAndRowHdrBounds.X - cellsAndRowHdrBounds.Width;
            }

            // Draw pass. fPrintedRowCount advances for every index, hidden rows included, so after
            // the loop it equals lastVisibleRowIndex + 1.
            for (int i = fPrintedRowCount; i <= lastVisibleRowIndex; i++)
            {
                iGRow row = fGrid.Rows[i];

                if (IsRowVisible(row))
                {
                    int nextVisibleRowLevel = 0;
                    int? nextVisibleRowIndex = null;

                    // Finds the next printable row on this same page, if any. DrawGridRow uses its
                    // level and type to close level areas and group lines.
                    for (int j = i + 1; j <= lastVisibleRowIndex; j++)
                    {
                        iGRow nextRow = fGrid.Rows[j];

                        if (IsRowVisible(nextRow))
                        {
                            nextVisibleRowLevel = nextRow.Level;
                            nextVisibleRowIndex = j;
                            break;
                        }
                    }

                    if (g != null)
                    {
                        DrawGridRow(g, row, curY, cellsAndRowHdrAreaBounds, pageColOrderStart, pageColOrderEnd, cellSectionWidth, visibleColCount, lastVisibleRowIndex, lastVisibleColOrder, lastVisibleAboveRowTextColOrder, frozenLastVisibleRowIndex, lastVisibleFrozenColOrder, nextVisibleRowIndex, nextVisibleRowLevel, isFirstPrintedRow, gridHeaderDrawn);
                    }

                    isFirstPrintedRow = false;
                    curY += GetRowHeight(row);
                    cellsAndRowHdrBounds.Height = curY - cellsAndRowHdrBounds.Y;

                    // Parity flips for each printed row and carries over to the next page. Only
                    // ResetPrinting clears it.
                    fIsEven = !fIsEven;
                }

                fPrintedRowCount++;
            }

            // True when the last placed row is the grid's last printable row. It is also true when
            // the grid has no printable rows, since both indexes are then -1.
            return lastVisibleRowIndex >= fLastVisibleRowInGridIndex;
        }

        /// <summary>
        /// Row parity that DrawGridRow passes to the grid's cell drawing as isEven and its
        /// negation.
        /// </summary>
        private bool fIsEven;

        /// <summary>
        /// Chooses the row header's horizontal line style. An explicit width wins. A system-drawn
        /// header printed without DrawSystemStyledRowHeader gets the default pen. When that option
        /// is on, the default pen is used only if the caller asks for it, as for outer borders.
        /// Otherwise the zero-width style is returned and DrawHGridLine draws nothing.
        /// </summary>
        private iGPenStyle GetRowHdrHGridLine(bool returnDefaultForSystemHeader)
        {
            if (fGrid.RowHeader.HGridLinesStyle.Width > 0)
            {
                return fGrid.RowHeader.HGridLinesStyle;
            }
            else
            {
                if (fGrid.RowHeader.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledRowHeader) != iGPrintingOptions.DrawSystemStyledRowHeader))
                {
                    return GetDefaultRowHdrPenStyle();
                }
                else
                {
                    if (returnDefaultForSystemHeader && fGrid.RowHeader.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledRowHeader) == iGPrintingOptions.DrawSystemStyledRowHeader))
                    {
                        return GetDefaultRowHdrPenStyle();
                    }
                    else
                    {
                        return fGrid.RowHeader.HGridLinesStyle;
                    }
                }
            }
        }
        
        /// <summary>
        /// Vertical counterpart of GetRowHdrHGridLine, with the same order of choices.
        /// </summary>
        private iGPenStyle GetRowHdrVGridLine(bool returnDefaultForSystemHeader)
        {
            if (fGrid.RowHeader.VGridLinesStyle.Width > 0)
            {
                return fGrid.RowHeader.VGridLinesStyle;
            }
            else
            {
                if (fGrid.RowHeader.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledRowHeader) != iGPrintingOptions.DrawSystemStyledRowHeader))
                {
                    return GetDefaultRowHdrPenStyle();
                }
                else
                {
                    if (returnDefaultForSystemHeader && fGrid.RowHeader.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledRowHeader) == iGPrintingOptions.DrawSystemStyledRowHeader))
                    {
                        return GetDefaultRowHdrPenStyle();
                    }
                    else
                    {
                        return fGrid.RowHeader.VGridLinesStyle;
                    }
                }
            }
        }

        /// <summary>
        /// The pen colour is the dark shade of the row header's back colour, or of the grid's
        /// CellCtrlBackColor when the header colour is Empty. Its width is whatever a new
        /// iGPenStyle starts with.
        /// </summary>
        private iGPenStyle GetDefaultRowHdrPenStyle()
        {
            iGPenStyle penStyle = new iGPenStyle();
            if (fGrid.RowHeader.BackColor.IsEmpty)
            {
                penStyle.Color = iGColorManager.GetColorControlDark(fGrid.CellCtrlBackColor);
            }
            else
            {
                penStyle.Color = iGColorManager.GetColorControlDark(fGrid.RowHeader.BackColor);
            }
            return penStyle;
        }

        private bool IsRowVisible(int rowIndex)
        {
            return IsRowVisible(fGrid.Rows[rowIndex]);
        }
        /// <summary>
        /// A row prints when it is visible, the FilterRow handler leaves PrintRow set, and either
        /// ForceExpandGroups is on or VisibleParentExpanded is true. FilterRow is not raised for
        /// rows already hidden.
        /// </summary>
        private bool IsRowVisible(iGRow row)
        {
            if (row == null)
            {
                throw new ArgumentNullException("row");
            }

            if (!row.Visible)
            {
                return false;
            }

            iGFilterRowEventArgs ea = new iGFilterRowEventArgs(fGrid, row.Index);
            OnFilterRow(ea);
            if (!ea.PrintRow)
            {
                return false;
            }

            return fForceExpandGroups || row.VisibleParentExpanded;
        }

        private int GetRowHeight(iGRow row)
        {
            if (row == null)
            {
                throw new ArgumentNullException();
            }

            return row.Height;
        }

        /// <summary>
        /// NormalCellHeight is the part of the row used by ordinary cells. DrawGridRow places the
        /// row text cell in the rest of the height below it.
        /// </summary>
        private int GetRowNormalCellHeight(iGRow row)
        {
            if (row == null)
            {
                throw new ArgumentNullException();
            }

            return row.NormalCellHeight;
        }
        
        /// <summary>
        /// Draws a row from grid.
        /// </summary>
        /// <param name="cellsAndRowHdrAreaBounds">Available rows and RowHeader area bounds.</param>
        /// <param name="lastVisibleColOrder">Col order for the last visible Col on the whole grid.</param>
        private void DrawGridRow(Graphics g, iGRow row, int y, Rectangle cellsAndRowHdrAreaBounds, int startColOrder, int endColOrder, int colsWidthWithLevelArea, int visibleColCount, int lastVisibleRowIndex, int lastVisibleColOrder, int lastVisibleAboveRowTextColOrder, int lastVisibleFrozenRowIndex, int lastVisibleFrozenColOrder, int? nextVisibleRowIndex, int nextVisibleRowLevel, bool isFirstRow, bool gridHeaderDrawn)
        {
            // Draws one row at y. It draws the row header, each printable cell of the column page
            // (or, for group rows, one row text cell across the page), the row text cell, level
            // indents and tree branches, grid lines, and finally the row's left border.
            // DrawGridCellsAndRowHdr calls it only with a real Graphics.
            if (row == null)
            {
                throw new ArgumentNullException("row");
            }

            if (cellsAndRowHdrAreaBounds.Width <= 0 || cellsAndRowHdrAreaBounds.Height <= 0)
            {
                return;
            }

            if (colsWidthWithLevelArea < 0)
            {
                throw new ArgumentOutOfRangeException("colsWidthWithLevelArea");
            }
            if (visibleColCount < 0)
            {
                throw new ArgumentOutOfRangeException("visibleColCount");
            }
            if (nextVisibleRowLevel < 0)
            {
                throw new ArgumentOutOfRangeException("nextVisibleRowLevel");
            }

            int rowHeight = GetRowHeight(row);
            int rowNormalCellHeight = GetRowNormalCellHeight(row);

            // These flags choose the last-row and frozen-edge line styles through
            // GetHorizontalGridLinePenStyle.
            bool isLastVisibleRow = row.Index == lastVisibleRowIndex;
            bool isLastVisibleFrozenRow = row.Index == lastVisibleFrozenRowIndex;

            bool drawRowHdr = IsRowHeaderVisible();

            // Row header: its right line, its bottom line and its contents inside them. The top
            // line is added only on the page's first row when no column header sits above it.
            if (drawRowHdr)
            {
                int x = cellsAndRowHdrAreaBounds.X;
                int y2 = y;
                int width = GetRowHeaderAreaVisibleWidth();
                int height = rowHeight;

                iGPenStyle rowHdrVGridLine = GetRowHdrVGridLine(false);
                // Lines lie inside the header's width and height. Example: a 2-wide vertical line
                // on a 40-wide header starts at x + 38.
                int rowHdrVGridLineX = x + width - rowHdrVGridLine.Width;
                int rowHdrVGridLineY1 = y2;
                int rowHdrVGridLineY2 = y2 + height - 1;
                this.DrawVGridLine(g, rowHdrVGridLine, rowHdrVGridLineX, rowHdrVGridLineY1, rowHdrVGridLineY2);

                iGPenStyle rowHdrHGridLine = GetRowHdrHGridLine(false);
                int gridRowHdrHGridLineX1 = x;
                int gridRowHdrHGridLineX2 = x + width - 1 - rowHdrVGridLine.Width;
                int gridRowHdrHGridLineY = y2 + height - rowHdrHGridLine.Width;
                DrawHGridLine(g, rowHdrHGridLine, gridRowHdrHGridLineX1, gridRowHdrHGridLineX2, gridRowHdrHGridLineY);

                int gridRowHdrContentsX = x;
                int gridRowHdrContentsY = y2;
                int gridRowHdrContentsWidth = width - rowHdrVGridLine.Width;
                int gridRowHdrContentsHeight = height - rowHdrHGridLine.Width;

                DrawGridRowHdrContentsRTL(g, row, gridRowHdrContentsX, gridRowHdrContentsY, gridRowHdrContentsWidth, gridRowHdrContentsHeight);

                if (isFirstRow && !gridHeaderDrawn)
                {
                    DrawHGridLine(g, GetRowHdrHGridLine(true), x, x + width - 1, y);
                }
            }

            int rowLevelArea;
            // Level indentation applies only to non-frozen rows on the first column page. Frozen
            // rows and later column pages start their cells at the left edge of the cell section.
            if (row.Index <= lastVisibleFrozenRowIndex || startColOrder != 0)
            {
                rowLevelArea = 0;
            }
            else
            {
                rowLevelArea = row.Level;
            }

            // The tree branch list is created on the first non-frozen row after ResetPrinting and
            // updated for each later one. DrawLevelArea and DrawGridCellContentsRTL index it by
            // level.
            if (row.Index > lastVisibleFrozenRowIndex && fGrid.TreeLines.Visible)
            {
                if (fTreeBranchData == null)
                {
                    fTreeBranchData = new List<iGTreeBranchState>();
                    iGInternalInfrastructure.FillTreeBranchData(fGrid, fTreeBranchData, row.Index, true, new iGIsRowVisibleDelegate(IsRowVisible));
                }
                else
                {
                    iGInternalInfrastructure.FillTreeBranchData(fGrid, fTreeBranchData, row.Index, false, new iGIsRowVisibleDelegate(IsRowVisible));
                }
            }

            // Cells start right after the printed row header.
            int cellsX = cellsAndRowHdrAreaBounds.X + GetRowHeaderAreaVisibleWidth();
            int colX = cellsX;
            int treeCellIndex = -1;

            // int.MinValue marks a value not yet set. These values are set only when a row-text
            // column or the tree column is met on this page.
            int aboveRowTextCellX = int.MinValue;
            int firstAboveRowTextColIndex = int.MinValue;
            int treeCellBackgroundColWidth = int.MinValue;
            int rowTextCellLevelArea = int.MinValue;

            // Group rows skip the per-cell loop and are drawn later as one row text cell spanning
            // the page.
            bool isGroupRow = row.Type == iGRowType.AutoGroupRow || row.Type == iGRowType.ManualGroupRow;
            bool drawLeftBorder = true;

            #region Drawing Grid Cells Loop

            if (!isGroupRow)
            {
                bool isFirstVisibleCell = true;
                for (int i = startColOrder; i <= endColOrder; i++)
                {
                    iGCol col = fGrid.Cols.FromOrder(i);
                    int drawColWidth = GetDrawColWidth(col);

                    if (IsColVisible(col))
                    {
                        iGCell cell = fGrid.Cells[row.Index, col.Index];
                        iGCell spanRootCell = cell.SpanRoot;

                        // A cell that spans more than one column or row is a merged root. A cell
                        // whose span root is another cell is a non-root part of the span.
                        iGPrintManager.iGCellKindAsMerged mergeKind = iGCellKindAsMerged.Normal;
                        if (cell.SpanCols > 1 || cell.SpanRows > 1)
                        {
                            mergeKind = iGCellKindAsMerged.MergedRoot;
                        }
                        else if (spanRootCell.ColIndex != cell.ColIndex || spanRootCell.RowIndex != cell.RowIndex)
                        {
                            mergeKind = iGCellKindAsMerged.MergedNonRoot;
                        }

                        // A non-root part whose root bitmap is not cached is treated as a root,
                        // for example when the root lies on an earlier page. It then renders the
                        // merged content for the remaining span itself. This ensures that
                        // TryGetValue in the non-root case below always finds a bitmap.
                        if (mergeKind == iGCellKindAsMerged.MergedNonRoot && 
                            !fMergedCellBitmapDic.ContainsKey(spanRootCell))
                        {
                            mergeKind = iGCellKindAsMerged.MergedRoot;
                        }
                        
                        #region Tree Button Indent

                        bool containsTreeButton = false;

                        // Without a TreeCol, the first printable column of the first column page
                        // carries the tree button and the level area. With a TreeCol, that column
                        // carries them wherever it falls.
                        if (fGrid.TreeCol == null)
                        {
                            if (treeCellIndex == -1 && startColOrder == 0)
                            {
                                treeCellIndex = col.Index;
                                containsTreeButton = true;
                            }
                        }
                        else
                        {
                            if (fGrid.TreeCol.Index == col.Index)
                            {
                                treeCellIndex = col.Index;
                                containsTreeButton = true;
                            }
                        }

                        #endregion
                        
                        bool colIncludedInRowText = IsColIncludedInRowText(i);

                        bool isLastVisibleCol = i == lastVisibleColOrder;
                        bool isLastVisibleAboveRowTextCol = i == lastVisibleAboveRowTextColOrder;
                        bool isLastVisibleFrozenCol = i == lastVisibleFrozenColOrder;

                        // For merged cells, checks whether any printable column to the right, or
                        // row below, still belongs to the span. Only the last part draws the
                        // closing grid lines and, for non-roots, releases the bitmap.
                        bool isLastVisibleSpanCol = true;
                        bool isLastVisibleSpanRow = true;

                        if (mergeKind == iGCellKindAsMerged.MergedRoot ||
                            mergeKind == iGCellKindAsMerged.MergedNonRoot)
                        {
                            for (int j = i + 1; j <= fGrid.Cols[spanRootCell.ColIndex].Order + spanRootCell.SpanCols - 1; j++)
                            {
                                iGCol spanCol = fGrid.Cols.FromOrder(j);
                                if (IsColVisible(spanCol))
                                {
                                    isLastVisibleSpanCol = false;
                                    break;
                                }
                            }

                            for (int j = row.Index + 1; j <= spanRootCell.RowIndex + spanRootCell.SpanRows - 1; j++)
                            {
                                iGRow spanRow = fGrid.Rows[j];
                                if (IsRowVisible(spanRow))
                                {
                                    isLastVisibleSpanRow = false;
                                    break;
                                }
                            }
                        }
                        
                        #region Grid Lines

                        // Line visibility follows the row-text rules in IsVerticalGridLineVisible
                        // and IsHorizontalGridLineVisible. Line styles depend on whether this is
                        // the last column, last row or frozen edge.
                        bool drawVGridLine = IsVerticalGridLineVisible(colIncludedInRowText, isLastVisibleAboveRowTextCol);
                        iGPenStyle vGridLine = GetVerticalGridLinePenStyle(isLastVisibleCol, isLastVisibleFrozenCol);
                        
                        bool drawHGridLine = IsHorizontalGridLineVisible(colIncludedInRowText);
                        iGPenStyle hGridLine = GetHorizontalGridLinePenStyle(isLastVisibleRow, isLastVisibleFrozenRow, false, colIncludedInRowText);

                        #endregion Grid Lines

                        #region Contents & Bkgnd Bounds

                        int gridCellBkgndX = colX;
                        int gridCellBkgndWidth = drawColWidth;
                        // The tree column's background starts after this row's level indent and
                        // also takes in the indents of deeper levels. Column and level area
                        // together therefore always span width + GroupObject.Count × LevelIndent.
                        // Example: 2 groups, LevelIndent 16, level 1 and width 100 give a
                        // background from colX + 16 that is 116 wide, and colX then advances by
                        // 132.
                        if (containsTreeButton)
                        {
                            gridCellBkgndX += rowLevelArea * fGrid.LevelIndent;
                            gridCellBkgndWidth += (fGrid.GroupObject.Count - rowLevelArea) * fGrid.LevelIndent;
                            // Holds the tree column's left x, which is passed to DrawLevelArea as
                            // its x.
                            treeCellBackgroundColWidth = colX;
                        }

                        // The first row-text column fixes where the row text cell begins.
                        if (colIncludedInRowText && aboveRowTextCellX == int.MinValue)
                        {
                            firstAboveRowTextColIndex = col.Index;
                            aboveRowTextCellX = gridCellBkgndX;
                        }

                        int gridCellBkgndHeight;
                        // Columns above the row text stop at the normal cell height, and the row
                        // text cell fills the rest.
                        if (colIncludedInRowText)
                        {
                            gridCellBkgndHeight = rowNormalCellHeight;
                        }
                        else
                        {
                            gridCellBkgndHeight = rowHeight;
                        }

                        // Contents exclude the width of the right line and the bottom line.
                        int gridCellContentsX = gridCellBkgndX;
                        int gridCellContentsWidth = gridCellBkgndWidth;
                        gridCellContentsWidth -= vGridLine.Width;
                        int gridCellContentsY = y;
                        int gridCellContentsHeight = gridCellBkgndHeight;
                        gridCellContentsHeight -= hGridLine.Width;

                        int adjMergedBkgndX = gridCellBkgndX;
                        int adjMergedBkgndY = y;
                        int adjMergedBkgndWidth;
                        int adjMergedBkgndHeight;

                        // The background gives up space for a line only where a line is drawn, and
                        // only at the span's last column or row. A merged cell's background
                        // therefore runs across the interior lines of its span.
                        adjMergedBkgndWidth = gridCellBkgndWidth;
                        if (drawVGridLine && isLastVisibleSpanCol)
                        {
                            adjMergedBkgndWidth -= vGridLine.Width;
                        }

                        adjMergedBkgndHeight = gridCellBkgndHeight;
                        if (drawHGridLine && isLastVisibleSpanRow)
                        {
                            adjMergedBkgndHeight -= hGridLine.Width;
                        }

                        #endregion Contents & Bkgnd Bounds

                        #region Draw Cell

                        switch (mergeKind)
                        {
                            case iGCellKindAsMerged.Normal:
                                {
                                    DrawGridCellContentsRTL(g, cell, gridCellContentsX, gridCellContentsY, gridCellContentsWidth, gridCellContentsHeight, adjMergedBkgndX, adjMergedBkgndY, adjMergedBkgndWidth, adjMergedBkgndHeight, fIsEven, !fIsEven, false);
                                    break;
                                }
                            // Merged root: the whole printable span is rendered once into a bitmap
                            // and cached for the span's other parts. Only this cell's own slice is
                            // drawn now.
                            case iGCellKindAsMerged.MergedRoot:
                                {
                                    int width = gridCellBkgndWidth;
                                    int adjBkgndWidth = gridCellBkgndWidth;

                                    // width and adjBkgndWidth
                                    for (int j = i + 1; j <= fGrid.Cols[spanRootCell.ColIndex].Order + spanRootCell.SpanCols - 1; j++)
                                    {
                                        iGCol col2 = fGrid.Cols.FromOrder(j);
                                        if (IsColVisible(col2))
                                        {
                                            int drawColWidth2 = GetDrawColWidth(col2);
                                            width += drawColWidth2;
                                            adjBkgndWidth += drawColWidth2;
                                        }
                                    }

                                    int height = gridCellBkgndHeight;
                                    int adjBkgndHeight = gridCellBkgndHeight;

                                    // height and adjBkgndHeight
                                    for (int j = row.Index + 1; j <= spanRootCell.RowIndex + spanRootCell.SpanRows - 1; j++)
                                    {
                                        iGRow row2 = fGrid.Rows[j];
                                        if (IsRowVisible(row2))
                                        {
                                            int rowHeight2 = GetRowHeight(row2);
                                            height += rowHeight2;
                                            adjBkgndHeight += rowHeight2;
                                        }
                                    }

                                    // The bitmap size treats page units as hundredths of an inch
                                    // and converts them to device pixels using g's resolution.
                                    // Example: 200 units at 600 dpi give 1200 pixels.
                                    Bitmap bmp = new Bitmap((int)(width * g.DpiX / 100f), (int)(height * g.DpiY / 100f), g);
                                    using (Graphics graph = Graphics.FromImage(bmp))
                                    {
                                        int bmpX = TransformRectRTL(new Rectangle(0, 0, width, height)).X;
                                        DrawGridCellContentsRTL(graph, spanRootCell, bmpX, 0, width, height, bmpX, 0, adjBkgndWidth, adjBkgndHeight, fIsEven, !fIsEven, false);
                                    }
                                    // Entries are keyed by span root through
                                    // iGCellEqualityComparer. An entry lives until the span's last
                                    // printable part is drawn, which may be on a later page.
                                    fMergedCellBitmapDic.Add(spanRootCell, bmp);

                                    // Source slice in bitmap pixels for this cell: its width and
                                    // height are scaled by the bitmap resolution / 100. The slice
                                    // is taken from the left edge, or from the right edge in
                                    // right-to-left mode.
                                    Rectangle srcRec = new Rectangle(fGrid.RightToLeft == RightToLeft.Yes ? bmp.Width - (int)(gridCellBkgndWidth * bmp.HorizontalResolution / 100f) : 0, 0, (int)(gridCellBkgndWidth * bmp.HorizontalResolution / 100f), (int)(gridCellBkgndHeight * bmp.VerticalResolution / 100f));
                                    g.DrawImage(bmp, TransformRectRTL(new Rectangle(gridCellContentsX, gridCellContentsY, gridCellBkgndWidth, gridCellBkgndHeight)).X, gridCellContentsY, srcRec, GraphicsUnit.Pixel);
                                    break;
                                }
                            // Non-root part: copies the slice of the cached bitmap that lies at
                            // this cell's offset inside the span.
                            case iGCellKindAsMerged.MergedNonRoot:
                                {
                                    // The offsets sum the drawn widths and heights of the
                                    // printable columns and rows between the span root and this
                                    // cell.
                                    int spanX = 0;
                                    int spanY = 0;

                                    // x
                                    for (int j = i - 1; j >= spanRootCell.Col.Order; j--)
                                    {
                                        iGCol spanCol2 = fGrid.Cols.FromOrder(j);
                                        if (IsColVisible(spanCol2))
                                        {
                                            spanX += GetDrawColWidth(spanCol2);
                                        }
                                    }

                                    // y
                                    for (int j = row.Index - 1; j >= spanRootCell.RowIndex; j--)
                                    {
                                        iGRow spanRow2 = fGrid.Rows[j];
                                        if (IsRowVisible(spanRow2))
                                        {
                                            spanY += GetRowHeight(spanRow2);
                                        }
                                    }

                                    Bitmap bmp;
                                    fMergedCellBitmapDic.TryGetValue(spanRootCell, out bmp);
                                    
                                    Rectangle srcRec = new Rectangle(fGrid.RightToLeft == RightToLeft.Yes ? bmp.Width - (int)((spanX + gridCellBkgndWidth) * bmp.HorizontalResolution / 100f) : (int)(spanX * bmp.HorizontalResolution / 100f), (int)(spanY * bmp.VerticalResolution / 100f), (int)(gridCellBkgndWidth * bmp.HorizontalResolution / 100f), (int)(gridCellBkgndHeight * bmp.VerticalResolution / 100f));
                                    g.DrawImage(bmp, TransformRectRTL(new Rectangle(gridCellContentsX, gridCellContentsY, gridCellBkgndWidth, gridCellBkgndHeight)).X, gridCellContentsY, srcRec, GraphicsUnit.Pixel);

                                    // The bottom-right printable part is the last to use the
                                    // bitmap, so the bitmap is disposed and removed here.
                                    if (isLastVisibleSpanRow && isLastVisibleSpanCol)
                                    {
                                        bmp.Dispose();
                                        fMergedCellBitmapDic.Remove(spanRootCell);
                                    }

                                    // When the row's first printed cell continues a span from
                                    // printable columns to its left, the row's left border would
                                    // cut through the merged cell, so it is turned off.
                                    if (isFirstVisibleCell)
                                    {
                                        for (int j = i - 1; j >= spanRootCell.Col.Order; j--)
                                        {
                                            iGCol tempCol = fGrid.Cols.FromOrder(j);
                                            if (IsColVisible(tempCol))
                                            {
                                                drawLeftBorder = false;
                                                break;
                                            }
                                        }
                                    }

                                    break;
                                }
                        }
                        
                        #endregion Draw Cell

                        #region Draw Grid Lines

                        // A right line is drawn only at a span's last printable column. In the
                        // last printed column it runs the full row height, through the row text
                        // area; elsewhere it stops at the background height.
                        if (isLastVisibleSpanCol && drawVGridLine)
                        {
                            int lineY = y;
                            int lineY2;
                            if (i == lastVisibleColOrder)
                            {
                                lineY2 = y + gridCellBkgndHeight - 1;
                            }
                            else
                            {
                                lineY2 = y + adjMergedBkgndHeight - 1;
                            }
                            DrawVGridLine(g, vGridLine, gridCellBkgndX + gridCellBkgndWidth - vGridLine.Width, lineY, lineY2);
                        }

                        // With no grouping, the horizontal line starts at this column's left
                        // edge, not at the level offset.
                        int hGridLineX1 = fGrid.GroupObject.Count == 0 ? colX : gridCellBkgndX;
                        // The line is shortened when the row text ends in the last column, so that
                        // it does not run under that column's right line.
                        int hGridLineX2 = hGridLineX1 + drawColWidth - 1;
                        if (isLastVisibleSpanCol && drawVGridLine && lastVisibleAboveRowTextColOrder == lastVisibleColOrder)
                        {
                            hGridLineX2 -= fGrid.GridLines.VerticalLastCol.Width;
                        }
                        
                        // The bottom line is drawn only under the span's last printable row, and
                        // it uses GridLines.Horizontal.
                        if (isLastVisibleSpanRow && drawHGridLine)
                        {
                            iGPenStyle penStyle = fGrid.GridLines.Horizontal;
                            DrawHGridLine(g, penStyle, hGridLineX1, hGridLineX2, y + gridCellBkgndHeight - penStyle.Width);
                        }

                        // On the page's first row with no column header above it, a top border is
                        // drawn in the last-row style. It is skipped across a merged part whose
                        // span already has printable rows above it.
                        if (isFirstRow && !gridHeaderDrawn && IsHorizontalGridLineVisible(false))
                        {
                            bool drawLastRowBottomGridLine = true;
                            if (mergeKind == iGCellKindAsMerged.MergedNonRoot)
                            {
                                for (int j = row.Index - 1; j >= spanRootCell.RowIndex; j--)
                                {
                                    iGRow spanRow2 = fGrid.Rows[j];
                                    if (IsRowVisible(spanRow2))
                                    {
                                        drawLastRowBottomGridLine = false;
                                        break;
                                    }
                                }
                            }
                            if (drawLastRowBottomGridLine)
                            {
                                DrawHGridLine(g, fGrid.GridLines.HorizontalLastRow, hGridLineX1, hGridLineX2, y);
                            }
                        }

                        #endregion Draw Grid Lines

                        // The tree column also advances past the level area it took in.
                        colX += drawColWidth;
                        if (containsTreeButton)
                        {
                            colX += fGrid.GroupObject.Count * fGrid.LevelIndent;
                        }

                        // Running width of the row-text span, from the first row-text column's
                        // background to the right edge of the last row-text column met so far.
                        if (colIncludedInRowText && aboveRowTextCellX != int.MinValue)
                        {
                            rowTextCellLevelArea = colX - aboveRowTextCellX;
                        }

                        isFirstVisibleCell = false;
                    }
                }
            }

            #endregion Drawing Normal(not group, not rowText) Grid Cells Loop


            // RowText
            #region Draw RowText Cell

            if (aboveRowTextCellX != int.MinValue)
            {
                // Row text cell: it lies below the normal cell height and across the row-text
                // columns. Its line styles are those of the last row-text column.
                iGPenStyle hGridLine = GetHorizontalGridLinePenStyle(isLastVisibleRow, isLastVisibleFrozenRow, false, false);
                iGPenStyle vGridLine = GetVerticalGridLinePenStyle(lastVisibleAboveRowTextColOrder == lastVisibleColOrder, lastVisibleAboveRowTextColOrder == lastVisibleFrozenColOrder);

                int rowTextCellX = aboveRowTextCellX;
                int rowTextCellWidth = rowTextCellLevelArea;
                rowTextCellWidth -= vGridLine.Width;

                int rowTextCellBkgndX = aboveRowTextCellX;
                int rowTextCellBkgndWidth = rowTextCellLevelArea;
                if (IsVerticalGridLineVisible(false, false))
                {
                    rowTextCellBkgndWidth -= vGridLine.Width;
                }

                // Example: a 40-high row with 20-high normal cells gives a row text cell starting
                // at y + 20 that is 20 high, less the bottom line.
                int rowTextCellY = y + rowNormalCellHeight;
                int rowTextCellHeight = rowHeight - rowNormalCellHeight;
                rowTextCellHeight -= hGridLine.Width;

                int rowTextCellBkgndY = rowTextCellY;
                int rowTextCellBkgndHeight = rowHeight - rowNormalCellHeight;
                if (IsHorizontalGridLineVisible(false))
                {
                    rowTextCellBkgndHeight -= hGridLine.Width;
                }

                DrawGridCellContentsRTL(g, row.RowTextCell, rowTextCellX, rowTextCellY, rowTextCellWidth, rowTextCellHeight, rowTextCellBkgndX, rowTextCellBkgndY, rowTextCellBkgndWidth, rowTextCellBkgndHeight, fIsEven, !fIsEven, false);

                // The row text's right line reaches the row bottom only when the row text ends at
                // the last printed column.
                if (IsVerticalGridLineVisible(false, false))
                {
                    int y1 = y + rowNormalCellHeight;
                    int y2;
                    if (lastVisibleAboveRowTextColOrder == lastVisibleColOrder)
                    {
                        y2 = y + rowHeight - 1;
                    }
                    else
                    {
                        y2 = y + rowNormalCellHeight + rowTextCellBkgndHeight - 1;
                    }
                    DrawVGridLine(g, vGridLine, aboveRowTextCellX + rowTextCellLevelArea - vGridLine.Width, y1, y2);
                }

                if (IsHorizontalGridLineVisible(false))
                {
                    int x1 = aboveRowTextCellX;
                    int x2 = aboveRowTextCellX + rowTextCellLevelArea - 1;
                    if (IsVerticalGridLineVisible(true, true) && lastVisibleAboveRowTextColOrder == lastVisibleColOrder)
                    {
                        x2 -= fGrid.GridLines.VerticalLastCol.Width;
                    }
                    DrawHGridLine(g, hGridLine, x1, x2, y + rowHeight - hGridLine.Width);
                }
            }

            #endregion Draw RowText Cell

            #region Draw Level Area, Tree Branch

            // Records this row's colour and type if it is an auto group row, before the level area
            // code below reads them.
            SetupLevelAreaArrays(row, treeCellIndex);

            iGPenStyle groupLevelHGridLine = null;
            int hGridLineWidth = 0;

            bool drawLevelHGridLine = IsHorizontalGridLineVisible(false);
            if (drawLevelHGridLine)
            {
                groupLevelHGridLine = GetHorizontalGridLinePenStyle(isLastVisibleRow, isLastVisibleFrozenRow, isGroupRow, false);
                hGridLineWidth = groupLevelHGridLine.Width;
            }

            // Level lines are drawn under group rows, and under rows followed on this page by a
            // row that is not Normal.
            bool drawLevelArea = false;
            if (isGroupRow)
            {
                drawLevelArea = true;
            }
            else if (nextVisibleRowIndex != null && fGrid.Rows[nextVisibleRowIndex.Value].Type != iGRowType.Normal)
            {
                drawLevelArea = true;
            }

            if (drawLevelArea)
            {
                if (drawLevelHGridLine)
                {
                    // The horizontal line starts after the indents that stay open for the next
                    // row. Only the first column page shows indents. The level is capped at the
                    // number of known levels and, when deeper than this row, limited to this row's
                    // level (plus one for an auto group row). Example: LevelIndent 16, level 2 and
                    // a GroupRows width of 1 give x1 = cellsX + 31.
                    int x1 = cellsX;
                    int x2;
                    int nextVisibleRowLevel2 = 0;
                    if (startColOrder == 0)
                    {
                        nextVisibleRowLevel2 = nextVisibleRowLevel;
                    }

                    if (fLevelAreaColors.Count < nextVisibleRowLevel2)
                    {
                        nextVisibleRowLevel2 = fLevelAreaColors.Count;
                    }

                    if (rowLevelArea < nextVisibleRowLevel2)
                    {
                        if (row.Type == iGRowType.AutoGroupRow)
                        {
                            nextVisibleRowLevel2 = rowLevelArea + 1;
                        }
                        else
                        {
                            nextVisibleRowLevel2 = rowLevelArea;
                        }
                    }

                    x1 += nextVisibleRowLevel2 * fGrid.LevelIndent;
                    if (nextVisibleRowLevel2 > 0)
                    {
                        x1 -= fGrid.GridLines.GroupRows.Width;
                    }

                    // The right end is the section's last unit, less the last column's line width
                    // when vertical lines are on.
                    x2 = cellsX + colsWidthWithLevelArea - 1;
                    if (IsVerticalGridLineVisible(false, false))
                    {
                        x2 -= fGrid.GridLines.VerticalLastCol.Width;
                    }

                    DrawHGridLine(g, groupLevelHGridLine, x1, x2, y + rowHeight - groupLevelHGridLine.Width);

                    // With FillGroupRowBackground set, the strip of the line's band between this
                    // row's indent and x1 is painted with the colour recorded for this level.
                    if (row.Type == iGRowType.AutoGroupRow && (fPrintingOptions & iGPrintingOptions.FillGroupRowBackground) == iGPrintingOptions.FillGroupRowBackground)
                    {
                        int levelRectX = cellsX + rowLevelArea * fGrid.LevelIndent;
                        int levelRectWidth = x1 - levelRectX;
                        if (levelRectWidth > 0)
                        {
                            using (Brush brush = new SolidBrush((Color)fLevelAreaColors[rowLevelArea]))
                            {
                                FillRectangleRTL(g, brush, levelRectX, y + rowHeight - groupLevelHGridLine.Width, levelRectWidth, groupLevelHGridLine.Width);
                            }
                        }
                    }
                }
            }

            // Draw Last Horizontal Grid Line For Group Row
            if (isGroupRow)
            {
                // Group row: one row text cell spans the cell section from this row's level indent
                // to the right edge. Its right line uses the frozen edge style when the page ends
                // at the last frozen column and that edge has width.
                bool drawVGridLine = IsVerticalGridLineVisible(false, false);

                iGPenStyle vGridLine;
                if (lastVisibleColOrder == lastVisibleFrozenColOrder && fGrid.FrozenArea.ColsEdge.Width > 0)
                {
                    vGridLine = fGrid.FrozenArea.ColsEdge;
                }
                else
                {
                    vGridLine = fGrid.GridLines.VerticalLastCol;
                }

                // On the first column page, a group row's level area starts at the cell section's
                // left edge.
                if (startColOrder == 0)
                {
                    treeCellBackgroundColWidth = cellsX;
                }

                int rowTextCellX = cellsX;
                int rowTextCellWidth = colsWidthWithLevelArea;

                rowTextCellX += rowLevelArea * fGrid.LevelIndent;
                rowTextCellWidth -= rowLevelArea * fGrid.LevelIndent;
                rowTextCellWidth -= vGridLine.Width;

                int rowTextCellBkgndX = cellsX;
                int rowTextCellBkgndWidth = colsWidthWithLevelArea;

                rowTextCellBkgndX += rowLevelArea * fGrid.LevelIndent;
                rowTextCellBkgndWidth -= rowLevelArea * fGrid.LevelIndent;

                if (drawVGridLine)
                {
                    rowTextCellBkgndWidth -= vGridLine.Width;
                }

                int rowTextCellY = y;
                int rowTextCellHeight = rowHeight;
                // Space at the bottom is kept for the frozen rows edge when this is the last
                // frozen row; otherwise it is kept for the group row line.
                if (isLastVisibleFrozenRow && fGrid.FrozenArea.RowsEdge.Width > 0)
                {
                    rowTextCellHeight -= fGrid.FrozenArea.RowsEdge.Width;
                }
                else
                {
                    rowTextCellHeight -= fGrid.GridLines.GroupRows.Width;
                }

                int rowTextCellBkgndY = y;
                int rowTextCellBkgndHeight = rowHeight;
                if (IsHorizontalGridLineVisible(false))
                {
                    if (isLastVisibleFrozenRow && fGrid.FrozenArea.RowsEdge.Width > 0)
                    {
                        rowTextCellBkgndHeight -= fGrid.FrozenArea.RowsEdge.Width;
                    }
                    else
                    {
                        rowTextCellBkgndHeight -= fGrid.GridLines.GroupRows.Width;
                    }
                }

                // Group rows never pass row parity, and the tree button is hidden on later column
                // pages.
                DrawGridCellContentsRTL(g, row.RowTextCell, rowTextCellX, rowTextCellY, rowTextCellWidth, rowTextCellHeight, rowTextCellBkgndX, rowTextCellBkgndY, rowTextCellBkgndWidth, rowTextCellBkgndHeight, false, false, startColOrder != 0);

                if (drawVGridLine)
                {
                    int vGridLineX = cellsX + colsWidthWithLevelArea - vGridLine.Width;
                    DrawVGridLine(g, vGridLine, vGridLineX, y, y + rowHeight - 1);
                }

                if (isFirstRow && !gridHeaderDrawn && IsHorizontalGridLineVisible(false))
                {
                    DrawHGridLine(g, fGrid.GridLines.HorizontalLastRow, cellsX, cellsX + colsWidthWithLevelArea - 1, y);
                }
            }

            #endregion Draw Level Area, Tree Branch

            // The level area is drawn when the tree column was on this page, or when this is a
            // group row on the first column page. Its width is all level indents plus the tree
            // column, or the whole section when no column carries the tree.
            if (treeCellBackgroundColWidth != int.MinValue)
            {
                int levelAreaWidth;
                if (treeCellIndex >= 0)
                {
                    levelAreaWidth = fGrid.GroupObject.Count * fGrid.LevelIndent + GetDrawColWidth(fGrid.Cols[treeCellIndex]);
                }
                else
                {
                    levelAreaWidth = colsWidthWithLevelArea;
                }

                DrawLevelArea(g, row, treeCellBackgroundColWidth, y, levelAreaWidth, hGridLineWidth, nextVisibleRowLevel, firstAboveRowTextColIndex == treeCellIndex, treeCellIndex >= 0 && IsColIncludedInRowText(fGrid.Cols[treeCellIndex].Order));
            }

            #region RowHeader After Grid Vertical Lines

            // Left border of the row. It uses the row header style when the header prints;
            // otherwise it uses the last-column vertical style, but only if there are cells or a
            // group row and vertical lines are on.
            if (drawLeftBorder)
            {
                iGPenStyle pen;
                if (drawRowHdr)
                {
                    pen = GetRowHdrVGridLine(true);
                }
                else
                {
                    if ((visibleColCount > 0 || isGroupRow) && IsVerticalGridLineVisible(false, false))
                    {
                        pen = fGrid.GridLines.VerticalLastCol;
                    }
                    else
                    {
                        pen = null;
                    }
                }

                if (pen != null)
                {
                    DrawVGridLine(g, pen, cellsAndRowHdrAreaBounds.X, y, y + rowHeight - 1);             
                }
            }

            #endregion RowHeader After Grid Vertical Lines
        }

        /// <summary>
        /// Paints the indent strips of a row, one LevelIndent wide per level. Each strip can get a
        /// fill, a right line for levels owned by a group row, and a vertical tree branch where
        /// fTreeBranchData calls for one. Rows at level 0 have no strips.
        /// </summary>
        private void DrawLevelArea(Graphics g, iGRow row, int x, int y, int width, int hGridLineWidth, int nextVisibleRowLevel, bool isFirstVisibleAboveRowTextCol, bool isAboveRowText)
        {
            if (g == null)
            {
                throw new ArgumentNullException("g");
            }
            if (row == null)
            {
                throw new ArgumentNullException("row");
            }
            if (width < 0)
            {
                throw new ArgumentOutOfRangeException("width");
            }
            if (hGridLineWidth < 0)
            {
                throw new ArgumentOutOfRangeException("hGridLineWidth");
            }
            if (nextVisibleRowLevel < 0)
            {
                throw new ArgumentOutOfRangeException("nextVisibleRowLevel");
            }

            if (row.Level == 0 || width <= 0 || GetRowHeight(row) <= 0)
            {
                return;
            }

            Region oldClip = null;
            Region newClip = null;
            // When the given width is narrower than the indents, for example with a narrow tree
            // column, drawing is clipped to that width. The old clip is restored at the end.
            if (width < row.Level * fGrid.LevelIndent)
            {
                oldClip = g.Clip;
                newClip = oldClip.Clone();
                newClip.Intersect(TransformRectRTL(new Rectangle(x, y, width, GetRowHeight(row))));
                g.Clip = newClip;
            }

            Size treeButtonSize = fGrid.GetTreeButtonFullSize();
            bool isGroupRow = row.Type == iGRowType.AutoGroupRow || row.Type == iGRowType.ManualGroupRow;
            // A non-group row whose tree column lies inside the row-text span but is not its first
            // column: its strips cover only the normal cell height.
            bool isRowTextPart = !isGroupRow && !isFirstVisibleAboveRowTextCol && isAboveRowText;

            for (int level = 0; level < row.Level; level++)
            {
                iGPenStyle levelVGridLine;
                // A level gets a right line only when horizontal lines are on and the level's
                // recorded row type is a group row. Otherwise a zero-width style makes
                // DrawVGridLine skip it.
                if (IsHorizontalGridLineVisible(false) && level < fGroupLevelRowTypes.Count &&
                    ((iGRowType)fGroupLevelRowTypes[level] == iGRowType.AutoGroupRow || (iGRowType)fGroupLevelRowTypes[level] == iGRowType.ManualGroupRow))
                {
                    levelVGridLine = fGrid.GridLines.GroupRows;
                }
                else
                {
                    levelVGridLine = new iGPenStyle();
                    levelVGridLine.Width = 0;
                }

                int levelX = x + level * fGrid.LevelIndent;
                int levelWidth = fGrid.LevelIndent - levelVGridLine.Width;
                int levelHeight;
                if (isRowTextPart)
                {
                    levelHeight = Math.Min(GetRowHeight(row), GetRowNormalCellHeight(row));
                    // The strip stops above the bottom line when the next row is not as deep as
                    // this level, or when no colour is known for the level. Otherwise it runs on
                    // into the next row.
                    if (nextVisibleRowLevel <= level || level >= fLevelAreaColors.Count)
                    {
                        levelHeight -= fGrid.GridLines.Horizontal.Width;
                    }
                }
                else
                {
                    levelHeight = GetRowHeight(row);
                    if (nextVisibleRowLevel <= level || level >= fLevelAreaColors.Count)
                    {
                        levelHeight -= hGridLineWidth;
                    }
                }

                // The fill uses the recorded level colour while one exists for the level. Past the
                // known levels it uses the row's own back colour, if ColorizeRowLevelIndent is
                // set.
                if ((fPrintingOptions & iGPrintingOptions.FillGroupRowBackground) == iGPrintingOptions.FillGroupRowBackground)
                {
                    if (level < fLevelAreaColors.Count)
                    {
                        Color levelColor = (Color)fLevelAreaColors[level];
                        if (!levelColor.IsEmpty)
                        {
                            using (Brush brush = new SolidBrush(levelColor))
                            {
                                FillRectangleRTL(g, brush, levelX, y, levelWidth, levelHeight);
                            }
                        }
                    }
                    else if (fGrid.ColorizeRowLevelIndent && row.CellStyle != null && row.CellStyle.BackColor != Color.Empty)
                    {
                        using (Brush brush = new SolidBrush(row.CellStyle.BackColor))
                        {
                            FillRectangleRTL(g, brush, levelX, y, levelWidth, levelHeight);
                        }
                    }
                }

                if (levelVGridLine.Width > 0)
                {
                    int lineY2 = y + GetRowHeight(row) - 1;
                    // When level ≥ the next row's level the indent closes here, so the line stops
                    // above the bottom line.
                    if (level >= nextVisibleRowLevel)
                    {
                        lineY2 -= hGridLineWidth;
                    }
                    DrawVGridLine(g, levelVGridLine, x + (level + 1) * fGrid.LevelIndent - levelVGridLine.Width, y, lineY2);
                }

                if (fTreeBranchData != null && fTreeBranchData[level] == iGTreeBranchState.Vertical)
                {
                    // The branch x is the middle of the tree button, after the button indent, plus
                    // one unit.
                    int branchX = 1 + levelX + iGrid.GetTreeButtonIndent() + treeButtonSize.Width / 2;
                    int branchY2;
                    if (isRowTextPart)
                    {
                        branchY2 = y + Math.Min(GetRowHeight(row), GetRowNormalCellHeight(row));
                    }
                    else
                    {
                        branchY2 = y + GetRowHeight(row);
                    }
                    DrawTreeBranchRTL(g, branchX, y, branchX, branchY2);
                }
            }

            // The clip is restored only if it was replaced above, and then both regions are
            // disposed.
            if (oldClip != null)
            {
                g.Clip = oldClip;
                newClip.Dispose();
                oldClip.Dispose();
            }
        }

        private void DrawTreeBranchRTL(Graphics g, int x1, int y1, int x2, int y2)
        {
            DrawLineRTL(g, fTreeLinesPen, x1, y1, x2, y2);
        }

        private void DrawGridRowHdrContentsRTL(Graphics g, iGRow row, int x, int y, int width, int height)
        {
            if (row == null)
            {
                throw new ArgumentNullException("row");
            }

            if (width <= 0 || height <= 0)
            {
                return;
            }

            // Mirrored with the header width so the header lands on the right in right-to-left
            // mode.
            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                x = 2 * fPageBounds.X + fPageBounds.Width - x - width;
            }

            // FillRowHdrBackground turns on the header fill, and DrawSystemStyledRowHeader turns
            // on the system look.
            bool fillBackground = (fPrintingOptions & iGPrintingOptions.FillRowHdrBackground) == iGPrintingOptions.FillRowHdrBackground;
            bool drawSystem = (fPrintingOptions & iGPrintingOptions.DrawSystemStyledRowHeader) == iGPrintingOptions.DrawSystemStyledRowHeader;
            fGrid.DrawRowHdrContents(g, row.Index, x, y, width, height, fillBackground, drawSystem, true);
        }

        private void DrawGridCellContentsRTL(Graphics g, iGCell cell, int contentsX, int contentsY, int contentsWidth, int contentsHeight, int backgroundX, int backgroundY, int backgroundWidth, int backgroundHeight, bool isEven, bool isOdd, bool hideTreeButton)
        {
            if (cell == null)
            {
                throw new ArgumentNullException("cell");
            }

            if (contentsWidth <= 0 || contentsHeight <= 0)
            {
                return;
            }

            // Contents and background are each mirrored with their own width.
            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                contentsX = 2 * fPageBounds.X + fPageBounds.Width - contentsX - contentsWidth;
                backgroundX = 2 * fPageBounds.X + fPageBounds.Width - backgroundX - backgroundWidth;
            }

            bool fillBackground;
            // Group row cells fill according to FillGroupRowBackground; all other cells fill
            // according to FillCellBackground.
            if (cell.Row.Type == iGRowType.AutoGroupRow || cell.Row.Type == iGRowType.ManualGroupRow)
            {
                fillBackground = (fPrintingOptions & iGPrintingOptions.FillGroupRowBackground) == iGPrintingOptions.FillGroupRowBackground;
            }
            else
            {
                fillBackground = (fPrintingOptions & iGPrintingOptions.FillCellBackground) == iGPrintingOptions.FillCellBackground;
            }

            // The cell's tree branch state is looked up by its row's level. The check box flag
            // passed is true when SystemCheckBox is off.
            fGrid.DrawCellContents(g, cell.RowIndex, cell.ColIndex, contentsX, contentsY, contentsWidth, contentsHeight, fillBackground, backgroundX, backgroundY, backgroundWidth, backgroundHeight, isEven, isOdd,
                (fPrintCellControls & iGPrintCellControls.ComboButton) == iGPrintCellControls.ComboButton,
                (fPrintCellControls & iGPrintCellControls.EllipsisButton) == iGPrintCellControls.EllipsisButton,
                !hideTreeButton && (fPrintCellControls & iGPrintCellControls.TreeButton) == iGPrintCellControls.TreeButton,
                fTreeBranchData == null ? iGTreeBranchState.None : fTreeBranchData[cell.Row.Level],
                fForceExpandGroups,
                fTreeLinesPen,
                (fPrintingOptions & iGPrintingOptions.SystemCheckBox) != iGPrintingOptions.SystemCheckBox,
                true);
        }

        /// <summary>
        /// A column order is in the row-text span from RowTextStartColNear up to max(start, Count -
        /// RowTextEndColFar - 1), and only in row mode with row text visible. Example: 10 columns,
        /// start 2 and end-far 3 give orders 2 to 6.
        /// </summary>
        private bool IsColIncludedInRowText(int colOrder)
        {
            return fGrid.RowMode && fGrid.RowTextVisible && (colOrder >= fGrid.RowTextStartColNear && !(colOrder > Math.Max(fGrid.RowTextStartColNear, fGrid.Cols.Count - fGrid.RowTextEndColFar - 1)));
        }

        /// <summary>
        /// Called by ResetPrinting so that level colours and tree state start fresh in each pass.
        /// </summary>
        private void ResetLevelAreaArrays()
        {
            fLevelAreaColors.Clear();
            fGroupLevelRowTypes.Clear();

            if (fTreeBranchData != null)
            {
                fTreeBranchData = null;
            }
        }

        /// <summary>
        /// Only auto group rows record anything. The lists grow with Empty and Normal entries up to
        /// the row's level. Example: empty lists and a level-2 group row add three entries and then
        /// set index 2.
        /// </summary>
        private void SetupLevelAreaArrays(iGRow row, int treeColIndex)
        {
            if (row == null)
            {
                throw new ArgumentNullException("row");
            }
            if (treeColIndex < -1 || treeColIndex >= fGrid.Cols.Count)
            {
                throw new ArgumentOutOfRangeException("firstVisibleColIndex");
            }

            if (row.Type == iGRowType.AutoGroupRow)
            {
                while (fLevelAreaColors.Count <= row.Level)
                {
                    fLevelAreaColors.Add(Color.Empty);
                    fGroupLevelRowTypes.Add(iGRowType.Normal);
                }

                // The level color comes from the group row's tree cell (its row text cell when no
                // column holds the tree), so the indent matches the group row's background.
                iGCell treeCell = treeColIndex >= 0 ? row.Cells[treeColIndex] : row.RowTextCell;
                fLevelAreaColors[row.Level] = treeCell.EffectiveBackColor;
                fGroupLevelRowTypes[row.Level] = row.Type;
            }
        }

        /// <summary>
        /// The row header prints only when the grid shows it and PrintRowHeader is set. Otherwise
        /// its width counts as 0 everywhere in the layout.
        /// </summary>
        private bool IsRowHeaderVisible()
        {
            return fGrid.RowHeader.Visible && fPrintRowHeader;
        }

        private int GetRowHeaderAreaVisibleWidth()
        {
            if (IsRowHeaderVisible())
            {
                return fGrid.RowHeader.Width;
            }
            return 0;
        }

        #endregion Drawing RowHeader and Cells

        #region Drawing GroupBox

        /// <summary>
        /// Gets available bounds.
        /// </summary>
        private Rectangle DrawGroupBoxRTL(Graphics g, Rectangle gridAreaBounds)
        {
            // Returns the area below the group box height whether or not g is null, so measuring
            // reserves the same space. The group box is drawn across the full width of the area.
            if (gridAreaBounds.Width <= 0 || gridAreaBounds.Height <= 0)
            {
                return gridAreaBounds;
            }

            if (g != null)
            {
                int startColOrder;
                int endColOrder;
                GetStartEndPageColOrders(out startColOrder, out endColOrder);
                int cellSectionWidth = fGrid.GroupObject.Count * fGrid.LevelIndent;
                for (int i = startColOrder; i <= endColOrder; i++)
                {
                    iGCol col = fGrid.Cols.FromOrder(i);
                    if (IsColVisible(col))
                    {
                        cellSectionWidth += GetDrawColWidth(col);
                    }
                }

                // The grid line colour override is passed on. Header fill and system style follow
                // the header printing options. The sort info flag passed is true when
                // SystemSortInfo is off.
                this.fGrid.DrawGroupBox(g, gridAreaBounds.X, gridAreaBounds.Y, gridAreaBounds.Width, fGrid.GroupBox.Height, fGridLineColor, false, (fPrintingOptions & iGPrintingOptions.FillColHdrBackground) == iGPrintingOptions.FillColHdrBackground, fGrid.Header.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) == iGPrintingOptions.DrawSystemStyledHeader), (fPrintingOptions & iGPrintingOptions.SystemSortInfo) != iGPrintingOptions.SystemSortInfo, true);
            }

            return new Rectangle(gridAreaBounds.X, gridAreaBounds.Y + fGrid.GroupBox.Height, gridAreaBounds.Width, gridAreaBounds.Height - fGrid.GroupBox.Height);
        }

        #endregion Drawing GroupBox

        #region Drawing Grid Header

        /// <summary>
        /// Gets available bounds.
        /// </summary>
        private Rectangle DrawGridHeader(Graphics g, Rectangle gridAreaBounds)
        {
            // Draws the column header rows across the current column page, with the row header's
            // own header cell at the left, and returns the area below the header. Header row 0 is
            // placed at the bottom of the header, and each later visible row sits above the
            // previous one.
            if (gridAreaBounds.Width <= 0 || gridAreaBounds.Height <= 0)
            {
                return gridAreaBounds;
            }

            iGPenStyle hdrVGridLine = GetHeaderVGridLine(false);
            iGPenStyle hdrHGridLine = GetHeaderHGridLine(false);
            iGPenStyle hdrSepLine;

            // The top separator is the header's separating line, or the header's horizontal line
            // style when the separating line has no width.
            if (fGrid.Header.SeparatingLine.Width > 0)
            {
                hdrSepLine = fGrid.Header.SeparatingLine;
            }
            else
            {
                hdrSepLine = hdrHGridLine;
            }
            
            int lastCellRightBorderX = -1;

            if (g != null)
            {
                // The row header's header cell gets a right line, a bottom line (the separating
                // line when it has width) and its contents.
                if (IsRowHeaderVisible())
                {
                    int x = gridAreaBounds.X;
                    int y = gridAreaBounds.Y + hdrSepLine.Width;
                    int width = GetRowHeaderAreaVisibleWidth();
                    int height = fGrid.Header.Height;

                    DrawVGridLine(g, hdrVGridLine, x + width - hdrVGridLine.Width, y, y + height - 1);

                    iGPenStyle rowHdrHGridLine;
                    if (fGrid.Header.SeparatingLine.Width > 0)
                    {
                        rowHdrHGridLine = fGrid.Header.SeparatingLine;
                    }
                    else
                    {
                        rowHdrHGridLine = hdrHGridLine;
                    }

                    DrawHGridLine(g, rowHdrHGridLine, x, x + width, y + height - rowHdrHGridLine.Width);

                    DrawGridRowHeaderHdrContentsRTL(g, x, y, width - hdrVGridLine.Width, height - rowHdrHGridLine.Width, x, width);
                }

                int pageColOrderStart;
                int pageColOrderEnd;
                GetStartEndPageColOrders(out pageColOrderStart, out pageColOrderEnd);

                int lastVisibleFrozenColOrder = GetLastVisibleFrozenColOrder();
                bool distedgefColMovedToClient = false;

                bool firstRowHdr = true;

                // bottomY starts at the header's bottom pixel and moves up by the height of each
                // visible header row.
                int bottomY = gridAreaBounds.Y + hdrSepLine.Width + fGrid.Header.Height - 1;

                bool cellDrawn = false;

                for (int r = 0; r < fGrid.Header.Rows.Count; r++)
                {
                    bool firstCol = true;

                    int i = pageColOrderStart;
                    int hdrCellX = gridAreaBounds.X + GetRowHeaderAreaVisibleWidth();
                    while (i <= pageColOrderEnd)
                    {
                        int colIndex = fGrid.Cols.FromOrder(i).Index;
                        // Each position resolves to its span root. remainColsSpan counts the
                        // root's columns from this position on: a root at order 3 spanning 4
                        // columns, seen at order 5, leaves 2.
                        iGColHdr cell = fGrid.Header.Cells[r, colIndex].SpanRoot;
                        int remainColsSpan = cell.SpanCols - (i - fGrid.Cols[cell.ColIndex].Order);

                        int drawableWidth = 0;
                        int visibleColsInCellSpan = 0;
                        // Only the printable columns of the span that fall on this page add width.
                        for (int j = i; j <= pageColOrderEnd && j < i + remainColsSpan; j++)
                        {
                            iGCol col = fGrid.Cols.FromOrder(j);
                            if (IsColVisible(col))
                            {
                                drawableWidth += GetDrawColWidth(col);
                                visibleColsInCellSpan++;
                            }
                        }

                        // On the first column page, the first header cell with printable columns
                        // also covers the level indents.
                        if (visibleColsInCellSpan > 0 && firstCol && pageColOrderStart == 0)
                        {
                            drawableWidth += fGrid.GroupObject.Count * fGrid.LevelIndent;
                        }

                        // When the span root is in a header row with a smaller index, this cell
                        // was already drawn from that row, since spans extend upward. The loop
                        // only advances past it.
                        if (r - cell.RowIndex + 1 > 1)
                        {
                            if (visibleColsInCellSpan > 0)
                            {
                                firstCol = false;
                            }
                            i += remainColsSpan;
                            hdrCellX += drawableWidth;
                            continue;
                        }

                        // Looks from the span root's column for the first header cell that spans
                        // more than one column, falling back to the last cell checked. That cell's
                        // SpanRows sets how many header rows the drawn cell covers.
                        iGColHdr spanRootHdrCell = null;
                        int startOrder = i;
                        int offsetFromRoot = i - fGrid.Cols[cell.ColIndex].Order;
                        if (offsetFromRoot > 0)
                        {
                            startOrder -= offsetFromRoot;
                        }
                        for (int j = startOrder; j <= pageColOrderEnd && j < i + remainColsSpan; j++)
                        {
                            spanRootHdrCell = fGrid.Header.Cells[r, fGrid.Cols.FromOrder(j).Index];
                            if (spanRootHdrCell.SpanCols > 1)
                            {
                                break;
                            }
                        }

                        int remainRoeSpan = spanRootHdrCell.SpanRows;
                        int totalSpanRowsHeight = 0;
                        int visibleRowsInCellSpan = 0;
                        // The height sums the visible header rows in the span, and contentsY then
                        // starts that many units above bottomY.
                        for (int j = r; j < r + remainRoeSpan; j++)
                        {
                            iGHdrRow row = fGrid.Header.Rows[j];
                            if (row.Visible)
                            {
                                totalSpanRowsHeight += GetHdrRowHeight(row);
                                visibleRowsInCellSpan++;
                            }
                        }

                        if (visibleColsInCellSpan > 0 && visibleRowsInCellSpan > 0)
                        {
                            // A span that crosses the last printable frozen column gets the frozen
                            // edge line instead of its normal right line. This happens only when
                            // the edge has width and vertical lines are visible.
                            bool isThisGridHeaderFrozenEdgeCol = ((i + remainColsSpan) > lastVisibleFrozenColOrder && i <= lastVisibleFrozenColOrder) && fGrid.FrozenArea.ColsEdge.Width > 0 && IsVerticalGridLineVisible(false, false);

                            bool drawVGridLine = !isThisGridHeaderFrozenEdgeCol;
                            // The bottom-most visible header row has no horizontal line when a
                            // separating line exists; that line is drawn under the whole header
                            // instead.
                            bool drawHGridLine = !firstRowHdr || fGrid.Header.SeparatingLine.Width == 0;

                            int contentsWidth = drawableWidth;
                            if (drawVGridLine)
                            {
                                contentsWidth -= hdrVGridLine.Width;
                            }
                            else if (isThisGridHeaderFrozenEdgeCol)
                            {
                                contentsWidth -= fGrid.FrozenArea.ColsEdge.Width;
                            }

                            int contentsY = bottomY - totalSpanRowsHeight + 1;
                            int contentsHeight = totalSpanRowsHeight;
                            if (drawHGridLine)
                            {
                                contentsHeight -= hdrHGridLine.Width;
                            }
                            else if (!drawHGridLine)
                            {
                                contentsHeight -= fGrid.Header.SeparatingLine.Width;
                            }

                            if (drawVGridLine && hdrVGridLine.Width > 0)
                            {
                                DrawVGridLine(g, hdrVGridLine, hdrCellX + drawableWidth - hdrVGridLine.Width, contentsY, bottomY);
                            }

                            // The frozen edge runs the full header height and is drawn only once
                            // per header.
                            if (isThisGridHeaderFrozenEdgeCol && !distedgefColMovedToClient)
                            {
                                DrawVGridLine(g, fGrid.FrozenArea.ColsEdge, hdrCellX + drawableWidth - fGrid.FrozenArea.ColsEdge.Width, gridAreaBounds.Y, gridAreaBounds.Y + hdrSepLine.Width + fGrid.Header.Height - 1);
                                distedgefColMovedToClient = true;
                            }

                            DrawGridHeaderCellContentsRTL(g, spanRootHdrCell, hdrCellX, contentsY, contentsWidth, contentsHeight, hdrCellX, drawableWidth);
                            cellDrawn = true;

                            if (drawHGridLine && hdrHGridLine.Width > 0)
                            {
                                DrawHGridLine(g, hdrHGridLine, hdrCellX, hdrCellX + drawableWidth - 1, bottomY + 1 - hdrHGridLine.Width);
                            }
                        }

                        if (visibleColsInCellSpan > 0)
                        {
                            firstCol = false;
                        }
                        i += remainColsSpan;
                        hdrCellX += drawableWidth;
                    }

                    // Right edge of the last placed header cell, used as the end of both separator
                    // lines.
                    lastCellRightBorderX = hdrCellX - 1;

                    iGHdrRow row1 = fGrid.Header.Rows[r];
                    if (row1.Visible)
                    {
                        firstRowHdr = false;
                        bottomY -= GetHdrRowHeight(row1);
                    }
                }

                // Separating line across the bottom of the header, then the top separator at the
                // area's top. Both are skipped when no header cell advanced the x position.
                if (fGrid.Header.SeparatingLine.Width > 0 && lastCellRightBorderX > 0)
                {
                    DrawHGridLine(g, this.fGrid.Header.SeparatingLine, gridAreaBounds.X, lastCellRightBorderX, gridAreaBounds.Y + hdrSepLine.Width + fGrid.Header.Height - fGrid.Header.SeparatingLine.Width);
                }

                if (hdrSepLine.Width > 0 && lastCellRightBorderX > 0)
                {
                    DrawHGridLine(g, hdrSepLine, gridAreaBounds.X, lastCellRightBorderX, gridAreaBounds.Y);
                }

                // Left border of the header, drawn when any header cell or the row header was
                // drawn.
                if (cellDrawn || IsRowHeaderVisible())
                {
                    int vGridLineX = gridAreaBounds.X;
                    int vGridLineY1 = gridAreaBounds.Y;
                    int vGridLineY2 = gridAreaBounds.Y + fGrid.Header.Height - 1;
                    DrawVGridLine(g, GetHeaderVGridLine(true), vGridLineX, vGridLineY1, vGridLineY2);
                }
            }

            // Returns the area under the header and the top separator, even when g is null.
            return new Rectangle(gridAreaBounds.X, gridAreaBounds.Y + fGrid.Header.Height + hdrSepLine.Width, gridAreaBounds.Width, gridAreaBounds.Height - fGrid.Header.Height - hdrSepLine.Width);
        }

        /// <summary>
        /// Mirrors the contents and the system background separately, then lets the grid draw the
        /// row header's header cell with the header printing options.
        /// </summary>
        private void DrawGridRowHeaderHdrContentsRTL(Graphics g, int contentsX, int contentsY, int contentsWidth, int contentsHeight, int systemBackgroundX, int systemBackgroundWidth)
        {
            if (g == null)
            {
                throw new ArgumentNullException("g");
            }

            if (contentsWidth <= 0 || contentsHeight <= 0)
            {
                return;
            }

            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                contentsX = 2 * fPageBounds.X + fPageBounds.Width - contentsX - contentsWidth;
                systemBackgroundX = 2 * fPageBounds.X + fPageBounds.Width - systemBackgroundX - systemBackgroundWidth;
            }

            fGrid.DrawRowHeaderColHdrContents(g, contentsX, contentsY, contentsWidth, contentsHeight, ((fPrintingOptions & iGPrintingOptions.FillColHdrBackground) == iGPrintingOptions.FillColHdrBackground), (fGrid.Header.DrawSystem && (fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) == iGPrintingOptions.DrawSystemStyledHeader), systemBackgroundX, systemBackgroundWidth, true);
        }

        private void DrawGridHeaderCellContentsRTL(Graphics g, iGColHdr cell, int contentsX, int contentsY, int contentsWidth, int contentsHeight, int systemBackgroundX, int systemBackgroundWidth)
        {
            if (cell == null)
            {
                throw new ArgumentNullException("cell");
            }
            if (g == null)
            {
                throw new ArgumentNullException("g");
            }

            if (contentsWidth <= 0 || contentsHeight <= 0)
            {
                return;
            }

            if (fGrid.RightToLeft == RightToLeft.Yes)
            {
                contentsX = 2 * fPageBounds.X + fPageBounds.Width - contentsX - contentsWidth;
                systemBackgroundX = 2 * fPageBounds.X + fPageBounds.Width - systemBackgroundX - systemBackgroundWidth;
            }

            // Uses the same option mapping as the group box, plus the combo button flag taken from
            // PrintCellControls.
            fGrid.DrawColHdrContents(g, cell.RowIndex, cell.ColIndex, contentsX, contentsY, contentsWidth, contentsHeight, ((fPrintingOptions & iGPrintingOptions.FillColHdrBackground) != 0), (fGrid.Header.DrawSystem && (fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) != 0), systemBackgroundX, systemBackgroundWidth, (fPrintingOptions & iGPrintingOptions.SystemSortInfo) == 0, (fPrintCellControls & iGPrintCellControls.ComboButton) != 0, true);
        }

        /// <summary>
        /// Same rule as GetDefaultRowHdrPenStyle, based on the column header's back colour.
        /// </summary>
        private iGPenStyle GetDefaultHeaderPenStyle()
        {
            iGPenStyle penStyle = new iGPenStyle();
            if (fGrid.Header.BackColor.IsEmpty)
            {
                penStyle.Color = iGColorManager.GetColorControlDark(fGrid.CellCtrlBackColor);
            }
            else
            {
                penStyle.Color = iGColorManager.GetColorControlDark(fGrid.Header.BackColor);
            }
            return penStyle;
        }

        /// <summary>
        /// Column header counterpart of GetRowHdrHGridLine, switched by DrawSystemStyledHeader.
        /// </summary>
        private iGPenStyle GetHeaderHGridLine(bool returnDefaultForSystemHeader)
        {
            if (fGrid.Header.HGridLinesStyle.Width > 0)
            {
                return fGrid.Header.HGridLinesStyle;
            }
            else
            {
                if (fGrid.Header.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) != iGPrintingOptions.DrawSystemStyledHeader))
                {
                    return GetDefaultHeaderPenStyle();
                }
                else
                {
                    if (returnDefaultForSystemHeader && fGrid.Header.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) == iGPrintingOptions.DrawSystemStyledHeader))
                    {
                        return GetDefaultHeaderPenStyle();
                    }
                    else
                    {
                        return fGrid.Header.HGridLinesStyle;
                    }
                }
            }
        }

        /// <summary>
        /// Vertical counterpart of GetHeaderHGridLine, with the same order of choices.
        /// </summary>
        private iGPenStyle GetHeaderVGridLine(bool returnDefaultForSystemHeader)
        {
            if (fGrid.Header.VGridLinesStyle.Width > 0)
            {
                return fGrid.Header.VGridLinesStyle;
            }
            else
            {
                if (fGrid.Header.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) != iGPrintingOptions.DrawSystemStyledHeader))
                {
                    return GetDefaultHeaderPenStyle();
                }
                else
                {
                    if (returnDefaultForSystemHeader && fGrid.Header.DrawSystem && ((fPrintingOptions & iGPrintingOptions.DrawSystemStyledHeader) == iGPrintingOptions.DrawSystemStyledHeader))
                    {
                        return GetDefaultHeaderPenStyle();
                    }
                    else
                    {
                        return fGrid.Header.VGridLinesStyle;
                    }
                }
            }
        }

        private int GetHdrRowHeight(iGHdrRow row)
        {
            if (row == null)
            {
                throw new ArgumentNullException();
            }

            return row.Height;
        }

        #endregion Drawing Grid Header

        #region Drawing Grid Lines

        /// <summary>
        /// In Both mode the line is drawn, except for a cell above the row text when horizontal
        /// lines have no width and the cell is not the last row-text column. In Vertical mode it is
        /// drawn for all cells except those above the row text other than the last. In any other
        /// mode it is never drawn.
        /// </summary>
        private bool IsVerticalGridLineVisible(bool isCellAboveRowText, bool isLastVisibleAboveRowText)
        {
            return (fGrid.GridLines.Mode == iGGridLinesMode.Both && (fGrid.GridLines.Horizontal.Width > 0 || !isCellAboveRowText || isLastVisibleAboveRowText)) || (fGrid.GridLines.Mode == iGGridLinesMode.Vertical && (!isCellAboveRowText || isLastVisibleAboveRowText));
        }

        /// <summary>
        /// In Both mode the line is drawn, except for a cell above the row text when vertical lines
        /// have no width. In Horizontal mode it is drawn only for cells not above the row text. In
        /// any other mode it is never drawn.
        /// </summary>
        private bool IsHorizontalGridLineVisible(bool isCellAboveRowText)
        {
            return ((fGrid.GridLines.Mode == iGGridLinesMode.Both && (fGrid.GridLines.Vertical.Width > 0 || !isCellAboveRowText)) || (fGrid.GridLines.Mode == iGGridLinesMode.Horizontal && !isCellAboveRowText));
        }

        /// <summary>
        /// Priority: the last printed column's style first, then the frozen column edge when it has
        /// width, then the ordinary vertical style.
        /// </summary>
        private iGPenStyle GetVerticalGridLinePenStyle(bool isLastVisibleCol, bool isLastVisibleFrozenCol)
        {
            iGPenStyle style;

            if (isLastVisibleCol)
            {
                style = fGrid.GridLines.VerticalLastCol;
            }
            else if (isLastVisibleFrozenCol && fGrid.FrozenArea.ColsEdge.Width > 0)
            {
                style = fGrid.FrozenArea.ColsEdge;
            }
            else
            {
                style = fGrid.GridLines.Vertical;
            }

            return style;
        }

        /// <summary>
        /// Priority: the last printed row, then the frozen rows edge when it has width (both only
        /// for cells not above the row text), then the group row style, then the ordinary
        /// horizontal style.
        /// </summary>
        private iGPenStyle GetHorizontalGridLinePenStyle(bool isLastVisibleRow, bool isLastVisibleFrozenRow, bool isGroupRow, bool isCellAboveRowText)
        {
            iGPenStyle style;

            if (isLastVisibleRow && !isCellAboveRowText)
            {
                style = fGrid.GridLines.HorizontalLastRow;
            }
            else if (isLastVisibleFrozenRow && fGrid.FrozenArea.RowsEdge.Width > 0 && !isCellAboveRowText)
            {
                style = fGrid.FrozenArea.RowsEdge;
            }
            else if (isGroupRow)
            {
                style = fGrid.GridLines.GroupRows;
            }
            else
            {
                style = fGrid.GridLines.Horizontal;
            }

            return style;
        }

        /// <summary>
        /// The pen is centred on x + width / 2, so a line of width w fills x to x + w - 1, and
        /// ending at y2 + 1 covers row y2. When GridLineColor is set it replaces every style's
        /// colour. A width of 0 draws nothing.
        /// </summary>
        private void DrawVGridLine(Graphics g, Color color, int width, DashStyle dashStyle, int x, int y1, int y2)
        {
            if (g == null)
            {
                throw new ArgumentNullException("g");
            }

            if (width <= 0)
            {
                return;
            }

            if (!fGridLineColor.IsEmpty)
            {
                color = fGridLineColor;
            }

            using (Pen pen = new Pen(color, width))
            {
                pen.DashStyle = dashStyle;
                DrawLineRTL(g, pen, x + width / 2f, y1, x + width / 2f, y2 + 1 - Single.Epsilon);
            }
        }

        private void DrawVGridLine(Graphics g, iGPenStyle style, int x, int y1, int y2)
        {
            if (style == null)
            {
                throw new ArgumentNullException("style");
            }

            DrawVGridLine(g, style.Color, style.Width, style.DashStyle, x, y1, y2);
        }

        /// <summary>
        /// Horizontal counterpart of DrawVGridLine: it is centred on y + width / 2 and runs through
        /// x2 inclusive.
        /// </summary>
        private void DrawHGridLine(Graphics g, Color color, int width, DashStyle dashStyle, int x1, int x2, int y)
        {
            if (g == null)
            {
                throw new ArgumentNullException("g");
            }

            if (width <= 0)
            {
                return;
            }

            if (!fGridLineColor.IsEmpty)
            {
                color = fGridLineColor;
            }

            using (Pen pen = new Pen(color, width))
            {
                pen.DashStyle = dashStyle;
                DrawLineRTL(g, pen, x1, y + width / 2f, x2 + 1 - Single.Epsilon, y + width / 2f);
            }
        }

        private void DrawHGridLine(Graphics g, iGPenStyle style, int x1, int x2, int y)
        {
            if (style == null)
            {
                throw new ArgumentNullException("style");
            }

            DrawHGridLine(g, style.Color, style.Width, style.DashStyle, x1, x2, y);
        }

        private bool ShouldSerializeGridLineColor()
        {
            return fGridLineColor != cDefaultGridLineColor;
        }

        private void ResetGridLineColor()
        {
            fGridLineColor = cDefaultGridLineColor;
        }

        #endregion Drawing Grid Lines

        #region Rows and Columns pages Areas

        /// <summary>
        /// Advances to the next column page. At the last one it wraps fCurColPage to 0 and returns
        /// false. With no column pages it returns false and changes nothing.
        /// </summary>
        private bool NextColPage()
        {
            if (fColCountPerPageArray.Length == 0)
            {
                return false;
            }

            if (fCurColPage == fColCountPerPageArray.Length - 1)
            {
                fCurColPage = 0;
                return false;
            }

            fCurColPage++;
            return true;
        }

        /// <summary>
        /// Holds the number of column orders on each column page, hidden columns included;
        /// fCurColPage indexes it and is -1 when the array is empty.
        /// </summary>
        private int[] fColCountPerPageArray;
        private bool fColCountPerPageArrayInitialized;
        private int fCurColPage;

        #region Calculating Split Areas

        /// <summary>
        /// Makes the next DrawGrid rebuild the split. ResetPrinting calls it.
        /// </summary>
        private void ResetColCountPerPageArray()
        {
            fColCountPerPageArrayInitialized = false;
        }

        /// <summary>
        /// Splits the column orders into pages by width. The first page also has to fit the level
        /// indents; later pages do not. When a column overflows a page that already holds a
        /// printable column, the loop steps back so that column opens the next page. A single
        /// column wider than the page keeps a page to itself. Example: a width of 300 and printable
        /// columns of 120, 120 and 120 give [2, 1].
        /// </summary>
        private void SetupColCountPerPageArray(int gridAreaBoundsWidth)
        {
            if (!fColCountPerPageArrayInitialized)
            {
                ArrayList array = new ArrayList();

                if (gridAreaBoundsWidth > 0)
                {
                    int curWidth = GetPageColsAreaWidth(gridAreaBoundsWidth, true);
                    int curIndex = -1;
                    bool hasAVisibleCol = false;

                    for (int i = 0; i < fGrid.Cols.Count; i++)
                    {
                        iGCol col = fGrid.Cols.FromOrder(i);
                        bool isVisible = IsColVisible(col);
                        if (isVisible)
                        {
                            curWidth -= GetDrawColWidth(col);
                        }

                        bool isOutOfBounds = curWidth < 0;
                        if (isOutOfBounds || i == fGrid.Cols.Count - 1)
                        {
                            // Stepping back re-runs the loop on the overflowing column, which
                            // raises FilterCol for it again.
                            if (hasAVisibleCol && isOutOfBounds)
                            {
                                i--;
                                col = fGrid.Cols.FromOrder(i);
                            }

                            array.Add(i - curIndex);
                            curWidth = GetPageColsAreaWidth(gridAreaBoundsWidth, false);
                            curIndex = i;
                            hasAVisibleCol = false;
                        }
                        else if (isVisible)
                        {
                            hasAVisibleCol = true;
                        }
                    }
                }

                fColCountPerPageArray = new int[array.Count];
                array.CopyTo(fColCountPerPageArray);

                fColCountPerPageArrayInitialized = true;

                // Without column pages, fCurColPage is -1, so GetStartEndPageColOrders returns an
                // empty range.
                if (fColCountPerPageArray.Length == 0)
                {
                    fCurColPage = -1;
                }
                else
                {
                    fCurColPage = 0;
                }
            }
        }

        /// <summary>
        /// Adds up the page sizes before the current page. Example: with [2, 1] and page 1, start
        /// and end are both 2.
        /// </summary>
        private void GetStartEndPageColOrders(out int startColOrder, out int endColOrder)
        {
            startColOrder = 0;
            endColOrder = -1;
            for (int i = 0; i < fCurColPage; i++)
            {
                startColOrder += fColCountPerPageArray[i];
            }

            if (fCurColPage >= 0)
            {
                endColOrder = startColOrder + fColCountPerPageArray[fCurColPage] - 1;
            }
        }

        /// <summary>
        /// Drawn width of the current column page, including the level indents of all group levels.
        /// </summary>
        private int GetColPageWidth()
        {
            int startOrder;
            int endOrder;
            GetStartEndPageColOrders(out startOrder, out endOrder);

            int cellsWidth = fGrid.GroupObject.Count * fGrid.LevelIndent;
            for (int i = startOrder; i <= endOrder; i++)
            {
                iGCol col = fGrid.Cols.FromOrder(i);
                if (IsColVisible(col))
                {
                    cellsWidth += GetDrawColWidth(col);
                }
            }
            return cellsWidth;
        }

        #endregion Calculating Split Areas

        #endregion Rows and Columns pages Areas

        #region Merged Cell Bitmap
        private const int cDefaultCellSpanCols = 1;
        private const int cDefaultCellSpanRows = 1;

        /// <summary>
        /// Bitmaps of merged cells that are still in use, keyed by span root. DrawGridRow adds an
        /// entry at the root and removes it at the span's last printable part.
        /// </summary>
        private Dictionary<iGCell, Bitmap> fMergedCellBitmapDic = new Dictionary<iGCell, Bitmap>(new iGCellEqualityComparer());
        #endregion
    }
}
