/*
 * Paints the cells, grid lines, level areas, focus rectangle and row headers of the rows that fall
 * inside a given rectangle, and then fills any space below the last row with extended grid lines
 * and empty row headers. Rows are visited in display order: the frozen rows first, then the
 * scrollable rows starting at fViewportFirstRowIndex. Each row is painted column by column, and
 * then its row-wide horizontal lines, focus rectangle and header follow. The GDI+ clip of the
 * Graphics and the native clip region of its device context are changed together, so every GetHdc
 * is paired with ReleaseHdc before the Graphics is used again. Pens, brushes and native regions
 * created during painting are released at the end of the method.
 */
namespace EvteRio.Windows.iGridLib {
    using System;
    using System.ComponentModel;
    using System.ComponentModel.Design;
    using System.ComponentModel.Design.Serialization;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using System.Resources;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    public partial class iGrid : Control, ISupportInitialize {

        /// <summary>
        /// Draws the cells, the grid lines and the row headers of the rows
        /// which are inside the specified area.
        /// </summary>
        private void DrawCellsAndRowHdrs(Graphics g, int x, int y, int width, int height, Rectangle clipRectangle) {

            // Nothing is painted when the area is empty or lies outside the clip rectangle.
            // Nothing is painted either when there are no rows and no extended grid lines are
            // enabled, because then the area has no content at all.
            if (width <= 0 || height <= 0) return;
            if (clipRectangle.IntersectsWith(new Rectangle(x, y, width, height)) == false) return;
            if (fRowCount == 0 && fExtendGridLinesMode == ExtendGridLinesMode.None) return;

            bool isRightToLeft = (RightToLeft == RightToLeft.Yes);
            IiGControlPaint ctrlPaint = fCellControlPaintStyle.ControlPaint;
            int minNonVisibleRowIndex = Int32.MaxValue;
            bool rowIsExpanded = false;
            int selectableColOrderFrom, selectableColOrderTo;
            // The selectable range is inclusive at both ends: later tests use drawColOrder >=
            // selectableColOrderFrom and <= selectableColOrderTo. It limits row-mode highlighting,
            // the pressed-selection overlay and the focus rectangle to those column orders.
            GetSelectableColsInRowMode(out selectableColOrderFrom, out selectableColOrderTo);
            bool mousePressedSelection = IsMousePressedSelection();
            int minRow = 0;
            int maxRow = 0;
            int minColOrder = 0;
            int maxColOrder = 0;
            Brush pressedSelectionBrush = null;
            // During a mouse drag selection, the anchor cell (fMouseData.RowIndex/ColOrder) and
            // the current drag end (selData.EndRowIndex/EndColOrder) are passed through GetMinMax
            // into minRow..maxRow and minColOrder..maxColOrder. Every painted cell is tested
            // against these bounds to decide whether it gets the translucent pressed-selection
            // overlay.
            if (mousePressedSelection) {

                iGSelectCellsData selData = (iGSelectCellsData)fMouseData.Tag;
                GetMinMax(selData.EndRowIndex, fMouseData.RowIndex, out minRow, out maxRow);
                GetMinMax(selData.EndColOrder, fMouseData.ColOrder, out minColOrder, out maxColOrder);

                Color selBackColor;
                // In row mode the row selection color is used unless it is empty, in which case
                // the cell selection color is the fallback. Cell mode always uses the cell
                // selection color.
                if (fRowMode) {
                    if (fSelRowsBackColor.IsEmpty) {
                        selBackColor = this.SelCellsBackColor;
                    }
                    else {
                        selBackColor = fSelRowsBackColor;
                    }
                }
                else
                    selBackColor = this.SelCellsBackColor;

                // Only the alpha channel is replaced, so the overlay keeps the selection hue at 50
                // out of 255, about 20% opacity, and the cell contents stay visible under it. The
                // brush is disposed at the end of the method.
                selBackColor = Color.FromArgb(50, selBackColor.R, selBackColor.G, selBackColor.B);
                pressedSelectionBrush = new SolidBrush(selBackColor);
            }

            // ExtendGridLinesMode is a bit set, so horizontal and vertical extension can be
            // enabled separately. Horizontal extension draws row lines past the last column, and
            // vertical extension draws column lines below the last row.
            bool extendHGridLines = (fExtendGridLinesMode & ExtendGridLinesMode.Horizontal) != 0;
            bool extendVGridLines = (fExtendGridLinesMode & ExtendGridLinesMode.Vertical) != 0;

            // One GridLineParams is built for each line style the painting may use. Each carries a
            // Visible flag, a Pen and pixel corrections (PenOffset, PenExtra) that are applied to
            // every line drawn with it. Each non-null Pen is disposed at the end of the method.
            GridLineParams vgridLine = GetGridLineStyleParams(fVGridLinesStyle, iGOrientation.Vertical, false);
            GridLineParams vgridLineLastVisibleCol = GetGridLineStyleParams(fVLastColGridLineStyle, iGOrientation.Vertical, false);

            GridLineParams hgridLine = GetGridLineStyleParams(fHGridLinesStyle, iGOrientation.Horizontal, false);
            GridLineParams hgridLineLastVisibleRow = GetGridLineStyleParams(fHLastRowGridLineStyle, iGOrientation.Horizontal, false);
            GridLineParams hgridLineParentRow = GetGridLineStyleParams(fGroupRowsGridLinesStyle, iGOrientation.Horizontal, false);

            GridLineParams vgridLineFrozenCols = GetGridLineStyleParams(fFrozenColsSeparatingLineStyle, iGOrientation.Vertical, false);
            GridLineParams hgridLineFrozenRows = GetGridLineStyleParams(fFrozenRowsSeparatingLineStyle, iGOrientation.Horizontal, false);

            GridLineParams hextendedGridLine = GetGridLineStyleParams(fHExtendedGridLineStyle, iGOrientation.Horizontal, false);
            GridLineParams vextendedGridLine = GetGridLineStyleParams(fVExtendedGridLineStyle, iGOrientation.Vertical, false);

            // In right-to-left layout the row header sits at the right edge and the columns start
            // at x. For example, with x = 0, width = 500 and a 40-pixel header: left-to-right
            // gives rowHdrX 0, firstColX 40 and lastColX 499, while right-to-left gives rowHdrX
            // 460, firstColX 0 and lastColX 459. lastRowY and lastColX are the last pixels inside
            // the area, not exclusive bounds.
            int rowHdrWidth = fRowHeader.EffectiveWidth();
            int rowHdrX = isRightToLeft ? (x + width - rowHdrWidth) : x;
            int firstColX = isRightToLeft ? x : (x + rowHdrWidth);
            int firstRowY = y;
            int visibleColsWidthWithoutRowHdr = width - rowHdrWidth;
            int visibleRowsHeight = height;
            int lastRowY = (firstRowY + visibleRowsHeight) - 1;
            int lastColX = (firstColX + visibleColsWidthWithoutRowHdr) - 1;

            // The original GDI+ clip is kept in prevRegion so it can be restored after the loop.
            // cellAreaRegion starts as that same region and is the clip that is reapplied after
            // each row; it is replaced only when the first scrollable row has to be clipped below
            // the frozen rows.
            Region prevRegion = g.Clip;
            g.SetClip(new Rectangle(x, y, width, height), CombineMode.Intersect);
            Region cellAreaRegion = prevRegion;

            // Save the current clip region of the device context and the one of the cell area.
            IntPtr prevMcs = iGNativeMethods.CreateRectRgn(0, 0, 0, 0);
            // Two empty native regions serve as buffers. prevMcs receives the device context's
            // clip before painting, and cellDrawingClipRgn receives the clip after it has been
            // narrowed to the painted area. GetClipRgn returns 1 only when a clip region exists.
            // Otherwise the later restore selects a null region, which removes clipping. Both
            // regions are deleted at the end.
            IntPtr cellDrawingClipRgn = iGNativeMethods.CreateRectRgn(0, 0, 0, 0);
            IntPtr hdc = g.GetHdc();
            bool prevMcsExists = iGNativeMethods.GetClipRgn(hdc, prevMcs) == 1;
            iGNativeMethods.IntersectClipRect(hdc, x, y, x + width, y + height);
            bool cellDrawingClipRgnExists = iGNativeMethods.GetClipRgn(hdc, cellDrawingClipRgn) == 1;
            g.ReleaseHdc(hdc);

            // The focus rectangle of the current row in row mode.
            int focusRectX = int.MinValue;
            int focusRectWidth = 0;
            bool focusRectInScrollableCols = false;
            // This one-shot flag makes the first scrollable row rebuild the level brushes and tree
            // branch states from scratch, because the group rows above it may have scrolled out of
            // view. Every later row updates that state incrementally from the row before it.
            bool doLevelAreaInfoFilling = true;
            int lastFrozenColOrder = GetLastVisibleFrozenColOrder();
            int lastFrozenRowIndex = GetLastVisibleFrozenRowIndex();

            int groupObjectColCount = GetGroupObjectColCount();
            int nextRowLevel = 0;
            // There is one slot per grouping level, indexed by level. A slot holds the brush that
            // fills that level's indent strip while a group row of that level is still open above
            // the current row. The brushes are disposed at the end of the method.
            SolidBrush[] levelBrushes = new SolidBrush[groupObjectColCount];

            bool useTreeLikeLevelArea = IsLevelAreaScrollableNoTreeCol();

            // A custom control painter supplies the tree button size only if its
            // SupportedFunctions includes TreeButton. Otherwise the size comes from the cell
            // control paint style, and the tree button area width is derived from it.
            Size treeButtonSize;
            if (fCustomControlPaint != null && 
                (fCustomControlPaint.SupportedFunctions & iGControlPaintFunctions.TreeButton) == iGControlPaintFunctions.TreeButton) {
                treeButtonSize = fCustomControlPaint.GetTreeButtonSize();
            }
            else {
                treeButtonSize = ctrlPaint.GetTreeButtonSize();
            }
            int treeButtonAreaWidth = this.GetTreeButtonAreaWidth(treeButtonSize);
            bool isGroupRowContentScrollable = IsGroupRowContentScrollable();
            int currentVisibleGroupLevel = -1;
            int rowTextEndColOrder = GetRowTextEndVisibleColOrder();
            bool isRowTextDisplayed = IsRowTextDisplayed();
            bool gridEnabled = Enabled;
            bool drawAsFocusedState = GetDrawAsFocusedState();
            // The viewport bounds below are used only to clamp cell backgrounds for styles that
            // fit contents into the viewport. Scroll bars take space only when fScrollBarOpacity
            // is exactly 1.0. In right-to-left layout the vertical bar is on the left, so the left
            // edge moves right. Example: firstColX 40, width 460, bar 17 gives left 40 and right
            // 483; with firstColX 0 in right-to-left it gives left 17 and right 460.
            int vsbarWidth = GetVScrollBarWidth();
            int viewportLeft = firstColX;
            if (fScrollBarOpacity == 1.0 && isRightToLeft) {
                viewportLeft += vsbarWidth;
            }
            int viewportWidth = visibleColsWidthWithoutRowHdr;
            if (fScrollBarOpacity == 1.0) {
                viewportWidth -= vsbarWidth;
            }
            int viewportRight = viewportLeft + viewportWidth;
            int viewportTop = firstRowY;
            int viewportBottom = viewportTop + visibleRowsHeight;
            if (fScrollBarOpacity == 1.0) {
                viewportBottom -= GetHScrollBarHeight();
            }

            // rowBehindY is the top y of the row being painted. After each row it moves to that
            // row's bottom, so rows stack downward from firstRowY.
            List<iGTreeBranchState> treeBranchStates = null;
            int rowBehindY = firstRowY;
            int nextRowIndex = 0;
            bool alternateRowBackground = false;
            // The loop starts at -1 with a placeholder row that draws nothing. Its only job is to
            // run the look-ahead that finds the first visible row and that row's level. After
            // that, each pass paints rowIndex and jumps straight to the precomputed nextRowIndex.
            for (int rowIndex = -1; rowIndex < fRowCount; rowIndex = nextRowIndex) {

                // The current row's level was found by the previous pass's look-ahead, so frozen
                // rows get level 0 here.
                int rowLevel = nextRowLevel;

                iGRowData row;
                bool isGroupRow; 
                bool isParentGroupRow;
                if (rowIndex > -1) {
                    row = GetRowDataInternal(rowIndex);
                    isGroupRow = row.Type == iGRowType.AutoGroupRow;
                    isParentGroupRow = isGroupRow || row.Type == iGRowType.ManualGroupRow;
                }
                else {
                    row = new iGRowData();
                    isGroupRow = false;
                    isParentGroupRow = false;
                }

                // Find the next visible row and its level.
                nextRowIndex = rowIndex + 1;
                // The look-ahead finds the next visible row. When it reaches fFrozenRowCount it
                // jumps to fViewportFirstRowIndex, which skips scrolled-off rows. For example,
                // with 2 frozen rows and a viewport starting at 10, the visit order is 0, 1, 10,
                // 11 and so on. Frozen rows and the end of the grid count as level 0, so the last
                // painted row closes all open level areas.
                while (true) {

                    if (nextRowIndex >= fRowCount) {
                        nextRowLevel = 0;
                        break;
                    }

                    if (nextRowIndex == fFrozenRowCount) nextRowIndex = fViewportFirstRowIndex;

                    iGRowData nextRow = GetRowDataInternal(nextRowIndex);
                    if (IsRowVisibleInternal(nextRow.Visible, nextRow.VisibleParentExpanded)) {
                        if (nextRowIndex >= fFrozenRowCount) {
                            nextRowLevel = nextRow.Level;
                            break;
                        }
                        nextRowLevel = 0;
                        break;
                    }

                    nextRowIndex++;
                }

                if (rowIndex != -1) {

                    // This field is only ever set to true here. It records for other code that at
                    // least one group row was painted.
                    if (isParentGroupRow) fIsOneOfTheGroupRowsVisible = true;

                    // Clear the level area brushes of the deeper levels.
                    for (int groupLevel = rowLevel; groupLevel < levelBrushes.Length; groupLevel++) {
                        levelBrushes[groupLevel] = null;
                    }

                    // A group row puts its own brush into its level's slot and becomes the current
                    // visible group level. A non-group row at or above that level walks down to
                    // the nearest slot that still holds a brush. For example, with the current
                    // level at 2 and a normal row at level 1, the walk checks slot 0 and ends at 0
                    // or, if that slot is empty, at -1.
                    if (isGroupRow) {
                        SetLevelBrush(rowIndex, 0, rowLevel, ref levelBrushes);
                        currentVisibleGroupLevel = rowLevel;
                    }
                    else if (currentVisibleGroupLevel >= rowLevel) {
                        currentVisibleGroupLevel = rowLevel - 1;
                        for (; currentVisibleGroupLevel >= 0; currentVisibleGroupLevel--) {
                            if (levelBrushes[currentVisibleGroupLevel] != null) break;
                        }
                    }

                    if (doLevelAreaInfoFilling && rowIndex >= fFrozenRowCount) {

                        // The first scrollable row may be partially hidden under the frozen rows.
                        if (rowBehindY > firstRowY) {
                            g.SetClip(new Rectangle(x, rowBehindY, width, (y + height) - rowBehindY), CombineMode.Intersect);
                            cellAreaRegion = g.Clip;
                            hdc = g.GetHdc();
                            iGNativeMethods.IntersectClipRect(hdc, x, rowBehindY, x + width, y + height);
                            cellDrawingClipRgnExists = iGNativeMethods.GetClipRgn(hdc, cellDrawingClipRgn) == 1;
                            g.ReleaseHdc(hdc);
                        }

                        // The level brushes and the current visible group level are rebuilt for
                        // this row, because the group rows that set them may lie above the
                        // viewport.
                        FillLevelAreaBrushes(
                            rowIndex, isGroupRow, rowLevel,
                            ref levelBrushes, ref currentVisibleGroupLevel);

                        // A fresh branch state list is built for the first scrollable row (true).
                        // Later rows update the same list (false), and treeBranchStates[rowLevel]
                        // then gives each row's tree line pattern.
                        if (fTreeLinesVisible) {
                            treeBranchStates = new System.Collections.Generic.List<iGTreeBranchState>();
                            FillTreeBranchData(treeBranchStates, rowIndex, true, null);
                        }

                        // The first scrollable row may be partly scrolled out. For example, after
                        // two 30-pixel frozen rows rowBehindY is 60; with 12 hidden pixels the row
                        // is painted from y = 48, and its top 12 pixels are clipped off.
                        rowBehindY -= fViewportFirstRowHiddenHeight;

                        // Row banding restarts here from the parity of the visible rows above the
                        // viewport. An odd count starts this row with the alternate background, so
                        // the bands stay fixed to the rows while scrolling.
                        alternateRowBackground = fViewportFirstRowVisibleCountBefore % 2 == 1;
                        doLevelAreaInfoFilling = false;
                    }
                    else if (treeBranchStates != null)
                        FillTreeBranchData(treeBranchStates, rowIndex, false, null);

                    int colX = GetFirstColX(isRightToLeft, firstColX, visibleColsWidthWithoutRowHdr);
                    int cellAreaColX = colX;
                    // rowY is the exclusive bottom of the row. The clip test that follows skips
                    // painting rows outside the clip rectangle, but those rows still move
                    // rowBehindY forward and flip the banding.
                    int rowY = rowBehindY + row.Height;
                    if ((clipRectangle.Bottom >= rowBehindY) && (clipRectangle.Top < rowY)) {

                        // minNonVisibleRowIndex carries a search position in fSelectedRows from
                        // one painted row to the next, so each search resumes where the last one
                        // ended. A negative value is turned back into a position with ~. A
                        // position equal to Count is stored complemented, so every later row gets
                        // a negative result. rowIsExpanded is true when the search result is not
                        // negative, and it feeds the row-mode highlight and the row header.
                        if (fSelectedRows.Count > 0) {
                            if (minNonVisibleRowIndex < 0) minNonVisibleRowIndex = ~minNonVisibleRowIndex;
                            if (minNonVisibleRowIndex == Int32.MaxValue)
                                minNonVisibleRowIndex = fSelectedRows.IndexOf(rowIndex);
                            else if (minNonVisibleRowIndex == fSelectedRows.Count)
                                minNonVisibleRowIndex = ~minNonVisibleRowIndex;
                            else
                                minNonVisibleRowIndex = fSelectedRows.IndexOf(rowIndex, minNonVisibleRowIndex);

                            rowIsExpanded = minNonVisibleRowIndex >= 0;
                        }

                        // Location of the row text cell below the cells above the row text.
                        int rowTextPaintCellNextLocationX = int.MinValue;
                        int rowTextPaintCellNextLocationWidth = 0;
                        int rowTextPaintCellNextLocationY = 0;
                        int rowTextLineX = int.MinValue;
                        int rowTextLineWidth = 0;
                        bool treeColPassed = false;
                        bool levelAreaDrawn = false;
                        int lessThanFrozenColsTreeStateWidth = 0;
                        bool isFirstVisibleCol = true;
                        bool noSelectableColPassed = true;
                        bool drawRowLinesWhole = true;
                        // With merged cells, when the next row is a normal row, horizontal lines
                        // are drawn cell by cell instead of once per row. Each cell's line then
                        // lies at its own bottom, which includes any rows it spans.
                        if (fMergedCellCountAll > 0 && !isParentGroupRow && nextRowIndex < fRowCount &&
                            GetRowDataInternal(nextRowIndex).Type == iGRowType.Normal) {
                            drawRowLinesWhole = false;
                        }

                        // colOrder is a position in the display order, not a column index. After a
                        // merged cell spanning several columns, colOrder is advanced past the
                        // covered columns.
                        for (int colOrder = 0; colOrder < fColCount; colOrder++) {

                            int drawColOrder;
                            // Group rows have a single cell at order 0 that covers the full width,
                            // and the column loop breaks after it.
                            if (isParentGroupRow) {
                                drawColOrder = 0;
                            }
                            else {
                                drawColOrder = DrawColOrderToColOrder(colOrder);
                            }

                            int colIndex = fColIdxFromOrd[drawColOrder];
                            iGColData col = fColDatas[colIndex];

                            bool isTreeColAtLocation;
                            // When no tree column is configured, the first column that gets past
                            // the hidden and auxiliary check takes that role, because
                            // treeColPassed is set only after that check.
                            if (IsTreeColSpecified()) {
                                isTreeColAtLocation = IsTreeCol(colIndex);
                            }
                            else {
                                isTreeColAtLocation = !treeColPassed;
                            }
                            iGTreeButtonState treeState;
                            if (isTreeColAtLocation || isParentGroupRow) {
                                treeState = row.TreeButton;
                            }
                            else {
                                treeState = iGTreeButtonState.Absent;
                            }

                            iGColDisposition colDisp;
                            if (isParentGroupRow == false) {
                                colDisp = GetColDisposition(drawColOrder, isRowTextDisplayed);
                            }
                            else {
                                colDisp = iGColDisposition.Normal;
                            }
                            iGCellData cell = GetCellDataInternal(rowIndex, colIndex);

                            // The cell is treated as the last visible one if its column is the
                            // last visible column, if the row is a group row, if it is the row
                            // text cell and the row text ends in the last visible column, or if
                            // its column span reaches that column. For example, at order 3 with
                            // SpanCols 2, the column at order 4 is checked.
                            bool isLastVisibleCell = (colIndex == fLastVisibleColIndex) || isParentGroupRow
                                || (colDisp == iGColDisposition.RowText && fColIdxFromOrd[rowTextEndColOrder] == fLastVisibleColIndex)
                                || (cell.SpanCols > 1 && fColIdxFromOrd[drawColOrder + cell.SpanCols - 1] >= fLastVisibleColIndex);
                            bool isLastFrozenCol = (drawColOrder == lastFrozenColOrder) ||
                                (cell.SpanCols > 1 && drawColOrder + cell.SpanCols - 1 == lastFrozenColOrder);

                            // Horizontal grid line at the bottom.
                            bool hGridLineDrawn;
                            int hGridLineWidth;
                            // The bottom and right grid lines may or may not be drawn for this
                            // cell, and their widths are subtracted from the painting size later.
                            // The cell passes whether it lies above the row text, because that
                            // changes its bottom line.
                            GetHGridLineWidthAndVisible(rowIndex, lastFrozenRowIndex, isParentGroupRow,
                                hgridLineFrozenRows.Visible, hgridLine.Visible,
                                hgridLineLastVisibleRow.Visible, vgridLine.Visible, colDisp == iGColDisposition.AboveRowText,
                                out hGridLineDrawn, out hGridLineWidth);

                            // Vertical grid line on the right side of the cell.
                            bool vGridLineDrawn;
                            int vGridLineWidth;
                            GetVGridLineWidthAndVisible(isLastVisibleCell, isLastFrozenCol, vgridLineLastVisibleCol.Visible, vgridLineFrozenCols.Visible,
                                vgridLine.Visible, out vGridLineDrawn, out vGridLineWidth);

                            int cellX, cellY, cellHeight, cellWidth;

                            bool drawCell = true;
                            int paintCellSpanColsExtraWidth = 0;
                            int paintCellSpanRowsExtraHeight = 0;
                            int mergedCellTopOffset = 0;
                            int mergedCellRowIndexOffset = 0;
                            int mergedCellColOrderOffset = 0;
                            int rowTextEndPassedColExtra = 0;
                            bool drawLevelAreaAboveRowText;
                            bool alternateCellBackground = alternateRowBackground;
                            // The row text cell reuses the origin, width and y collected from the
                            // columns above it. Its height is what remains below them. For
                            // example, with row height 40 and normal cell height 22, the text
                            // strip is 18 pixels high and starts at rowBehindY + 22. In
                            // right-to-left layout the collected x is a right edge, so the width
                            // is subtracted.
                            if (colDisp == iGColDisposition.RowText) {

                                drawLevelAreaAboveRowText = false;

                                cellX = rowTextPaintCellNextLocationX;
                                if (isRightToLeft) cellX -= rowTextPaintCellNextLocationWidth;
                                cellY = rowTextPaintCellNextLocationY;
                                cellWidth = rowTextPaintCellNextLocationWidth;
                                cellHeight = row.Height - row.NormalCellHeight;
                            }
                            else {

                                // This is true only for the first above-row-text column at or
                                // after fRowTextStartColNear, because
                                // rowTextPaintCellNextLocationX is still unset at that point. That
                                // column fixes where the row text cell and its top line start.
                                drawLevelAreaAboveRowText = colDisp == iGColDisposition.AboveRowText
                                    && drawColOrder >= fRowTextStartColNear && rowTextPaintCellNextLocationX == int.MinValue;

                                int levelArea2ndLineWidth = 0;

                                bool currentPressedSelection = rowIsExpanded && row.Selectable && fHighlightSelCells && drawColOrder >= selectableColOrderFrom
                                    && drawColOrder <= selectableColOrderTo;

                                if (isParentGroupRow == false) {

                                    // At the first scrollable column, the clip switches to the
                                    // scrollable area and x is translated by the scroll position.
                                    // This comes before the hidden-column skip, so the switch
                                    // happens even when that column itself is hidden.
                                    if (drawColOrder == fFrozenColCount) {
                                        SetFrozenColClip(g, cellAreaColX, firstColX, firstRowY, visibleColsWidthWithoutRowHdr, visibleRowsHeight, isRightToLeft);
                                        cellAreaColX = GetScrolledX(cellAreaColX, isRightToLeft);
                                    }

                                    // Auxiliary and hidden columns take no width and are not
                                    // painted.
                                    if (colDisp == iGColDisposition.Auxiliary ||
                                        !IsColVisible(col.Visible, col.ShowWhenGrouped, colIndex)) {
                                        continue;
                                    }

                                    // The level area of a non-group row is painted once, just
                                    // before the tree column. It covers the tree column's width
                                    // plus every grouping level's indent; for example, 100 + 2 *
                                    // 16 = 132 pixels. In right-to-left layout cellAreaColX is a
                                    // right edge, so the area starts that many pixels to its left.
                                    if (!levelAreaDrawn && isTreeColAtLocation) {

                                        if (rowIndex >= fFrozenRowCount && rowLevel > 0) {

                                            int colWidthPlusGroupObjectLevelArea = col.Width + groupObjectColCount * fLevelIndent;
                                            int levelAreaX = cellAreaColX;
                                            if (isRightToLeft)
                                                levelAreaX -= colWidthPlusGroupObjectLevelArea;
                                            DrawLevelArea(g, rowIndex, rowLevel, nextRowLevel,
                                                isParentGroupRow, isFirstVisibleCol, noSelectableColPassed && drawColOrder >= selectableColOrderFrom,
                                                colDisp == iGColDisposition.AboveRowText, drawLevelAreaAboveRowText,
                                                levelAreaX, colWidthPlusGroupObjectLevelArea, rowBehindY,
                                                row.Height, row.NormalCellHeight, cell.Style, row.CellStyle, col.CellStyle,
                                                currentPressedSelection, drawAsFocusedState,
                                                levelBrushes, lastFrozenRowIndex, hgridLineFrozenRows.Visible,
                                                hgridLine.Visible, hgridLineLastVisibleRow.Visible, vgridLine.Visible,
                                                hgridLineParentRow, isRightToLeft, treeBranchStates, 
                                                alternateRowBackground && !isParentGroupRow, !alternateRowBackground && !isParentGroupRow);
                                        }
                                        levelAreaDrawn = true;
                                    }

                                    cellWidth = col.Width;

                                    // The tree cell is shifted by rowLevel indents and widened by
                                    // the grouping levels below it. For example, with 2 grouping
                                    // columns and a 16-pixel indent, a level-1 row moves 16 pixels
                                    // and grows from 100 to 116, filling the rest of the 132-pixel
                                    // area. Tree levels deeper than the grouping levels make the
                                    // added width negative.
                                    if (isTreeColAtLocation) {
                                        if (rowIndex >= fFrozenRowCount) {

                                            if (rowLevel > 0) {
                                                if (isRightToLeft)
                                                    cellAreaColX -= rowLevel * fLevelIndent;
                                                else
                                                    cellAreaColX += rowLevel * fLevelIndent;
                                            }

                                            cellWidth += (groupObjectColCount - rowLevel) * fLevelIndent;
                                            // For tree rows deeper than the grouping levels,
                                            // cellWidth can fall below zero. Any deficit still
                                            // left after adding subLevel indents is stored in
                                            // lessThanFrozenColsTreeStateWidth for the row's grid
                                            // line. levelArea2ndLineWidth is the level area that
                                            // continues beside the row text. Example: 1 grouping
                                            // column, level 3, group level 0, indent 16 and width
                                            // 20 give cellWidth -12 and a second-line width of 32
                                            // - 12 = 20.
                                            if (rowLevel > groupObjectColCount) {
                                                int subLevel;
                                                if (rowLevel <= currentVisibleGroupLevel) {
                                                    subLevel = currentVisibleGroupLevel - rowLevel;
                                                }
                                                else {
                                                    subLevel = rowLevel - (currentVisibleGroupLevel + 1);
                                                }
                                                if (cellWidth + subLevel * fLevelIndent < 0) {
                                                    lessThanFrozenColsTreeStateWidth = cellWidth + subLevel * fLevelIndent;
                                                }

                                                if (rowLevel > currentVisibleGroupLevel) {
                                                    levelArea2ndLineWidth = (rowLevel - (currentVisibleGroupLevel + 1)) * fLevelIndent;
                                                    if (cellWidth < 0) {
                                                        levelArea2ndLineWidth += cellWidth;
                                                        if (levelArea2ndLineWidth < 0)
                                                            levelArea2ndLineWidth = 0;
                                                    }
                                                }
                                            }
                                        }
                                        else {
                                            // Frozen rows have no level indent, so the tree cell
                                            // takes the whole grouping area as extra width.
                                            cellWidth += groupObjectColCount * fLevelIndent;
                                        }
                                        treeColPassed = true;
                                    }
                                }
                                else {

                                    // The level area of a group row covers all visible columns
                                    // plus the grouping area. When the level area scrolls, it
                                    // moves with the scroll position. Otherwise its width comes
                                    // from GetGroupRowWidthWhenLevelAreaIsFrozen, and
                                    // non-scrollable content is also trimmed before the vertical
                                    // scroll bar. Example: firstColX 40, visible width 460 and bar
                                    // 17 give a limit of 483, so width 500 from x 40 is cut by 57
                                    // to 443.
                                    if (rowLevel > 0) {
                                        int groupRowX = cellAreaColX;
                                        int groupRowWidth = fVisibleColsWidthPlusGroupObjectLevelArea;
                                        if (useTreeLikeLevelArea) {
                                            groupRowX = GetScrolledX(groupRowX, isRightToLeft);
                                            if (isRightToLeft)
                                                groupRowX -= groupRowWidth;
                                        }
                                        else {
                                            groupRowWidth = GetGroupRowWidthWhenLevelAreaIsFrozen(groupRowX, groupRowWidth, isRightToLeft);
                                            if (isRightToLeft)
                                                groupRowX -= groupRowWidth;
                                            if (!isGroupRowContentScrollable) {
                                                int delta;
                                                if (isRightToLeft) {
                                                    delta = firstColX + vsbarWidth - groupRowX;
                                                    if (delta > 0) {
                                                        groupRowX = firstColX + vsbarWidth;
                                                        groupRowWidth -= delta;
                                                    }
                                                }
                                                else {
                                                    delta = groupRowX + groupRowWidth - (firstColX + visibleColsWidthWithoutRowHdr - vsbarWidth);
                                                    if (delta > 0) {
                                                        groupRowWidth -= delta;
                                                    }
                                                }
                                            }
                                        }

                                        DrawLevelArea(g, rowIndex, rowLevel, nextRowLevel, isParentGroupRow,
                                            true, true, false, false, groupRowX, groupRowWidth,
                                            rowBehindY, row.Height, row.NormalCellHeight, null, row.CellStyle, null,
                                            currentPressedSelection, drawAsFocusedState, levelBrushes, lastFrozenRowIndex,
                                            vgridLineFrozenCols.Visible, hgridLine.Visible, hgridLineLastVisibleRow.Visible,
                                            vgridLine.Visible, hgridLineParentRow, isRightToLeft, treeBranchStates,
                                            alternateRowBackground && !isParentGroupRow, !alternateRowBackground && !isParentGroupRow);
                                    }

                                    // The group row cell spans the whole area minus its own level
                                    // indent and starts after that indent. colX is moved as well,
                                    // because the background rectangle of a group row is measured
                                    // from it.
                                    cellWidth = fVisibleColsWidthPlusGroupObjectLevelArea;
                                    if (rowLevel > 0) {
                                        if (isRightToLeft) {
                                            colX -= rowLevel * fLevelIndent;
                                            cellAreaColX -= rowLevel * fLevelIndent;
                                        }
                                        else {
                                            colX += rowLevel * fLevelIndent;
                                            cellAreaColX += rowLevel * fLevelIndent;
                                        }
                                        cellWidth -= rowLevel * fLevelIndent;
                                    }

                                    // When the level area scrolls, the group row cell follows the
                                    // horizontal scroll value directly. Otherwise its width is
                                    // fitted to the frozen level area.
                                    if (useTreeLikeLevelArea) {
                                        if (isRightToLeft) {
                                            cellAreaColX += fHScrollBar.Value;
                                        }
                                        else {
                                            cellAreaColX -= fHScrollBar.Value;
                                        }
                                    }
                                    else
                                        cellWidth = GetGroupRowWidthWhenLevelAreaIsFrozen(cellAreaColX, cellWidth, isRightToLeft);
                                }

                                // A cell with both spans at least 1 is a merged-cell root, or an
                                // ordinary cell with spans of 1. Any other cell lies inside a
                                // merged cell, and its spans are non-positive offsets back to the
                                // root. For example, SpanRows -2 on row 7 points to a root on row
                                // 5.
                                if (!isParentGroupRow && fMergedCellCountAll > 0) {

                                    // When both cell spans are positive the cell is a merged cell root.
                                    if (cell.SpanCols >= 1 && cell.SpanRows >= 1) {

                                        drawCell = true;

                                        if (cell.SpanCols > 1) {
                                            paintCellSpanColsExtraWidth = MergedCellExpandWidthDelta(drawColOrder, cell.SpanCols);
                                            rowTextEndPassedColExtra = cell.SpanCols - 1;
                                        }
                                        if (cell.SpanRows > 1) {
                                            paintCellSpanRowsExtraHeight = MergedCellExpandHeightDelta(rowIndex, cell.SpanRows);
                                        }
                                    }
                                    else {

                                        // A spanned cell is drawn only when no cell of the span before it is visible.
                                        bool isNonVisibleVertSpan = false;

                                        // The root row is above the viewport. If this row comes
                                        // after the viewport's first row, a visible row of the
                                        // span precedes it and draws the cell. Otherwise this is
                                        // the first visible row of the span: the heights of the
                                        // visible rows from the root down to it become a negative
                                        // top offset, so the cell is painted from the root's top
                                        // and the part above is clipped.
                                        if (rowIndex + cell.SpanRows < fViewportFirstRowIndex) {
                                            if (rowIndex > fViewportFirstRowIndex) {
                                                isNonVisibleVertSpan = true;
                                            }
                                            else {
                                                for (int cellRowIndex = rowIndex + cell.SpanRows;
                                                    cellRowIndex < rowIndex; cellRowIndex++) {
                                                    if (IsRowVisibleInternal(cellRowIndex)) {
                                                        iGRowData rowData = GetRowDataInternal(cellRowIndex);
                                                        if (IsRowVisibleInternal(rowData.Visible, rowData.VisibleParentExpanded)) {
                                                            mergedCellTopOffset -= rowData.Height;
                                                            paintCellSpanRowsExtraHeight += rowData.Height;
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                        else {
                                            // The root row is not scrolled out, so any visible row
                                            // between the root and this row has already drawn the
                                            // merged cell.
                                            for (int cellRowIndex = rowIndex + cell.SpanRows;
                                                cellRowIndex < rowIndex; cellRowIndex++) {
                                                if (IsRowVisibleInternal(cellRowIndex)) {
                                                    isNonVisibleVertSpan = true;
                                                    break;
                                                }
                                            }
                                        }

                                        if (!isNonVisibleVertSpan) {
                                            // The same rule applies across columns: a visible
                                            // column between the root's column and this one has
                                            // already drawn the merged cell.
                                            for (int cellColOrder = drawColOrder + cell.SpanCols;
                                                cellColOrder < drawColOrder; cellColOrder++) {

                                                if (IsColVisible(fColIdxFromOrd[cellColOrder])) {
                                                    isNonVisibleVertSpan = true;
                                                    break;
                                                }
                                            }
                                        }

                                        if (isNonVisibleVertSpan) {
                                            drawCell = false;
                                        }
                                        else {
                                            drawCell = true;

                                            // The cell is painted from this position but with the
                                            // root's data. The offsets are remembered so that
                                            // later lookups use the root's coordinates. For
                                            // example, with the root at order 2 and SpanCols 4,
                                            // reaching order 3 gives a remaining span of 2 + 4 - 3
                                            // = 3 columns, and rowTextEndPassedColExtra = 2 skips
                                            // orders 4 and 5.
                                            mergedCellColOrderOffset = cell.SpanCols;
                                            mergedCellRowIndexOffset = cell.SpanRows;

                                            int rootColOrder = drawColOrder + cell.SpanCols;
                                            int rootRowIndex = rowIndex + cell.SpanRows;
                                            cell = GetCellDataInternal(rootRowIndex, fColIdxFromOrd[rootColOrder]);

                                            int newCellSpanCols = rootColOrder + cell.SpanCols - drawColOrder;
                                            int newCellSpanRows = rootRowIndex + cell.SpanRows - rowIndex;

                                            paintCellSpanColsExtraWidth += MergedCellExpandWidthDelta(drawColOrder, newCellSpanCols);
                                            paintCellSpanRowsExtraHeight += MergedCellExpandHeightDelta(rowIndex, newCellSpanRows);
                                            rowTextEndPassedColExtra = newCellSpanCols - 1;

                                            // The banding flag flips once for each visible row
                                            // from the root down to the row above this one. The
                                            // merged cell therefore gets the root row's parity: a
                                            // single visible root row flips it once, two rows
                                            // leave it unchanged.
                                            for (int spanRow = rowIndex - 1; spanRow >= rootRowIndex; spanRow--) {
                                                if (IsRowVisibleInternal(spanRow)) {
                                                    alternateCellBackground = !alternateCellBackground;
                                                }
                                            }
                                        }
                                    }
                                }

                                cellWidth += paintCellSpanColsExtraWidth;

                                // Collect the bounds of the focus rectangle in row mode.
                                if (fRowMode && fCurCell.RowIndex == rowIndex && drawColOrder >= selectableColOrderFrom &&
                                    drawColOrder <= selectableColOrderTo) {

                                    int extraLevels = (rowLevel - currentVisibleGroupLevel - 1) * fLevelIndent;
                                    if (focusRectX == int.MinValue) {

                                        focusRectX = cellAreaColX;
                                        focusRectInScrollableCols = drawColOrder >= fFrozenColCount;

                                        if (!isGroupRow && extraLevels > 0) {
                                            if (isTreeColAtLocation && fColorizeRowLevelIndent) {
                                                if (isRightToLeft)
                                                    focusRectX += extraLevels;
                                                else
                                                    focusRectX -= extraLevels;
                                            }
                                        }
                                    }

                                    if (isTreeColAtLocation) {
                                        if (fColorizeRowLevelIndent || !noSelectableColPassed) {
                                            if (!isGroupRow && extraLevels > 0) {
                                                focusRectWidth += extraLevels;
                                            }
                                        }
                                    }
                                    focusRectWidth += cellWidth;
                                }

                                // Cells above the row text are as tall as the normal cell height,
                                // capped at the row height. Their widths build up the row text
                                // width and its top line. A tree column that does not start the
                                // row text adds only col.Width, leaving out its level indent. The
                                // last visible cell shortens the line by its vertical grid line.
                                if (colDisp == iGColDisposition.AboveRowText) {

                                    if (row.NormalCellHeight <= row.Height) {
                                        cellHeight = row.NormalCellHeight;
                                    }
                                    else {
                                        cellHeight = row.Height;
                                    }

                                    if (cellWidth > 0) {
                                        rowTextLineWidth += cellWidth;
                                    }

                                    if (isTreeColAtLocation && !drawLevelAreaAboveRowText) {
                                        rowTextPaintCellNextLocationWidth += col.Width;
                                    }
                                    else if (cellWidth > 0) {
                                        rowTextPaintCellNextLocationWidth += cellWidth;
                                    }

                                    rowTextLineWidth += levelArea2ndLineWidth;

                                    if (isLastVisibleCell)
                                        rowTextLineWidth -= vGridLineWidth;

                                    // A negative cellWidth means deep tree levels pushed the tree
                                    // cell past its column, so the row text origin moves back by
                                    // that amount. The line under the above-row-text cells starts
                                    // further out by levelArea2ndLineWidth, so it also runs under
                                    // the level area beside the row text.
                                    if (drawLevelAreaAboveRowText) {
                                        rowTextPaintCellNextLocationX = cellAreaColX;
                                        if (cellWidth < 0) {
                                            if (isRightToLeft)
                                                rowTextPaintCellNextLocationX -= cellWidth;
                                            else
                                                rowTextPaintCellNextLocationX += cellWidth;
                                        }

                                        rowTextPaintCellNextLocationY = rowBehindY + cellHeight;
                                        if (isRightToLeft)
                                            rowTextLineX = rowTextPaintCellNextLocationX + levelArea2ndLineWidth;
                                        else
                                            rowTextLineX = rowTextPaintCellNextLocationX - levelArea2ndLineWidth;
                                    }
                                }
                                else {
                                    cellHeight = row.Height;
                                }

                                cellHeight += paintCellSpanRowsExtraHeight;

                                // In right-to-left layout cellAreaColX is the cell's right edge.
                                // Subtracting the width gives the left x to paint at and also
                                // moves the cursor to the next column. Left-to-right layout moves
                                // the cursor after painting.
                                if (isRightToLeft) {
                                    cellAreaColX -= cellWidth;
                                }
                                cellX = cellAreaColX;
                                cellY = rowBehindY + mergedCellTopOffset;
                                isFirstVisibleCol = false;

                                // Once a selectable column is reached, the level area no longer
                                // counts as lying before the selection, and the focus rectangle
                                // may include the tree indent.
                                if (drawColOrder >= selectableColOrderFrom) {
                                    noSelectableColPassed = false;
                                }
                            }

                            // Cells outside the clip rectangle horizontally, and merged cells
                            // drawn by an earlier row or column, are skipped. The column cursor
                            // still moves past them.
                            if ((clipRectangle.Right > cellX) && (clipRectangle.X < (cellX + cellWidth)) && drawCell) {

                                int cellRowIndex = rowIndex + mergedCellRowIndexOffset;
                                int cellColOrder = drawColOrder + mergedCellColOrderOffset;
                                int cellColIndex = fColIdxFromOrd[cellColOrder];

                                iGCellKindAsMerged cellKindAsMerged = this.GetCellKindAsMerged(cellRowIndex, cellColIndex);
                                // The painted part excludes the right and bottom grid lines. For
                                // example, a 100-pixel cell with a 1-pixel vertical line paints 99
                                // pixels. In right-to-left layout the vertical line is on the
                                // left, so the painted part starts after it.
                                int cellPaintingHeight = cellHeight - hGridLineWidth;
                                int cellPaintingWidth = cellWidth - vGridLineWidth;

                                int paintCellX = cellX;
                                if (isRightToLeft)
                                    paintCellX += vGridLineWidth;
                                bool cellEnabled = gridEnabled && GetPropFromStyles_Enabled(
                                    cell.Style, row.CellStyle, col.CellStyle);
                                bool cellReadOnly = fReadOnly || GetPropFromStyles_ReadOnly(cell.Style, row.CellStyle, col.CellStyle);

                                // The cell shows the mouse state only when the mouse is over this
                                // exact cell. A press with a button other than the left one shows
                                // as Hot. Hot becomes Normal when hot tracking is off or a cell
                                // drop-down is open. A disabled cell ignores the mouse completely.
                                iGControlState controlState;
                                if (!cellEnabled) 
                                    controlState = iGControlState.Disabled;
                                else if (!fMouseData.IsEmpty && fMouseData.Area == iGMouseArea.Cells
                                    && fMouseData.RowIndex == cellRowIndex && fMouseData.ColOrder == cellColOrder) {
                                    controlState = fMouseData.State;
                                    if (fMouseData.State == iGControlState.Pressed && fMouseData.Button != MouseButtons.Left) {
                                        controlState = iGControlState.Hot;
                                    }
                                    if ((!fHotTracking || IsCellDropDownActive()) && controlState == iGControlState.Hot) {
                                        controlState = iGControlState.Normal;
                                    }
                                }
                                else {
                                    controlState = iGControlState.Normal;
                                }

                                bool isFocusedRow = cellRowIndex == fCurCell.RowIndex;
                                bool isFocusedCell = isFocusedRow && cellColIndex == fCurCell.ColIndex;
                                bool isCellInEdit = IsCellInTextEdit(cellRowIndex, cellColIndex);

                                // In row mode the focused style is applied only if the current row has a current cell.
                                bool drawFocussed = isFocusedCell && !isCellInEdit && (!this.fRowMode || this.IsGroupRow(row) || this.fRowModeHasCurCell);
                                bool cellSelected = false;
                                bool paintPressedSelectionBrush = false;
                                // In cell mode a normal cell gets the drag overlay when it lies
                                // inside the dragged range, and a merged root gets it when any
                                // part of its span overlaps that range. Non-root merged cells are
                                // never drawn separately, so they never get it.
                                if (fRowMode == false) {

                                    cellSelected = GetCellSelectedInternal(cellRowIndex, cellColIndex);

                                    if (mousePressedSelection) {

                                        switch (cellKindAsMerged) {
                                            case iGCellKindAsMerged.MergedNonRoot:
                                                break;
                                            case iGCellKindAsMerged.Normal:
                                                paintPressedSelectionBrush = DoTwoCellRangesIntersect(minRow, minColOrder, maxRow, maxColOrder, cellRowIndex, cellColOrder, cellRowIndex, cellColOrder);
                                                break;
                                            case iGCellKindAsMerged.MergedRoot:
                                                iGCellData mergedCell = GetCellDataInternal(cellRowIndex, cellColIndex);
                                                paintPressedSelectionBrush = DoTwoCellRangesIntersect(minRow, minColOrder, maxRow, maxColOrder, cellRowIndex, cellColOrder, cellRowIndex + mergedCell.SpanRows - 1, cellColOrder + mergedCell.SpanCols - 1);
                                                break;
                                        }
                                    }
                                }
                                else if (mousePressedSelection && !isParentGroupRow) {

                                    // In row mode the pressed selection mark covers whole rows.
                                    paintPressedSelectionBrush = minRow <= cellRowIndex + cell.SpanRows - 1 && maxRow >= cellRowIndex;
                                }

                                // In row mode, selection is shown through paintCurCell instead of
                                // per-cell selection, so per-cell selectability is ignored.
                                bool includeInSelect;
                                if (fRowMode == true) {
                                    includeInSelect = false;
                                }
                                else {
                                    includeInSelect = GetPropFromStyles_Selectable(cell.Style, row.CellStyle, col.CellStyle)
                                        && col.IncludeInSelect;
                                }

                                // Row-mode highlighting applies to selectable columns of
                                // selectable rows, and also to the row text cell and to group rows
                                // regardless of the column range.
                                bool colSelectabilityOk = (row.Selectable && cellColOrder >= selectableColOrderFrom
                                    && cellColOrder <= selectableColOrderTo) || colDisp == iGColDisposition.RowText || isParentGroupRow;
                                bool paintCellSelected = cellSelected && includeInSelect && fHighlightSelCells && !isCellInEdit;

                                // A merged cell is highlighted in row mode if any of its rows is selected.
                                bool spanningCellRowIsSelected = false;
                                if (this.fRowMode && this.fMergedCellCountVert > 0 && this.fSelectedRows.Count > 0 &&
                                    cellKindAsMerged == iGCellKindAsMerged.MergedRoot) {
                                    for (int spannedRowIndex = cellRowIndex; spannedRowIndex < cellRowIndex + cell.SpanRows; spannedRowIndex++) {
                                        if (fSelectedRows.Contains(spannedRowIndex)) {
                                            spanningCellRowIsSelected = true;
                                            break;
                                        }
                                    }
                                }
                                // paintCurCell is the row-mode highlight. It applies when the row
                                // was found among the selected rows, or when a merged cell spans a
                                // selected row, and never to a cell in text edit.
                                bool paintCurCell = (rowIsExpanded || spanningCellRowIsSelected) && colSelectabilityOk && fHighlightSelCells && !isCellInEdit;

                                bool paintNow;
                                if (fRowMode) {
                                    paintNow = colSelectabilityOk && paintPressedSelectionBrush;
                                }
                                else {
                                    paintNow = includeInSelect && paintPressedSelectionBrush;
                                }

                                // For group rows the background rectangle is measured from colX
                                // when the level area scrolls and neither group row scrolling nor
                                // tree lines are on. Content that does not scroll is trimmed at
                                // the vertical scroll bar, the same way the group row's level area
                                // was trimmed.
                                int cellBackRectX, cellBackRectWidth;
                                if (isParentGroupRow) {
                                    if (isRightToLeft) {

                                        if (useTreeLikeLevelArea && !fScrollGroupRows && !fTreeLinesVisible) {
                                            cellBackRectWidth = GetGroupRowWidthWhenLevelAreaIsFrozen(colX, cellWidth, isRightToLeft) - vGridLineWidth;
                                            cellBackRectX = colX - cellBackRectWidth;
                                        }
                                        else {
                                            cellBackRectX = paintCellX;
                                            cellBackRectWidth = cellPaintingWidth;
                                        }

                                        if (!isGroupRowContentScrollable) {
                                            int delta = firstColX + vsbarWidth - cellBackRectX;
                                            if (delta > 0) {
                                                cellBackRectX = firstColX + vsbarWidth;
                                                cellBackRectWidth -= delta;
                                            }
                                        }
                                    }
                                    else {

                                        if (useTreeLikeLevelArea && !fScrollGroupRows && !fTreeLinesVisible) {
                                            cellBackRectX = colX;
                                            cellBackRectWidth = GetGroupRowWidthWhenLevelAreaIsFrozen(colX, cellWidth, isRightToLeft) - vGridLineWidth;
                                        }
                                        else {
                                            cellBackRectX = paintCellX;
                                            cellBackRectWidth = cellPaintingWidth;
                                        }

                                        if (!isGroupRowContentScrollable) {
                                            int delta = cellBackRectX + cellBackRectWidth - (firstColX + visibleColsWidthWithoutRowHdr - vsbarWidth);
                                            if (delta > 0) {
                                                cellBackRectWidth -= delta;
                                            }
                                        }
                                    }
                                }
                                else {
                                    cellBackRectX = paintCellX;
                                    cellBackRectWidth = cellPaintingWidth;
                                }

                                // When a grid line has width but is not drawn, the cell covers
                                // that line's space. For example, a 100-pixel cell whose 1-pixel
                                // vertical line is hidden renders 100 pixels wide, not 99.
                                int renderingCellX, renderingCellY, renderingCellWidth, renderingCellHeight;
                                if (vGridLineWidth > 0 && !vGridLineDrawn) {
                                    renderingCellX = cellX;
                                    renderingCellWidth = cellWidth;
                                }
                                else {
                                    renderingCellX = paintCellX;
                                    renderingCellWidth = cellPaintingWidth;
                                }

                                renderingCellY = cellY;
                                if (hGridLineWidth > 0 && !hGridLineDrawn) {
                                    renderingCellHeight = cellHeight;
                                }
                                else {
                                    renderingCellHeight = cellPaintingHeight;
                                }

                                Color cellBackColor, cellForeColor;
                                Font cellFont;
                                // The banding is passed as a pair of flags, and both are false for
                                // group rows so that banding never applies to them.
                                GetUniCellFormattingNoSelected(iGGridSection.Cells,
                                    cellRowIndex, cellColIndex, cell.Style, row.CellStyle, col.CellStyle, controlState,
                                    alternateCellBackground && !isParentGroupRow, !alternateCellBackground && !isParentGroupRow,
                                    paintCellSelected, paintCurCell, out cellBackColor, out cellForeColor, out cellFont);

                                AdjustCellForeColorWithSelColors(ref cellForeColor, isFocusedCell, paintCellSelected, paintCurCell, cellEnabled, drawAsFocusedState);

                                // The level area line pattern comes from the branch state at this
                                // row's level. When tree lines are off the list is null and no
                                // lines are drawn. Group rows get none when a tree column is
                                // configured.
                                iGTreeBranchState levelAreaLines;
                                if (!isParentGroupRow || !IsTreeColSpecified()) {
                                    levelAreaLines = (treeBranchStates == null ? iGTreeBranchState.None : treeBranchStates[rowLevel]);
                                }
                                else {
                                    levelAreaLines = iGTreeBranchState.None;
                                }

                                int cellBackRectY = cellY;
                                int cellBackRectHeight = cellPaintingHeight;

                                iGCellFitContentsInViewport cellFitsContentInsideViewport = GetPropFromStyles_FitContentsInViewport(
                                    cell.Style, row.CellStyle, col.CellStyle);

                                // For styles that fit contents into the viewport, the background
                                // rectangle is clamped to the area not covered by scroll bars. For
                                // example, x 20, width 100 and a left edge of 40 become x 40,
                                // width 80.
                                if ((cellFitsContentInsideViewport & iGCellFitContentsInViewport.Horizontally) != 0) {
                                    if (cellBackRectX < viewportLeft) {
                                        cellBackRectWidth -= (viewportLeft - cellBackRectX);
                                        cellBackRectX = viewportLeft;
                                    }
                                    if (cellBackRectX + cellBackRectWidth > viewportRight) {
                                        cellBackRectWidth = viewportRight - cellBackRectX;
                                    }
                                }
                                if ((cellFitsContentInsideViewport & iGCellFitContentsInViewport.Vertically) != 0) {
                                    if (cellBackRectY < viewportTop) {
                                        cellBackRectHeight -= (viewportTop - cellBackRectY);
                                        cellBackRectY = viewportTop;
                                    }
                                    if (cellBackRectY + cellBackRectHeight > viewportBottom) {
                                        cellBackRectHeight = viewportBottom - cellBackRectY;
                                    }
                                }

                                bool oneClickEdit = GetPropFromStyles_SingleClickEdit(cell.Style, row.CellStyle, col.CellStyle);
                                DrawUniCellContents(
                                    iGGridSection.Cells, g, ctrlPaint, cellRowIndex, cellColIndex,
                                    cellBackRectX, cellBackRectY, cellBackRectWidth, cellBackRectHeight, true,
                                    renderingCellX, renderingCellY, renderingCellWidth, renderingCellHeight,
                                    cell.Value, cell.AuxValue, cell.ImageIndex, cell.Style, row.CellStyle, col.CellStyle,
                                    isFocusedCell, isFocusedRow, drawFocussed, paintCellSelected, paintCurCell,
                                    controlState, controlState, cellReadOnly, oneClickEdit, drawAsFocusedState,
                                    row.Type,
                                    treeState, row.Expanded, treeButtonSize, treeButtonAreaWidth,
                                    levelAreaLines, null, true, true, false,
                                    cellBackColor, cellForeColor, cellFont,
                                    iGSortOrder.None, -1, false, false, false
                                );
                                // When drawing for a printer, the font returned by
                                // GetUniCellFormattingNoSelected belongs to this method and is
                                // disposed after use.
                                if (fAdjustDrawingForPrinter && cellFont != null) cellFont.Dispose();

                                // Below a group row whose next row is deeper, the level indent strip
                                // under the grid line is filled with the level brush.
                                if (isGroupRow && nextRowLevel > rowLevel &&
                                     (GetPropFromStyles_CustomDrawFlags(cell.Style, row.CellStyle, col.CellStyle) & iGCustomDrawFlags.Background) == 0) {

                                    // The strip under a group row whose next row is deeper is the
                                    // level indent minus the horizontal line width, capped to the
                                    // cell width minus the vertical line width. For example,
                                    // indent 16 and a 1-pixel line give 15. It fills from the
                                    // rendered bottom down to the full cell height, at the right
                                    // edge in right-to-left layout, and only when the level's slot
                                    // holds a brush.
                                    int fullWidth = fLevelIndent - hGridLineWidth;
                                    if (fullWidth > cellWidth - vGridLineWidth)
                                        fullWidth = cellWidth - vGridLineWidth;

                                    if (fullWidth > 0) {
                                        if (isRightToLeft) {
                                            if (levelBrushes.Length > rowLevel && levelBrushes[rowLevel] != null) {
                                                g.FillRectangle(levelBrushes[rowLevel], cellX + cellWidth - fullWidth, cellY + renderingCellHeight, fullWidth, cellHeight - renderingCellHeight);
                                            }
                                        }
                                        else if (levelBrushes.Length > rowLevel && levelBrushes[rowLevel] != null) {
                                            g.FillRectangle(levelBrushes[rowLevel], cellX, cellY + renderingCellHeight, fullWidth, cellHeight - renderingCellHeight);
                                        }
                                    }
                                }

                                // The translucent drag-selection overlay is drawn after the cell
                                // contents, so the contents show through it.
                                if (cellPaintingHeight > 0 && cellPaintingWidth > 0 && paintNow) {
                                    g.FillRectangle(pressedSelectionBrush, renderingCellX, cellY, renderingCellWidth, renderingCellHeight);
                                }

                                // The vertical line sits at the cell's right edge, or at its left
                                // edge in right-to-left layout, shifted by the pen's PenOffset.
                                // The line of the last visible cell spans the whole cell height.
                                // Other lines end at the rendered height. The frozen-column
                                // separator style takes priority over the regular style.
                                if (vGridLineDrawn && cellPaintingHeight > 0) {
                                    int vGridLineX;
                                    if (isRightToLeft)
                                        vGridLineX = paintCellX;
                                    else
                                        vGridLineX = cellX + cellWidth;

                                    int vGridLineHeightY;
                                    if (isLastVisibleCell) {
                                        vGridLineHeightY = cellY + cellHeight;
                                        if (vgridLineLastVisibleCol.Visible) {

                                            vGridLineX -= vgridLineLastVisibleCol.PenOffset;

                                            if (vGridLineHeightY == cellY)
                                                g.DrawLine(vgridLineLastVisibleCol.Pen, vGridLineX, cellY - 1, vGridLineX, vGridLineHeightY + vgridLineLastVisibleCol.PenExtra);
                                            else
                                                g.DrawLine(vgridLineLastVisibleCol.Pen, vGridLineX, cellY, vGridLineX, vGridLineHeightY + vgridLineLastVisibleCol.PenExtra);
                                        }
                                    }
                                    else {

                                        vGridLineHeightY = cellY + renderingCellHeight;
                                        if (isLastFrozenCol && vgridLineFrozenCols.Visible == true) {

                                            vGridLineX -= vgridLineFrozenCols.PenOffset;

                                            if (vGridLineHeightY == cellY)
                                                g.DrawLine(vgridLineFrozenCols.Pen, vGridLineX, cellY - 1, vGridLineX, vGridLineHeightY + vgridLineFrozenCols.PenExtra);
                                            else
                                                g.DrawLine(vgridLineFrozenCols.Pen, vGridLineX, cellY, vGridLineX, vGridLineHeightY + vgridLineFrozenCols.PenExtra);
                                        }
                                        else if (vgridLine.Visible == true) {

                                            vGridLineX -= vgridLine.PenOffset;

                                            if (vGridLineHeightY == cellY)
                                                g.DrawLine(vgridLine.Pen, vGridLineX, cellY - 1, vGridLineX, vGridLineHeightY + vgridLine.PenExtra);
                                            else
                                                g.DrawLine(vgridLine.Pen, vGridLineX, cellY, vGridLineX, vGridLineHeightY + vgridLine.PenExtra);
                                        }
                                    }
                                }

                                // With merged cells the horizontal grid lines are drawn cell by cell.
                                if (hGridLineDrawn && !drawRowLinesWhole) {
                                    bool isHeightLargerThanNormalCellHeight = true;
                                    if (colDisp == iGColDisposition.RowText && row.NormalCellHeight >= row.Height) {
                                        isHeightLargerThanNormalCellHeight = false;
                                    }

                                    // For the per-cell line, the style is chosen by priority: last
                                    // visible row, then frozen-row separator, then group row, then
                                    // regular. In the tree column the line also runs under the
                                    // level indent, and the last visible cell stops before the
                                    // last-column line.
                                    if (isHeightLargerThanNormalCellHeight) {

                                        GridLineParams gridLine = null;

                                        if (rowIndex == fLastVisibleRowIndex) {
                                            if (hgridLineLastVisibleRow.Visible)
                                                gridLine = hgridLineLastVisibleRow;
                                        }
                                        else if (rowIndex == lastFrozenRowIndex && hgridLineFrozenRows.Visible == true) {
                                            gridLine = hgridLineFrozenRows;
                                        }
                                        else if (isParentGroupRow) {
                                            if (hgridLineParentRow.Visible)
                                                gridLine = hgridLineParentRow;
                                        }
                                        else if (hgridLine.Visible == true) {
                                            gridLine = hgridLine;
                                        }

                                        if (gridLine != null) {

                                            int horzGridLineX = cellX;
                                            int horzGridLineEndX = horzGridLineX + cellWidth + gridLine.PenExtra;

                                            if (isTreeColAtLocation == true) {
                                                int gridLineExtraWidth = rowLevel * fLevelIndent;
                                                if (isRightToLeft == false)
                                                    horzGridLineX -= gridLineExtraWidth;
                                                else
                                                    horzGridLineEndX += gridLineExtraWidth;
                                            }
                                            if (isLastVisibleCell) {
                                                if (isRightToLeft)
                                                    horzGridLineX += fVLastColGridLineStyle.Width;
                                                else
                                                    horzGridLineEndX -= fVLastColGridLineStyle.Width;
                                            }

                                            int horzGridLineY = cellY + cellHeight - gridLine.PenOffset;
                                            g.DrawLine(gridLine.Pen, horzGridLineX, horzGridLineY, horzGridLineEndX, horzGridLineY);
                                        }
                                    }
                                }
                            }

                            // Columns covered by a merged span are skipped. In left-to-right
                            // layout the cursor advances and the loop stops past lastColX; in
                            // right-to-left layout it stops once the cursor reaches firstColX.
                            // Neither stops while row text is displayed, because the row text
                            // needs widths from all columns.
                            if (colDisp == iGColDisposition.Normal || colDisp == iGColDisposition.AboveRowText) {
                                if (rowTextEndPassedColExtra > 0) {
                                    colOrder += rowTextEndPassedColExtra;
                                }
                                if (isRightToLeft) {
                                    if (cellAreaColX <= firstColX && !isRowTextDisplayed) break;
                                }
                                else {
                                    cellAreaColX += cellWidth;
                                    if (cellAreaColX > lastColX && !isRowTextDisplayed)
                                        break;
                                }
                            }

                            if (isParentGroupRow)
                                break;

                        } // end of column loop

                        // The horizontal grid line between the cells above the row text and the row text.
                        if (drawRowLinesWhole) {
                            if ((vgridLine.Visible && hgridLine.Visible) && isRowTextDisplayed && rowTextLineX > int.MinValue && rowTextLineWidth > 0 && row.NormalCellHeight < row.Height) {
                                if (isRightToLeft) {
                                    g.DrawLine(hgridLine.Pen, rowTextLineX - rowTextLineWidth, rowTextPaintCellNextLocationY - hgridLine.PenOffset, rowTextLineX + hgridLine.PenExtra, rowTextPaintCellNextLocationY - hgridLine.PenOffset);
                                }
                                else {
                                    g.DrawLine(hgridLine.Pen, rowTextLineX, rowTextPaintCellNextLocationY - hgridLine.PenOffset, rowTextLineX + rowTextLineWidth + hgridLine.PenExtra, rowTextPaintCellNextLocationY - hgridLine.PenOffset);
                                }
                            }
                        }

                        // Width of the level area which the horizontal grid line of the row does not cover.
                        int countedGroupLevelWidth = 0;
                        if (rowIndex >= fFrozenRowCount) {
                            int drawnGroupLevel;
                            if (isGroupRow) {
                                drawnGroupLevel = rowLevel + 1;
                            }
                            else if (rowLevel <= currentVisibleGroupLevel) {
                                drawnGroupLevel = rowLevel;
                            }
                            else {
                                drawnGroupLevel = currentVisibleGroupLevel + 1;
                            }
                            countedGroupLevelWidth = drawnGroupLevel * fLevelIndent;
                            if (isGroupRow) {
                                countedGroupLevelWidth -= fGroupRowsGridLinesStyle.Width;
                            }
                            countedGroupLevelWidth += lessThanFrozenColsTreeStateWidth;
                            if (nextRowLevel * fLevelIndent <= countedGroupLevelWidth) {
                                countedGroupLevelWidth = nextRowLevel * fLevelIndent;
                            }
                        }

                        // After the column loop, cellAreaColX marks where the painted cells end,
                        // and legacyRightColX is the edge of the column area. The extended line
                        // fills the space between them.
                        int loopCurColX = cellAreaColX;
                        int legacyRightColX;
                        if (isRightToLeft)
                            legacyRightColX = firstColX;
                        else
                            legacyRightColX = lastColX + 1;

                        // Horizontal grid line of the scrollable cells.
                        bool gridLinesInEffect = hgridLine.Visible || hgridLineFrozenRows.Visible || hgridLineLastVisibleRow.Visible || hgridLineParentRow.Visible;
                        // The line for the scrollable part starts after the frozen columns,
                        // shifted by the scroll value, and ends at the last painted cell. It is
                        // skipped for group rows unless their level area scrolls, because those
                        // group rows get their line in the frozen-part block. The same style
                        // priority as in the per-cell lines applies.
                        if ((!isParentGroupRow || useTreeLikeLevelArea) && gridLinesInEffect) {
                            int lineX;
                            int lineEndX;
                            int extendedLineX;
                            int extendedLineEndX;
                            if (isRightToLeft) {
                                lineEndX = lastColX + 1 - fFrozenColsWidth + fHScrollBar.Value;
                                if (fFrozenColsWidth == 0)
                                    lineEndX -= countedGroupLevelWidth;
                                lineX = loopCurColX;
                                extendedLineX = legacyRightColX;
                                extendedLineEndX = lineX;
                                if (vgridLineLastVisibleCol.Visible) {
                                    lineX += fVLastColGridLineStyle.Width;
                                }
                            }
                            else {
                                lineX = firstColX + fFrozenColsWidth - fHScrollBar.Value;
                                if (fFrozenColsWidth == 0)
                                    lineX += countedGroupLevelWidth;
                                lineEndX = loopCurColX;
                                extendedLineX = lineEndX;
                                extendedLineEndX = legacyRightColX;
                                if (vgridLineLastVisibleCol.Visible) {
                                    lineEndX -= fVLastColGridLineStyle.Width;
                                }
                            }

                            // The extended line past the last column is drawn only when the row's
                            // own line style is visible, so it never appears on a row that has no
                            // line of its own.
                            bool drawHorzendingExtra = true;
                            if (rowIndex == fLastVisibleRowIndex) {
                                if (hgridLineLastVisibleRow.Visible) {
                                    if (lineX < lineEndX && drawRowLinesWhole) {
                                        g.DrawLine(hgridLineLastVisibleRow.Pen, lineX, rowY - hgridLineLastVisibleRow.PenOffset, lineEndX + hgridLineLastVisibleRow.PenExtra, rowY - hgridLineLastVisibleRow.PenOffset);
                                    }
                                }
                                else {
                                    drawHorzendingExtra = false;
                                }
                            }
                            else if (rowIndex == lastFrozenRowIndex && hgridLineFrozenRows.Visible == true) {
                                if (lineX < lineEndX && drawRowLinesWhole) {
                                    g.DrawLine(hgridLineFrozenRows.Pen, lineX, rowY - hgridLineFrozenRows.PenOffset, lineEndX + hgridLineFrozenRows.PenExtra, rowY - hgridLineFrozenRows.PenOffset);
                                }
                            }
                            else if (isParentGroupRow) {
                                if (hgridLineParentRow.Visible) {
                                    if (lineX < lineEndX && drawRowLinesWhole) {
                                        g.DrawLine(hgridLineParentRow.Pen, lineX, rowY - hgridLineParentRow.PenOffset, lineEndX + hgridLineParentRow.PenExtra, rowY - hgridLineParentRow.PenOffset);
                                    }
                                }
                                else {
                                    drawHorzendingExtra = false;
                                }
                            }
                            else if (hgridLine.Visible == true) {
                                if (lineX < lineEndX && drawRowLinesWhole) {
                                    g.DrawLine(hgridLine.Pen, lineX, rowY - hgridLine.PenOffset, lineEndX + hgridLine.PenExtra, rowY - hgridLine.PenOffset);
                                }
                            }
                            else {
                                drawHorzendingExtra = false;
                            }

                            // Extended horizontal grid line after the last column.
                            if (hextendedGridLine.Visible && drawHorzendingExtra && extendedLineX < extendedLineEndX && extendHGridLines && rowY <= lastRowY) {
                                g.DrawLine(hextendedGridLine.Pen, extendedLineX, rowY - hextendedGridLine.PenOffset, extendedLineEndX + hextendedGridLine.PenExtra, rowY - hextendedGridLine.PenOffset);
                            }
                        }

                        // Focus rectangle of the current row in row mode.
                        bool drawRowFocussedRegion = fRowMode && focusRectX > int.MinValue && fFocusRect && fCurCell.RowIndex == rowIndex && drawAsFocusedState;
                        int focusRectY = 0;
                        int focusRectHeight = 0;
                        if (drawRowFocussedRegion) {
                            focusRectY = rowBehindY;
                            focusRectHeight = row.Height;
                            bool focusHGridLineDrawn;
                            int focusHGridLineWidth;
                            GetHGridLineWidthAndVisible(rowIndex, lastFrozenRowIndex, isParentGroupRow,
                                hgridLineFrozenRows.Visible, hgridLine.Visible, hgridLineLastVisibleRow.Visible, vgridLine.Visible,
                                false, out focusHGridLineDrawn, out focusHGridLineWidth);
                            if (focusHGridLineDrawn) {
                                focusRectHeight -= focusHGridLineWidth;
                            }
                            if (fAreCellsSrollableHorz && !focusRectInScrollableCols) {
                                focusRectWidth -= fHScrollBar.Value;
                            }
                            int focusLastColOrder = Math.Min(selectableColOrderTo, GetLastVisibleColOrder());
                            bool focusLastColIsLastVisible = fColIdxFromOrd[focusLastColOrder] == fLastVisibleColIndex || isParentGroupRow;
                            bool focusLastColIsLastFrozen = focusLastColOrder == lastFrozenColOrder;
                            bool focusVGridLineDrawn;
                            int focusVGridLineWidth;
                            GetVGridLineWidthAndVisible(focusLastColIsLastVisible, focusLastColIsLastFrozen,
                                vgridLineLastVisibleCol.Visible, vgridLineFrozenCols.Visible, vgridLine.Visible,
                                out focusVGridLineDrawn, out focusVGridLineWidth);
                            if (focusVGridLineDrawn) {
                                focusRectWidth -= focusVGridLineWidth;
                            }
                            if (isRightToLeft) {
                                focusRectX -= focusRectWidth;
                            }
                            if (focusRectWidth <= 0 || focusRectHeight <= 0) {
                                drawRowFocussedRegion = false;
                            }
                        }

                        // A rectangle that starts in the scrollable columns is drawn while the
                        // scrollable clip is still active. One that starts in the frozen columns
                        // is drawn after the row clip is restored, so it can reach across both
                        // parts.
                        if (drawRowFocussedRegion && focusRectInScrollableCols) {
                            DrawFocusRect(g, focusRectX, focusRectY, focusRectWidth, focusRectHeight);
                        }

                        // Restore the clip region of the cell area.
                        hdc = g.GetHdc();
                        if (cellDrawingClipRgnExists)
                            iGNativeMethods.SelectClipRgn(hdc, cellDrawingClipRgn);
                        else
                            iGNativeMethods.SelectClipRgn(hdc, IntPtr.Zero);
                        g.ReleaseHdc(hdc);
                        g.Clip = cellAreaRegion;

                        if (drawRowFocussedRegion && !focusRectInScrollableCols) {
                            DrawFocusRect(g, focusRectX, focusRectY, focusRectWidth, focusRectHeight);
                        }

                        // Horizontal grid line of the frozen cells.
                        if ((!isParentGroupRow || !useTreeLikeLevelArea) && gridLinesInEffect) {
                            int horzGridLineStartX;
                            int horzGridLineEndX;
                            int extendedStartX;
                            int extendedEndX;
                            int groupRowLineStartX;
                            int groupRowLineEndX;

                            if (isRightToLeft) {
                                horzGridLineEndX = lastColX + 1;
                                horzGridLineEndX -= countedGroupLevelWidth;
                                horzGridLineStartX = lastColX + 1 - fFrozenColsWidth;
                                if (vgridLineLastVisibleCol.Visible && lastFrozenColOrder >= 0 && fColIdxFromOrd[lastFrozenColOrder] == fLastVisibleColIndex) {
                                    horzGridLineStartX += fVLastColGridLineStyle.Width;
                                }
                                groupRowLineStartX = loopCurColX;
                                groupRowLineEndX = horzGridLineEndX;
                                extendedStartX = legacyRightColX;
                                extendedEndX = groupRowLineStartX;
                                if (vgridLineLastVisibleCol.Visible) {
                                    groupRowLineStartX += fVLastColGridLineStyle.Width;
                                }
                            }
                            else {
                                horzGridLineStartX = firstColX;
                                horzGridLineStartX += countedGroupLevelWidth;
                                horzGridLineEndX = firstColX + fFrozenColsWidth;
                                if (vgridLineLastVisibleCol.Visible && lastFrozenColOrder >= 0 && fColIdxFromOrd[lastFrozenColOrder] == fLastVisibleColIndex) {
                                    horzGridLineEndX -= fVLastColGridLineStyle.Width;
                                }
                                groupRowLineEndX = loopCurColX;
                                groupRowLineStartX = horzGridLineStartX;
                                extendedStartX = groupRowLineEndX;
                                extendedEndX = legacyRightColX;
                                if (vgridLineLastVisibleCol.Visible) {
                                    groupRowLineEndX -= fVLastColGridLineStyle.Width;
                                }
                            }

                            bool drawHorzLineEnd = true;
                            if (rowIndex == fLastVisibleRowIndex) {
                                if (hgridLineLastVisibleRow.Visible) {
                                    if (isParentGroupRow) {
                                        if (groupRowLineStartX < groupRowLineEndX && drawRowLinesWhole) {
                                            g.DrawLine(hgridLineLastVisibleRow.Pen, groupRowLineStartX, rowY - hgridLineLastVisibleRow.PenOffset, groupRowLineEndX + hgridLineLastVisibleRow.PenExtra, rowY - hgridLineLastVisibleRow.PenOffset);
                                        }
                                    }
                                    else if (horzGridLineStartX < horzGridLineEndX && drawRowLinesWhole) {
                                        g.DrawLine(hgridLineLastVisibleRow.Pen, horzGridLineStartX, rowY - hgridLineLastVisibleRow.PenOffset, horzGridLineEndX + hgridLineLastVisibleRow.PenExtra, rowY - hgridLineLastVisibleRow.PenOffset);
                                    }
                                }
                                else {
                                    drawHorzLineEnd = false;
                                }
                            }
                            else if (rowIndex == lastFrozenRowIndex && hgridLineFrozenRows.Visible == true) {
                                if (isParentGroupRow) {
                                    if (groupRowLineStartX < groupRowLineEndX && drawRowLinesWhole) {
                                        g.DrawLine(hgridLineFrozenRows.Pen, groupRowLineStartX, rowY - hgridLineFrozenRows.PenOffset, groupRowLineEndX + hgridLineFrozenRows.PenExtra, rowY - hgridLineFrozenRows.PenOffset);
                                    }
                                }
                                else if (horzGridLineStartX < horzGridLineEndX && drawRowLinesWhole) {
                                    g.DrawLine(hgridLineFrozenRows.Pen, horzGridLineStartX, rowY - hgridLineFrozenRows.PenOffset, horzGridLineEndX + hgridLineFrozenRows.PenExtra, rowY - hgridLineFrozenRows.PenOffset);
                                }
                            }
                            else if (isParentGroupRow) {
                                if (hgridLineParentRow.Visible) {
                                    if (groupRowLineStartX < groupRowLineEndX && drawRowLinesWhole) {
                                        g.DrawLine(hgridLineParentRow.Pen, groupRowLineStartX, rowY - hgridLineParentRow.PenOffset, groupRowLineEndX + hgridLineParentRow.PenExtra, rowY - hgridLineParentRow.PenOffset);
                                    }
                                }
                                else {
                                    drawHorzLineEnd = false;
                                }
                            }
                            else if (hgridLine.Visible == true) {
                                if (horzGridLineStartX < horzGridLineEndX && drawRowLinesWhole) {
                                    g.DrawLine(hgridLine.Pen, horzGridLineStartX, rowY - hgridLine.PenOffset, horzGridLineEndX + hgridLine.PenExtra, rowY - hgridLine.PenOffset);
                                }
                            }
                            else {
                                drawHorzLineEnd = false;
                            }

                            if (drawHorzLineEnd && isParentGroupRow && hextendedGridLine.Visible && extendedEndX > extendedStartX && extendHGridLines) {
                                g.DrawLine(hextendedGridLine.Pen, extendedStartX, rowY - hextendedGridLine.PenOffset, extendedEndX + hextendedGridLine.PenExtra, rowY - hextendedGridLine.PenOffset);
                            }
                        }

                        // The header shows Hot while a row resize is over the header and no
                        // drop-down is open. A pressed header is also drawn as Hot. Rows the mouse
                        // is not on are drawn Normal.
                        iGControlState rowHdrState;
                        if (fMouseData.IsEmpty == false) {

                            if (fMouseData.Area == iGMouseArea.RowResize && fMouseData.RowIndex == rowIndex) {
                                iGResizeRowData resizeRowData = (iGResizeRowData)fMouseData.Tag;
                                if (resizeRowData.IsOverRowHdr && !IsAnyDropDownActive())
                                    rowHdrState = iGControlState.Hot;
                                else
                                    rowHdrState = iGControlState.Normal;
                            }
                            else if (fMouseData.Area == iGMouseArea.RowHdr && fMouseData.RowIndex == rowIndex) {
                                if (fMouseData.State == iGControlState.Pressed)
                                    rowHdrState = iGControlState.Hot;
                                else
                                    rowHdrState = fMouseData.State;
                            }
                            else {
                                rowHdrState = iGControlState.Normal;
                            }
                        }
                        else {
                            rowHdrState = iGControlState.Normal;
                        }

                        fRowHeader.DrawRowHdrWithGridLines(g, rowHdrX, rowBehindY, row.Height, rowIndex, rowHdrState, GetRowHdrGlyph(rowIndex), GetRowHdrBackColor(rowIndex), rowIsExpanded, isRightToLeft);
                    }

                    // Banding flips for every visited row, whether it was painted or clipped, so
                    // the parity stays tied to row position.
                    alternateRowBackground = !alternateRowBackground;

                    // The loop stops as soon as the next row would start below the area, so rows
                    // further down are never visited.
                    rowBehindY = rowY;
                    if (rowBehindY > lastRowY) break;
                }
            } // row painting loop

            // Restore the previous clip region.
            hdc = g.GetHdc();
            if (prevMcsExists)
                iGNativeMethods.SelectClipRgn(hdc, prevMcs);
            else
                iGNativeMethods.SelectClipRgn(hdc, IntPtr.Zero);
            g.ReleaseHdc(hdc);
            g.Clip = prevRegion;

            // Extended grid lines and empty row headers below the last row.
            if (vextendedGridLine.Visible && extendVGridLines && rowBehindY < lastRowY) {

                int vFrozenColsX;
                int iVGridLineX;
                int endCellArea;
                if (isRightToLeft) {
                    endCellArea = lastColX + 1 - groupObjectColCount * fLevelIndent;
                    vFrozenColsX = lastColX + 1;
                }
                else {
                    endCellArea = firstColX + groupObjectColCount * fLevelIndent;
                    vFrozenColsX = firstColX;
                }
                ++lastRowY;
                for (int colOrder = 0; colOrder < fColCount; colOrder++) {

                    // At the frozen boundary, the horizontal extended lines across the frozen part
                    // are drawn first. Then the clip switches to the scrollable area and the
                    // column edge is translated by the scroll position.
                    if (colOrder == fFrozenColCount) {

                        if (isRightToLeft) {
                            iVGridLineX = vFrozenColsX;
                            vFrozenColsX = endCellArea;
                        }
                        else {
                            iVGridLineX = endCellArea;
                        }

                        if (hextendedGridLine.Visible && iVGridLineX > vFrozenColsX) {
                            // Lines fall at each default row bottom while they fit. For example,
                            // with rowBehindY 300, row height 20, lastRowY 361 and a 1-pixel line,
                            // lines are drawn at 320, 340 and 360, and the loop stops at 380.
                            int iteratingRowBehindY = rowBehindY + fDefaultRow.Height;
                            while (iteratingRowBehindY - fHExtendedGridLineStyle.Width <= lastRowY) {
                                g.DrawLine(hextendedGridLine.Pen,
                                    vFrozenColsX, iteratingRowBehindY - hextendedGridLine.PenOffset,
                                    iVGridLineX + hextendedGridLine.PenExtra, iteratingRowBehindY - hextendedGridLine.PenOffset);
                                iteratingRowBehindY += fDefaultRow.Height;
                            }
                        }

                        SetFrozenColClip(g, endCellArea, firstColX, firstRowY, visibleColsWidthWithoutRowHdr, visibleRowsHeight, isRightToLeft);
                        endCellArea = GetScrolledX(endCellArea, isRightToLeft);
                        vFrozenColsX = endCellArea;
                    }

                    int colIndex = fColIdxFromOrd[colOrder];
                    iGColData col = fColDatas[colIndex];
                    if (IsColVisible(col.Visible, col.ShowWhenGrouped, colIndex)) {

                        if (isRightToLeft) {
                            endCellArea -= col.Width;
                        }
                        else {
                            endCellArea += col.Width;
                        }

                        // A vertical extended line is drawn at the edge of each visible column,
                        // except between columns above the row text unless
                        // IsDrawExtraVGridLineAboveRowText allows it. The last visible column uses
                        // its own style, and the frozen separator replaces the regular style.
                        if (GetColDisposition(colOrder, isRowTextDisplayed) != iGColDisposition.AboveRowText ||
                            IsDrawExtraVGridLineAboveRowText(colOrder, rowTextEndColOrder)) {

                            bool drawVGridLine;
                            if (fColIdxFromOrd[colOrder] == fLastVisibleColIndex) {
                                drawVGridLine = vgridLineLastVisibleCol.Visible;
                            }
                            else {
                                drawVGridLine = (colOrder == lastFrozenColOrder && vgridLineFrozenCols.Visible) || vgridLine.Visible;
                            }

                            if (drawVGridLine) {
                                int paintDelta = endCellArea;
                                if (isRightToLeft)
                                    paintDelta += fVExtendedGridLineStyle.Width;
                                g.DrawLine(vextendedGridLine.Pen, paintDelta - vextendedGridLine.PenOffset, rowBehindY, paintDelta - vextendedGridLine.PenOffset, lastRowY);
                            }
                        }
                    }
                }

                // The horizontal extended lines over the scrollable part reach the edge of the
                // column area when horizontal extension is on. Otherwise they end at the last
                // column.
                if (hextendedGridLine.Visible) {

                    if (extendHGridLines) {
                        if (isRightToLeft) {
                            if (firstColX < endCellArea)
                                endCellArea = firstColX;
                        }
                        else {
                            endCellArea = lastColX + 1;
                        }
                    }

                    if (isRightToLeft) {
                        iVGridLineX = vFrozenColsX;
                        vFrozenColsX = endCellArea;
                    }
                    else {
                        iVGridLineX = endCellArea;
                    }

                    if (iVGridLineX > vFrozenColsX) {
                        int iteratingRowBehindY = rowBehindY + fDefaultRow.Height;
                        while (iteratingRowBehindY - fHExtendedGridLineStyle.Width <= lastRowY) {
                            g.DrawLine(hextendedGridLine.Pen, vFrozenColsX, iteratingRowBehindY - hextendedGridLine.PenOffset, iVGridLineX + hextendedGridLine.PenExtra, iteratingRowBehindY - hextendedGridLine.PenOffset);
                            iteratingRowBehindY += fDefaultRow.Height;
                        }
                    }
                }

                // Empty row headers with the default row height and no row index fill the space
                // down to the bottom of the area.
                int remainingRowHdrCellBehindY = rowBehindY;
                while (remainingRowHdrCellBehindY <= lastRowY) {
                    fRowHeader.DrawRowHdrWithGridLines(g, rowHdrX, remainingRowHdrCellBehindY, fDefaultRow.Height, -1, iGControlState.Normal, iGRowHdrGlyph.None, SystemColors.Control, false, isRightToLeft);
                    remainingRowHdrCellBehindY += fDefaultRow.Height;
                }
            }

            // Restore the previous clip region.
            hdc = g.GetHdc();
            if (prevMcsExists)
                iGNativeMethods.SelectClipRgn(hdc, prevMcs);
            else
                iGNativeMethods.SelectClipRgn(hdc, IntPtr.Zero);
            g.ReleaseHdc(hdc);
            iGNativeMethods.DeleteObject(prevMcs);
            iGNativeMethods.DeleteObject(cellDrawingClipRgn);
            g.Clip = prevRegion;

            // Delete pens.
            if (vgridLine.Pen != null) {
                vgridLine.Pen.Dispose();
            }
            if (hgridLine.Pen != null) {
                hgridLine.Pen.Dispose();
            }
            if (hgridLineParentRow.Pen != null) {
                hgridLineParentRow.Pen.Dispose();
            }
            if (vgridLineLastVisibleCol.Pen != null) {
                vgridLineLastVisibleCol.Pen.Dispose();
            }
            if (hgridLineLastVisibleRow.Pen != null) {
                hgridLineLastVisibleRow.Pen.Dispose();
            }
            if (hextendedGridLine.Pen != null) {
                hextendedGridLine.Pen.Dispose();
            }
            if (vextendedGridLine.Pen != null) {
                vextendedGridLine.Pen.Dispose();
            }
            if (vgridLineFrozenCols.Pen != null) {
                vgridLineFrozenCols.Pen.Dispose();
            }
            if (hgridLineFrozenRows.Pen != null) {
                hgridLineFrozenRows.Pen.Dispose();
            }
            if (pressedSelectionBrush != null) {
                pressedSelectionBrush.Dispose();
            }
            for (int group = levelBrushes.Length - 1; group >= 0; group--) {
                if (levelBrushes[group] != null) {
                    levelBrushes[group].Dispose();
                }
            }
        }
    }
}
