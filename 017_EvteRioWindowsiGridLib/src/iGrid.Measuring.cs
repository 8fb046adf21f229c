/*
 * Sizes grid content so rows, header rows, footer rows and columns fit what they show, and also
 * holds the raisers for the custom-draw measuring events and the designer's ShouldSerialize
 * checks. GetUniCellContentsHeight is the shared height calculator: AutoHeightHeaderRow and
 * AutoHeightFooterRow call it once for each horizontal span of cells, while AutoHeightRow measures
 * through GetCellContentsHeight. AutoWidthCol takes the widest content from visible rows in a
 * range, from footer cells and from header cells that belong to that column alone. It clamps the
 * result to the min/max limits, applies it, and then re-runs header and footer auto height. The
 * batch methods AutoHeightRows and AutoWidthCols wrap their per-item calls in
 * BeginUpdate/EndUpdate, and each measuring method creates its own Graphics from the control and
 * disposes it before returning.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using EvteRio.Windows.iGridLib.iGInternalInfrastructure;

namespace EvteRio.Windows.iGridLib
{
    public partial class iGrid : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize
    {
        /// <summary>
        /// Returns the height one header, cell or footer cell needs for the given content width.
        /// For a custom-drawn foreground, the event handler supplies the height. For a check cell,
        /// it is the check box size plus the vertical content indents. Otherwise it is the largest
        /// of the button height, the wrapped text height and the image height. Each of these
        /// includes the top and bottom indents. The three style arguments are all passed to every
        /// style lookup, so a property can come from the cell, the row or the column style.
        /// </summary>
        private int GetUniCellContentsHeight(iGGridSection gridSection, System.Drawing.Graphics g, int rowIndex, int colOrder, System.Drawing.Font font, int cellContentWidth, object cellDataValue, object cellDataAuxValue, int cellDataImageIndex, iGStyleBase cellStyle, iGStyleBase rowStyle, iGStyleBase colStyle)
        {
            // colIndex stays -1 when rowIndex is -1, because colOrder is only mapped to a column
            // index for a real row.
            int colIndex = -1;
            if (rowIndex != -1)
            {
                // fColIdxFromOrd turns a display order into the column's index in fColDatas and
                // the span maps.
                colIndex = this.fColIdxFromOrd[colOrder];
            }
            int contentsHeight = 0;
            iGCellDrawType uniCellDrawType = this.GetPropFromStyles_DrawType(cellStyle, rowStyle, colStyle);
            iGCellDrawTypeFlags propFromStyles_DrawTypeFlags = this.GetPropFromStyles_DrawTypeFlags(cellStyle, rowStyle, colStyle);
            iGCellDrawFlags propFromStyles_DrawFlags = this.GetPropFromStyles_DrawFlags(cellStyle, rowStyle, colStyle);
            // Only the Foreground bit of the custom-draw flags hands measuring over to the event
            // handlers; other custom-draw bits leave the built-in measuring in place.
            bool isCustomDrawn = (this.GetPropFromStyles_CustomDrawFlags(cellStyle, rowStyle, colStyle) & iGCustomDrawFlags.Foreground) != iGCustomDrawFlags.None;
            IiGControlPaint gridSectionControlPaint = this.GetGridSectionControlPaint(gridSection);
            // The drop-down control found here takes part in deciding whether a combo button is
            // drawn and which image list the cell uses.
            IiGDropDownControl uniCellDropDownControl = this.GetUniCellDropDownControl(gridSection, rowIndex, colIndex, cellStyle, rowStyle, colStyle, false);
            int buttonsHeight = 0;
            int buttonsWidth = 0;
            // ShouldDrawComboButton takes the draw type, the draw-type flags and the drop-down
            // control, while the ellipsis button depends only on its own draw-type flag.
            bool hasComboButton = this.ShouldDrawComboButton(uniCellDrawType, propFromStyles_DrawTypeFlags, uniCellDropDownControl);
            bool hasEllipsisButton = (propFromStyles_DrawTypeFlags & iGCellDrawTypeFlags.HasEllipsisButton) != iGCellDrawTypeFlags.None;
            // Combo and ellipsis buttons set a minimum height of one button plus an indent above
            // and below. Each button also takes its width plus one indent from the text width.
            // With a 17-pixel-wide button, an indent of 1 and both buttons shown, buttonsWidth is
            // 2 * (17 + 1) = 36.
            if (hasComboButton || hasEllipsisButton)
            {
                // Passing int.MaxValue for both limits asks for the combo button size without any
                // space constraint.
                Size comboSize = this.GetComboSize(int.MaxValue, int.MaxValue);
                buttonsHeight = comboSize.Height + 2 * iGrid.cComboIndent;
                if (hasComboButton)
                {
                    buttonsWidth += comboSize.Width + iGrid.cComboIndent;
                }
                if (hasEllipsisButton)
                {
                    buttonsWidth += comboSize.Width + iGrid.cComboIndent;
                }
            }
            // With custom drawing, the text, image and check measuring below is skipped entirely;
            // the height is whatever Height the event args hold after the handlers run.
            if (isCustomDrawn)
            {
                switch (gridSection)
                {
                    case iGGridSection.Header:
                        {
                            // Handlers receive the column index, which is -1 when rowIndex is -1.
                            iGCustomDrawColHdrGetHeightEventArgs e = new iGCustomDrawColHdrGetHeightEventArgs(rowIndex, colIndex, cellContentWidth);
                            this.OnCustomDrawColHdrGetHeight(e);
                            contentsHeight = e.Height;
                            break;
                        }
                    // Cell handlers receive the same content width as the header and footer ones,
                    // so they can wrap their own content to it.
                    case iGGridSection.Cells:
                        {
                            iGCustomDrawCellGetHeightEventArgs e = new iGCustomDrawCellGetHeightEventArgs(rowIndex, colIndex, cellContentWidth);
                            this.OnCustomDrawCellGetHeight(e);
                            contentsHeight = e.Height;
                            break;
                        }
                    case iGGridSection.Footer:
                        {
                            iGCustomDrawFooterCellGetHeightEventArgs e = new iGCustomDrawFooterCellGetHeightEventArgs(rowIndex, colIndex, cellContentWidth);
                            this.OnCustomDrawFooterCellGetHeight(e);
                            contentsHeight = e.Height;
                            break;
                        }
                }
                // Buttons still need room in a custom-drawn cell, so their height acts as a lower
                // limit on what the handler returned.
                if (buttonsHeight > contentsHeight)
                {
                    contentsHeight = buttonsHeight;
                }
            }
            else
            {
                // The content indent gives the space kept between the cell edge and its content on
                // each side; it is applied to check, text and image heights alike.
                iGIndent propFromStyles_ContentIndent = this.GetPropFromStyles_ContentIndent(cellStyle, rowStyle, colStyle);
                // Check cells are measured by the check box alone, and this branch does not
                // compare against buttonsHeight.
                if (uniCellDrawType == iGCellDrawType.Check)
                {
                    // Example: a 13-pixel check box with top and bottom indents of 2 gives 13 + 2
                    // + 2 = 17.
                    contentsHeight = this.GetCheckSize(gridSectionControlPaint, int.MaxValue, int.MaxValue, default(iGIndent)) + propFromStyles_ContentIndent.fTop + propFromStyles_ContentIndent.fBottom;
                }
                else
                {
                    iGrid.iGCellContents cellContents;
                    // With no real row, the contents are built straight from the passed value:
                    // text and image are both marked for drawing, and the check state is set to
                    // Indeterminate.
                    if (rowIndex == -1)
                    {
                        if (cellDataValue != null)
                        {
                            // A null value yields null text, which then adds no text height.
                            cellContents.Text = cellDataValue.ToString();
                        }
                        else
                        {
                            cellContents.Text = null;
                        }
                        cellContents.DrawText = true;
                        cellContents.ImageIndex = cellDataImageIndex;
                        cellContents.ImageList = this.GetUniCellImageList(gridSection, cellStyle, rowStyle, colStyle, uniCellDrawType, uniCellDropDownControl);
                        cellContents.DrawImage = true;
                        cellContents.CheckState = CheckState.Indeterminate;
                    }
                    else
                    {
                        // For a real row, GetUniCellContentsInternal works out which text, image
                        // and check state the cell shows from its value, styles and draw type.
                        cellContents = this.GetUniCellContentsInternal(gridSection, rowIndex, colIndex, cellDataValue, cellDataAuxValue, cellDataImageIndex, cellStyle, rowStyle, colStyle, uniCellDrawType, propFromStyles_DrawTypeFlags, propFromStyles_DrawFlags, uniCellDropDownControl);
                    }
                    // Starting from buttonsHeight makes the combo and ellipsis buttons a lower
                    // limit for the text and image heights that follow.
                    contentsHeight = buttonsHeight;
                    // The image size is used only when the image is really drawn; otherwise
                    // Size.Empty gives an image height of 0 and no image room in the text indent.
                    Size imageSize = (this.IsCellImageReallyDrawn(cellContents) ? cellContents.ImageList.ImageSize : Size.Empty);
                    int textHeight = 0;
                    if (this.IsCellTextReallyDrawn(cellContents))
                    {
                        ContentAlignment propFromStyles_ImageAlign = this.GetPropFromStyles_ImageAlign(cellStyle, rowStyle, colStyle);
                        StringFormat uniCellStringFormat = this.GetUniCellStringFormat(gridSection, rowIndex, colIndex, cellStyle, rowStyle, colStyle);
                        // The text indent is computed from the image size and alignment, so an
                        // image placed beside the text widens the left or right indent and narrows
                        // the space for wrapping.
                        iGIndent cellTextIndent_NoRightToLeft = this.GetCellTextIndent_NoRightToLeft(cellStyle, rowStyle, colStyle, imageSize, propFromStyles_ContentIndent, propFromStyles_ImageAlign);
                        // Example: a content width of 100, a text indent of 20 on the left and 2
                        // on the right, and 36 pixels of buttons leave 100 - 22 - 36 = 42 pixels
                        // for the text to wrap in.
                        cellContentWidth -= cellTextIndent_NoRightToLeft.fLeft + cellTextIndent_NoRightToLeft.fRight + buttonsWidth;
                        // GetTextHeight measures the text with the cell's string format at the
                        // reduced width, so wrapping settings in that format change the result.
                        textHeight = this.GetTextHeight(cellContents.Text, g, font, uniCellStringFormat, cellContentWidth);
                        textHeight += cellTextIndent_NoRightToLeft.fBottom + cellTextIndent_NoRightToLeft.fTop;
                    }
                    // A real row whose text measures 0 high still gets one line of the font, so an
                    // empty cell keeps the height of a single text line.
                    if (textHeight == 0 && rowIndex != -1)
                    {
                        // Adding 0.99 before Floor rounds the font height up unless its fraction
                        // is below 0.01. Example: 13.2 becomes Floor(14.19) = 14, and then the top
                        // and bottom content indents are added.
                        textHeight = (int)System.Math.Floor(font.GetHeight(g) + 0.99) + propFromStyles_ContentIndent.fBottom + propFromStyles_ContentIndent.fTop;
                    }
                    if (textHeight > contentsHeight)
                    {
                        contentsHeight = textHeight;
                    }
                    int imageHeight = 0;
                    // An image gets the same top and bottom content indents as the text, so a tall
                    // image can make the cell taller than its text.
                    if (!imageSize.IsEmpty)
                    {
                        imageHeight = imageSize.Height + propFromStyles_ContentIndent.fTop + propFromStyles_ContentIndent.fBottom;
                    }
                    if (imageHeight > contentsHeight)
                    {
                        contentsHeight = imageHeight;
                    }
                }
            }
            return contentsHeight;
        }
        /// <summary>
        /// Header rows are measured from the last one up to the first, with each row sized on its
        /// own by AutoHeightHeaderRow.
        /// </summary>
        internal void AutoHeightHeader(bool adjustScrollBarsIfRedraw)
        {
            for (int rowIndex = this.fHeaderRowCount - 1; rowIndex >= 0; rowIndex += -1)
            {
                this.AutoHeightHeaderRow(rowIndex, adjustScrollBarsIfRedraw);
            }
        }
        /// <summary>
        /// Sets one header row to the height of its tallest header cell that lies wholly in that
        /// row, then adds the header indent. fHeaderSpanMap is stored row by row and indexed by
        /// column index. Example: with 5 columns, row 1 and column index 3 read entry 1 * 5 + 3 =
        /// 8. A header cell that reaches into the row above or below is not measured here.
        /// </summary>
        internal void AutoHeightHeaderRow(int rowIndex, bool adjustScrollBarsIfRedraw)
        {
            // CheckHeaderRowIndex validates rowIndex before it is used to index fHeaderSpanMap.
            this.CheckHeaderRowIndex(rowIndex);
            Graphics graphics = base.CreateGraphics();
            try
            {
                int rowHeight = 0;
                IiGControlPaint controlPaint;
                // A custom control paint is used only when it reports support for the Header
                // function; otherwise the header's paint style supplies the painter.
                if (this.fCustomControlPaint != null && (this.fCustomControlPaint.SupportedFunctions & iGControlPaintFunctions.Header) == iGControlPaintFunctions.Header)
                {
                    controlPaint = this.fCustomControlPaint;
                }
                else
                {
                    controlPaint = this.fHeaderControlPaintStyle.ControlPaint;
                }
                iGIndent header_Indent;
                // The painter's header indent applies only when the header is drawn by the system
                // painter; otherwise the indent is zero on every side.
                if (this.fHeaderDrawSystem)
                {
                    header_Indent = controlPaint.GetHeaderIndent(false);
                }
                else
                {
                    header_Indent = new iGIndent(0);
                }
                int sortedNotGroupedColCount = this.GetSortedNotGroupedColCount();
                int headerHGridLinesWidth = this.GetHeaderHGridLinesWidth(rowIndex);
                int lastVisibleFrozenColOrder = this.GetLastVisibleFrozenColOrder();
                bool isSeparatingLineVisible = this.IsGridLineVisible(this.fFrozenColsSeparatingLineStyle, iGOrientation.Vertical, false);
                this.IsGridLineVisible(this.fVLastColGridLineStyle, iGOrientation.Vertical, false);
                for (int i = 0; i < this.fColCount; i++)
                {
                    int colIndex = this.fColIdxFromOrd[i];
                    int colHdrIndex = this.fHeaderSpanMap[rowIndex * this.fColCount + colIndex];
                    iGColData colData = this.fColDatas[colIndex];
                    // This test keeps only header cells that do not continue into the next header
                    // row in this column.
                    if (rowIndex >= this.fHeaderRowCount - 1 || this.fHeaderSpanMap[(rowIndex + 1) * this.fColCount + colIndex] != colHdrIndex)
                    {
                        // This test drops header cells that already started in the row above, so a
                        // header spanning several rows is never measured against a single row.
                        if (rowIndex <= 0 || this.fHeaderSpanMap[(rowIndex - 1) * this.fColCount + colIndex] != colHdrIndex)
                        {
                            iGColHdrData colHdrData = this.fColHdrs[colHdrIndex];
                            int startColOrder = i;
                            int spanWidth = 0;
                            int visibleColCount = 0;
                            // Walks right in display order while the next column shares the same
                            // header index. i ends on the span's last column, so the outer loop's
                            // i++ moves on to the first column after the span.
                            while (true)
                            {
                                colIndex = this.fColIdxFromOrd[i];
                                iGColData spanColData = this.fColDatas[colIndex];
                                // Hidden columns add no width to the span, but they still belong
                                // to it and do not break it.
                                if (this.IsColVisible(spanColData.Visible, spanColData.ShowWhenGrouped, colIndex, true))
                                {
                                    spanWidth += spanColData.Width;
                                    visibleColCount++;
                                    if (this.IsFirstVisibleCol(i))
                                    {
                                        // The first visible column also carries the extra width of
                                        // the grouping level area, so a header over it has that
                                        // much more room.
                                        spanWidth += this.GetGroupLevelsExtraWidth();
                                    }
                                }
                                if (i >= this.fColCount - 1 || this.fHeaderSpanMap[rowIndex * this.fColCount + this.fColIdxFromOrd[i + 1]] != colHdrIndex)
                                {
                                    break;
                                }
                                i++;
                            }
                            // The vertical grid lines and the left and right header indents take
                            // space from the span width before the text is measured.
                            spanWidth -= this.GetHeaderVGridLinesWidth(i, isSeparatingLineVisible, lastVisibleFrozenColOrder);
                            spanWidth -= header_Indent.fLeft + header_Indent.fRight;
                            // colIndex now refers to the last column in the span, so the sort
                            // index and font come from that column. The style arguments still use
                            // colData from the first column.
                            int index = this.GetColHdrSortIndexForDrawing(rowIndex, colIndex, false, sortedNotGroupedColCount);
                            Font uniCellFont = this.GetUniCellFont(iGGridSection.Header, rowIndex, colIndex, colHdrData.Style, null, colData.ColHdrStyle, iGControlState.Normal, false, false, false, false);
                            // The sort indicator area is taken off the width, so header text wraps
                            // around the room kept for the sort mark.
                            spanWidth -= this.GetSortAreaWidth(graphics, index, controlPaint, uniCellFont, colHdrData.Style, colData.ColHdrStyle, false, false);
                            // A span made only of hidden columns is not measured and does not
                            // affect the row height.
                            if (visibleColCount != 0)
                            {
                                // The span's start column order is passed as colOrder, which
                                // GetUniCellContentsHeight maps back to a column index.
                                int cellHeight = this.GetUniCellContentsHeight(iGGridSection.Header, graphics, rowIndex, startColOrder, uniCellFont, spanWidth, colHdrData.Value, null, colHdrData.ImageIndex, colHdrData.Style, null, colData.ColHdrStyle);
                                // The horizontal grid line under the header row is part of the row
                                // height, so it is added to each cell's content height.
                                cellHeight += headerHGridLinesWidth;
                                if (cellHeight > rowHeight)
                                {
                                    rowHeight = cellHeight;
                                }
                            }
                        }
                    }
                }
                // When no cell was measured or all measured 0, the row falls back to one line of
                // the header font plus the super indent and the grid line width.
                if (rowHeight <= 0)
                {
                    rowHeight = this.GetHeaderFont().Height + iGStyleBase.cSuperIndent.fTop + iGStyleBase.cSuperIndent.fBottom + headerHGridLinesWidth;
                }
                // The header indent is added after the fallback, so both the measured and the
                // fallback height include it.
                rowHeight += header_Indent.fTop + header_Indent.fBottom;
                // Only for the first header row, and only when SetHeaderRowHeight returns true,
                // the cached group column widths are cleared through NullGroupColsWidths.
                if (this.SetHeaderRowHeight(rowIndex, rowHeight, adjustScrollBarsIfRedraw) && rowIndex == 0)
                {
                    this.NullGroupColsWidths();
                }
            }
            finally
            {
                // The Graphics from CreateGraphics is disposed in finally, so a throwing handler
                // or measurement does not leave it open.
                graphics.Dispose();
            }
        }
        /// <summary>
        /// Footer rows are not auto-sized in design mode; at run time they are measured from the
        /// first row to the last.
        /// </summary>
        internal void AutoHeightFooter(bool adjustScrollBarsIfRedraw)
        {
            if (!base.DesignMode)
            {
                for (int rowIndex = 0; rowIndex < this.fFooterRowCount; rowIndex++)
                {
                    this.AutoHeightFooterRow(rowIndex, adjustScrollBarsIfRedraw);
                }
            }
        }
        /// <summary>
        /// Sets one footer row to the height of its tallest footer cell that lies wholly in that
        /// row, using the same span rules as the header. The differences are that there is no
        /// header indent and no sort area. The vertical grid line comes from GetVGridLineWidth with
        /// the row-text end order, and the column's cell style serves as the column style.
        /// </summary>
        internal void AutoHeightFooterRow(int rowIndex, bool adjustScrollBarsIfRedraw)
        {
            this.CheckFooterRowIndex(rowIndex);
            Graphics graphics = base.CreateGraphics();
            try
            {
                int rowHeight = 0;
                this.GetSortedNotGroupedColCount();
                int footerHGridLinesWidth = this.GetFooterHGridLinesWidth(rowIndex);
                int lastVisibleFrozenColOrder = this.GetLastVisibleFrozenColOrder();
                this.IsGridLineVisible(this.fFrozenColsSeparatingLineStyle, iGOrientation.Vertical, false);
                this.IsGridLineVisible(this.fVLastColGridLineStyle, iGOrientation.Vertical, false);
                int rowTextEndVisibleColOrder = this.GetRowTextEndVisibleColOrder();
                for (int i = 0; i < this.fColCount; i++)
                {
                    int colIndex = this.fColIdxFromOrd[i];
                    int footerCellIndex = this.fFooterSpanMap[rowIndex * this.fColCount + colIndex];
                    iGColData colData = this.fColDatas[colIndex];
                    // fFooterSpanMap has the same row-by-row layout as fHeaderSpanMap, so this
                    // skips footer cells that continue into the next footer row.
                    if (rowIndex >= this.fFooterRowCount - 1 || this.fFooterSpanMap[(rowIndex + 1) * this.fColCount + colIndex] != footerCellIndex)
                    {
                        if (rowIndex <= 0 || this.fFooterSpanMap[(rowIndex - 1) * this.fColCount + colIndex] != footerCellIndex)
                        {
                            iGFooterCellData footerCellData = this.fFooterCells[footerCellIndex];
                            int startColOrder = i;
                            int spanWidth = 0;
                            int visibleColCount = 0;
                            // Collects the horizontal footer span exactly as the header loop does,
                            // leaving i on the span's last column.
                            while (true)
                            {
                                colIndex = this.fColIdxFromOrd[i];
                                iGColData spanColData = this.fColDatas[colIndex];
                                if (this.IsColVisible(spanColData.Visible, spanColData.ShowWhenGrouped, colIndex, true))
                                {
                                    spanWidth += spanColData.Width;
                                    visibleColCount++;
                                    if (this.IsFirstVisibleCol(i))
                                    {
                                        spanWidth += this.GetGroupLevelsExtraWidth();
                                    }
                                }
                                if (i >= this.fColCount - 1 || this.fFooterSpanMap[rowIndex * this.fColCount + this.fColIdxFromOrd[i + 1]] != footerCellIndex)
                                {
                                    break;
                                }
                                i++;
                            }
                            // The grid line width is taken for the span's last column, the one at
                            // the right end of the span in display order.
                            spanWidth -= this.GetVGridLineWidth(i, lastVisibleFrozenColOrder, iGColDisposition.Normal, false, rowTextEndVisibleColOrder);
                            Font uniCellFont = this.GetUniCellFont(iGGridSection.Footer, rowIndex, colIndex, footerCellData.Style, null, colData.CellStyle, iGControlState.Normal, false, false, false, false);
                            if (visibleColCount > 0)
                            {
                                int cellHeight = this.GetUniCellContentsHeight(iGGridSection.Footer, graphics, rowIndex, startColOrder, uniCellFont, spanWidth, footerCellData.Value, null, footerCellData.ImageIndex, footerCellData.Style, null, colData.CellStyle);
                                cellHeight += footerHGridLinesWidth;
                                if (cellHeight > rowHeight)
                                {
                                    rowHeight = cellHeight;
                                }
                            }
                        }
                    }
                }
                // The fallback uses the footer font, one line high, plus the super indent and the
                // footer grid line width.
                if (rowHeight <= 0)
                {
                    rowHeight = this.GetFooterFont().Height + iGStyleBase.cSuperIndent.fTop + iGStyleBase.cSuperIndent.fBottom + footerHGridLinesWidth;
                }
                // Unlike the header row, no extra indent is added on top of the measured height.
                this.SetFooterRowHeight(rowIndex, rowHeight, adjustScrollBarsIfRedraw);
            }
            finally
            {
                graphics.Dispose();
            }
        }
        /// <summary>
        /// Sizes every row from the last to the first. The BeginUpdate/EndUpdate pair brackets the
        /// whole pass, and EndUpdate sits in finally so the pair stays balanced if a row throws.
        /// </summary>
        internal void AutoHeightRows()
        {
            this.BeginUpdate();
            try
            {
                for (int rowIndex = this.fRowCount - 1; rowIndex >= 0; rowIndex += -1)
                {
                    this.AutoHeightRow(rowIndex);
                }
            }
            finally
            {
                this.EndUpdate();
            }
        }
        /// <summary>
        /// Sizes one row to its content and returns the height it set. DoRequestRowResize can
        /// refuse the resize and also supplies the limits. Cells mode measures the cells and RowHdr
        /// mode lets the row header's preferred height compete. With neither mode flag set, the
        /// height is 0 before the limits are applied.
        /// </summary>
        internal int AutoHeightRow(int rowIndex)
        {
            this.CheckRowIndex(rowIndex);
            int minHeight;
            int maxHeight;
            // The request gives the minimum and maximum heights. A negative value means no limit;
            // the clamp near the end of this method applies each bound only when it is 0 or more.
            if (!this.DoRequestRowResize(rowIndex, out minHeight, out maxHeight))
            {
                // When the request is refused, nothing is measured or set, and the current height
                // is returned.
                return this.GetRowDataInternal(rowIndex).Height;
            }
            int rowHeight = 0;
            using (Graphics graphics = base.CreateGraphics())
            {
                if ((this.fAutoHeightRowMode & iGAutoHeightRowMode.Cells) == iGAutoHeightRowMode.Cells)
                {
                    int aboveRowTextHeight = 0;
                    bool isRowTextDisplayed = this.IsRowTextDisplayed();
                    int aboveRowTextWidth = 0;
                    int lastVisibleFrozenRowIndex = this.GetLastVisibleFrozenRowIndex();
                    int lastVisibleFrozenColOrder = this.GetLastVisibleFrozenColOrder();
                    iGRowData rowDataInternal = this.GetRowDataInternal(rowIndex);
                    int groupObjectColCount = this.GetGroupObjectColCount();
                    int treeButtonAreaWidth = this.GetTreeButtonAreaWidth();
                    int rowTextEndVisibleColOrder = this.GetRowTextEndVisibleColOrder();
                    // For a group row, only the cell at column index 0 is measured, using the
                    // width of its cell bounds minus its vertical grid line.
                    if (this.IsGroupRow(rowDataInternal))
                    {
                        int colIndex = 0;
                        iGCellData cellDataInternal = this.GetCellDataInternal(rowIndex, colIndex);
                        iGColData colData = this.fColDatas[colIndex];
                        int colOrder = 0;
                        int cellWidth = this.GetCellBounds(rowIndex, colIndex, false).Width;
                        int contentWidth = cellWidth - this.GetVGridLineWidth(colOrder, this.GetColDisposition(colOrder), true);
                        rowHeight = this.GetCellContentsHeight(graphics, rowIndex, colOrder, contentWidth, cellDataInternal.Value, cellDataInternal.AuxValue, cellDataInternal.ImageIndex, cellDataInternal.Style, rowDataInternal.CellStyle, colData.CellStyle);
                        Size treeButtonFullSize = this.GetTreeButtonFullSize();
                        // The group row must fit its tree button plus 6 pixels. Example: a
                        // 9-pixel-high button makes 15 the minimum content height.
                        if (rowHeight < treeButtonFullSize.Height + 6)
                        {
                            rowHeight = treeButtonFullSize.Height + 6;
                        }
                        // The group row's horizontal grid line is added after the tree button
                        // minimum, so the minimum applies to the content alone.
                        rowHeight += this.GetHGridLineWidth(rowIndex, lastVisibleFrozenRowIndex, true, false);
                    }
                    else
                    {
                        bool isFirstMeasuredCell = true;
                        // Columns are visited in drawing order. The first cell that gets measured
                        // is the one that receives the tree indent.
                        for (int i = 0; i < this.fColCount; i++)
                        {
                            // DrawColOrderToColOrder turns a drawing position into a column order,
                            // which fColIdxFromOrd then maps to a column index.
                            int colOrder = this.DrawColOrderToColOrder(i);
                            int colIndex = this.fColIdxFromOrd[colOrder];
                            iGCellData cellDataInternal = this.GetCellDataInternal(rowIndex, colIndex);
                            iGColData colData = this.fColDatas[colIndex];
                            iGColDisposition colDisposition = this.GetColDisposition(colOrder, isRowTextDisplayed);
                            bool isColVisible = this.IsColVisible(colData.Visible, colData.ShowWhenGrouped, colIndex);
                            // Auxiliary columns never take part in row height; hidden columns are
                            // skipped unless they hold the row text.
                            if (colDisposition != iGColDisposition.Auxiliary)
                            {
                                if (colDisposition == iGColDisposition.RowText || isColVisible)
                                {
                                    int cellWidth;
                                    if (colDisposition == iGColDisposition.RowText)
                                    {
                                        // Row text spans the columns above it, so its width is
                                        // the sum collected from the AboveRowText cells visited
                                        // before it.
                                        cellWidth = aboveRowTextWidth;
                                    }
                                    else
                                    {
                                        // GetCellWidthFromColWidth derives the cell's usable width
                                        // from the column width, taking into account whether this
                                        // is the first measured cell, the row's level and the
                                        // number of group object columns.
                                        cellWidth = this.GetCellWidthFromColWidth(isFirstMeasuredCell, colIndex, colData.Width, rowIndex, rowDataInternal.Level, groupObjectColCount);
                                        if (colDisposition == iGColDisposition.AboveRowText)
                                        {
                                            aboveRowTextWidth += cellWidth;
                                        }
                                        bool isTreeCol;
                                        // When no tree column is set, the first measured cell acts
                                        // as the tree column.
                                        if (this.IsTreeColSpecified())
                                        {
                                            isTreeCol = this.IsTreeCol(colIndex);
                                        }
                                        else
                                        {
                                            isTreeCol = isFirstMeasuredCell;
                                        }
                                        // When the lowest bit of the row's TreeButton value is
                                        // set, the tree column loses the tree button area from its
                                        // width.
                                        if (isTreeCol && ((int)rowDataInternal.TreeButton & 1) > 0)
                                        {
                                            cellWidth -= treeButtonAreaWidth;
                                        }
                                    }
                                    // The flag is cleared after the first measured cell of any
                                    // kind, including a row-text cell.
                                    isFirstMeasuredCell = false;
                                    // Each cell loses its vertical grid line width before its
                                    // content is measured, so text wraps inside the lines.
                                    cellWidth -= this.GetVGridLineWidth(colOrder, lastVisibleFrozenColOrder, colDisposition, false, rowTextEndVisibleColOrder);
                                    int cellHeight = this.GetCellContentsHeight(graphics, rowIndex, colOrder, cellWidth, cellDataInternal.Value, cellDataInternal.AuxValue, cellDataInternal.ImageIndex, cellDataInternal.Style, rowDataInternal.CellStyle, colData.CellStyle);
                                    cellHeight += this.GetHGridLineWidth(rowIndex, lastVisibleFrozenRowIndex, false, colDisposition == iGColDisposition.AboveRowText);
                                    // The row-text cell sits under the above-row-text cells. Its
                                    // height adds to the tallest of them, and that sum competes
                                    // with the normal cells.
                                    if (colDisposition == iGColDisposition.RowText)
                                    {
                                        aboveRowTextHeight += cellHeight;
                                        if (aboveRowTextHeight > rowHeight)
                                        {
                                            rowHeight = aboveRowTextHeight;
                                        }
                                        // NormalCellHeight keeps the part of the row above the row
                                        // text. Example: above-row-text cells at most 20 and row
                                        // text 30 give 50. If the normal cells reach 40, the row
                                        // is 50 and NormalCellHeight is 20. If they reach 60, the
                                        // row is 60 and NormalCellHeight is 30. AutoWidthCol reads
                                        // this split back.
                                        rowDataInternal.NormalCellHeight = rowHeight - cellHeight;
                                        // The updated row data is written back through
                                        // SetRowDataNoVisibleHeightTypeSortableChange.
                                        this.SetRowDataNoVisibleHeightTypeSortableChange(rowIndex, rowDataInternal);
                                        // The loop ends at the row-text column, so columns after
                                        // it in drawing order are not measured for this row.
                                        break;
                                    }
                                    if (colDisposition == iGColDisposition.AboveRowText)
                                    {
                                        if (cellHeight > aboveRowTextHeight)
                                        {
                                            aboveRowTextHeight = cellHeight;
                                        }
                                    }
                                    else if (cellHeight > rowHeight)
                                    {
                                        rowHeight = cellHeight;
                                    }
                                }
                            }
                        }
                    }
                }
                // In RowHdr mode the row header's preferred height, measured for the current
                // right-to-left setting, can raise the row height.
                if ((this.fAutoHeightRowMode & iGAutoHeightRowMode.RowHdr) == iGAutoHeightRowMode.RowHdr)
                {
                    int rowHdrHeight = this.fRowHeader.GetPreferredHeight(graphics, rowIndex, this.RightToLeft == RightToLeft.Yes);
                    if (rowHdrHeight > rowHeight)
                    {
                        rowHeight = rowHdrHeight;
                    }
                }
            }
            // The maximum is applied before the minimum, so when the minimum exceeds the maximum
            // the minimum wins. Example: a minimum of 30 and a maximum of 20 give 30.
            if (maxHeight >= 0 && rowHeight > maxHeight)
            {
                rowHeight = maxHeight;
            }
            if (minHeight >= 0 && rowHeight < minHeight)
            {
                rowHeight = minHeight;
            }
            // SetRowHeight is called even when the measured height equals the current one.
            this.SetRowHeight(rowIndex, rowHeight);
            return rowHeight;
        }
        /// <summary>
        /// Sizes one column to its widest content. It considers visible rows in the given range,
        /// visible footer cells and visible header cells that cover this column alone. The result
        /// is clamped to the min/max limits and then applied. A row-text or auxiliary column is
        /// applied by spreading the change over several columns. allowDecrease false keeps a column
        /// from shrinking.
        /// </summary>
        internal void AutoWidthCol(int colIndex, bool checkRowParms, int rowIndex, int rowCount, bool allowDecrease)
        {
            this.CheckColIndex(colIndex);
            if (checkRowParms)
            {
                // The row range is validated only when checkRowParms is true; otherwise rowIndex
                // and rowCount are used as given.
                this.CheckRowIndexAndCount(rowIndex, rowCount, "rowCount");
            }
            bool isRightToLeft = this.RightToLeft == RightToLeft.Yes;
            int groupObjectColCount = this.GetGroupObjectColCount();
            int rowTextEndColOrder = this.GetRowTextEndColOrder();
            int lastVisibleFrozenColOrder = this.GetLastVisibleFrozenColOrder();
            iGColData colData = this.fColDatas[colIndex];
            int colOrder = this.GetColOrder(colIndex);
            iGColDisposition colDisposition = this.GetColDisposition(colOrder);
            // An auxiliary column is left alone entirely while automatic column resizing is on.
            if (colDisposition == iGColDisposition.Auxiliary && this.fAutoResizeCols)
            {
                return;
            }
            bool isFirstVisibleCol;
            int colX;
            // An auxiliary column has no position of its own, so it takes x 0 and is treated as
            // the first visible column.
            if (colDisposition == iGColDisposition.Auxiliary)
            {
                colX = 0;
                isFirstVisibleCol = true;
            }
            else
            {
                // ColToX returns the column's left edge and also reports whether it is the first
                // visible column, which decides the level-indent handling below.
                colX = this.ColToX(colOrder, false, out isFirstVisibleCol);
            }
            int cellsWidth = 0;
            int groupRowsWidth = 0;
            using (Graphics graphics = base.CreateGraphics())
            {
                if ((this.fAutoWidthColMode & iGAutoWidthColMode.Cells) != 0)
                {
                    int lastVisibleFrozenRowIndex = this.GetLastVisibleFrozenRowIndex();
                    int treeButtonAreaWidth = this.GetTreeButtonAreaWidth();
                    iGCellStyle colCellStyle = this.GetColDataInternal(colIndex).CellStyle;
                    // Rows are scanned from the last in the range up to rowIndex; those for which
                    // IsRowVisibleInternal is false, using the row's visibility and its
                    // parent-expanded state, are skipped.
                    for (int i = rowIndex + rowCount - 1; i >= rowIndex; i--)
                    {
                        iGCellData cellData = this.GetCellDataInternal(i, colIndex);
                        iGRowData rowData = this.GetRowDataInternal(i);
                        if (!this.IsRowVisibleInternal(rowData.Visible, rowData.VisibleParentExpanded))
                        {
                            continue;
                        }
                        bool isGroupRow = this.IsGroupRow(rowData);
                        // Group rows count only for auxiliary and row-text columns, and normal
                        // rows never count for an auxiliary column.
                        if (isGroupRow)
                        {
                            if (colDisposition != iGColDisposition.Auxiliary && colDisposition != iGColDisposition.RowText)
                            {
                                continue;
                            }
                        }
                        else if (colDisposition == iGColDisposition.Auxiliary)
                        {
                            continue;
                        }
                        int cellHeight;
                        // The height passed to the width measure is the part of the row the cell
                        // occupies. Example: a row 50 high with NormalCellHeight 20 gives a
                        // row-text cell 30 and an above-row-text cell 20.
                        if (colDisposition == iGColDisposition.RowText)
                        {
                            cellHeight = rowData.Height - rowData.NormalCellHeight;
                        }
                        else if (colDisposition == iGColDisposition.AboveRowText)
                        {
                            cellHeight = rowData.NormalCellHeight;
                        }
                        else
                        {
                            cellHeight = rowData.Height;
                        }
                        // The horizontal grid line is removed so content is measured against its
                        // own inner height.
                        cellHeight -= this.GetHGridLineWidth(i, lastVisibleFrozenRowIndex, isGroupRow, colDisposition == iGColDisposition.AboveRowText);
                        Font cellFont = this.GetUniCellFont(iGGridSection.Cells, i, colIndex, cellData.Style, rowData.CellStyle, colCellStyle, iGControlState.Normal, false, false, false, false);
                        int cellWidth = this.GetUniCellContentsWidth(iGGridSection.Cells, graphics, cellFont, cellHeight, int.MinValue, cellData.Value, cellData.AuxValue, cellData.ImageIndex, i, colIndex, cellData.Style, rowData.CellStyle, colCellStyle, true);
                        bool isTreeCol;
                        if (this.IsTreeColSpecified())
                        {
                            isTreeCol = this.IsTreeCol(colIndex);
                        }
                        else
                        {
                            isTreeCol = isFirstVisibleCol;
                        }
                        // A tree column or a group row whose TreeButton value has its lowest bit
                        // set needs extra width for the tree button area.
                        if ((isTreeCol || isGroupRow) && ((int)rowData.TreeButton & 1) > 0)
                        {
                            cellWidth += treeButtonAreaWidth;
                        }
                        // Passing 0 as the column width and subtracting the result maps the
                        // content width back through the same adjustment row sizing uses, with the
                        // first-cell flag, level and group object column count. Group rows always
                        // take the first-cell form.
                        cellWidth -= this.GetCellWidthFromColWidth(isFirstVisibleCol || isGroupRow, colIndex, 0, i, rowData.Level, groupObjectColCount);
                        // Group rows feed a separate maximum, because their width is later spread
                        // across all data columns rather than set on this column.
                        if (isGroupRow)
                        {
                            if (cellWidth > groupRowsWidth)
                            {
                                groupRowsWidth = cellWidth;
                            }
                        }
                        else if (cellWidth > cellsWidth)
                        {
                            cellsWidth = cellWidth;
                        }
                    }
                    if (this.fFooterVisible)
                    {
                        for (int j = 0; j < this.fFooterRowCount; j++)
                        {
                            iGFooterCellData footerCellData = this.GetFooterCellDataInternal(j, colIndex);
                            iGFooterRowData footerRowData = this.fFooterRows[j];
                            if (footerRowData.Visible)
                            {
                                int footerSpanOffset = j * this.fColCount;
                                int footerCellIndex = this.fFooterSpanMap[footerSpanOffset + colIndex];
                                // A footer cell is measured only when its span starts at this
                                // column in display order.
                                if (colOrder == 0 || footerCellIndex != this.fFooterSpanMap[footerSpanOffset + this.fColIdxFromOrd[colOrder - 1]])
                                {
                                    // It must also end at this column, so footer cells spanning
                                    // several columns never widen a single column.
                                    if (colOrder == this.fColCount - 1 || footerCellIndex != this.fFooterSpanMap[footerSpanOffset + this.fColIdxFromOrd[colOrder + 1]])
                                    {
                                        int footerCellHeight = footerRowData.Height;
                                        // The first footer row loses the width of the footer
                                        // separating line, while later rows lose the horizontal
                                        // grid line width.
                                        if (j == 0)
                                        {
                                            footerCellHeight -= this.fFooterSeparatingLine.Width;
                                        }
                                        else
                                        {
                                            footerCellHeight -= this.fHGridLinesStyle.Width;
                                        }
                                        Font footerFont = this.GetUniCellFont(iGGridSection.Footer, j, colIndex, footerCellData.Style, null, colCellStyle, iGControlState.Normal, false, false, false, false);
                                        int footerCellWidth = this.GetUniCellContentsWidth(iGGridSection.Footer, graphics, footerFont, footerCellHeight, int.MinValue, footerCellData.Value, footerCellData.AuxValue, footerCellData.ImageIndex, j, colIndex, footerCellData.Style, null, colCellStyle, true);
                                        if (footerCellWidth > cellsWidth)
                                        {
                                            cellsWidth = footerCellWidth;
                                        }
                                    }
                                }
                            }
                        }
                    }
                    int rowTextEndVisibleColOrder = this.GetRowTextEndVisibleColOrder();
                    // The vertical grid line is added back to each maximum; the true argument
                    // selects the group-row form of the line.
                    groupRowsWidth += this.GetVGridLineWidth(colOrder, lastVisibleFrozenColOrder, colDisposition, true, rowTextEndVisibleColOrder);
                    cellsWidth += this.GetVGridLineWidth(colOrder, lastVisibleFrozenColOrder, colDisposition, false, rowTextEndVisibleColOrder);
                }
                if ((this.fAutoWidthColMode & iGAutoWidthColMode.Header) != 0)
                {
                    // Header content widens only normal and above-row-text columns.
                    if (colDisposition == iGColDisposition.Normal || colDisposition == iGColDisposition.AboveRowText)
                    {
                        if (this.fHeaderVisible)
                        {
                            int headerWidth = 0;
                            int prevColHdrIndex = -1;
                            IiGControlPaint controlPaint;
                            if (this.fCustomControlPaint != null && (this.fCustomControlPaint.SupportedFunctions & iGControlPaintFunctions.Header) == iGControlPaintFunctions.Header)
                            {
                                controlPaint = this.fCustomControlPaint;
                            }
                            else
                            {
                                controlPaint = this.fHeaderControlPaintStyle.ControlPaint;
                            }
                            iGIndent headerIndent = controlPaint.GetHeaderIndent(false);
                            int sortedNotGroupedColCount = this.GetSortedNotGroupedColCount();
                            // Header rows are scanned top down. A visible row whose header index
                            // matches the previous visible one stops the scan, because that header
                            // was already reached in the row above.
                            for (int k = 0; k < this.fHeaderRowCount; k++)
                            {
                                if (this.fHeaderRows[k].Visible)
                                {
                                    int headerSpanOffset = k * this.fColCount;
                                    int colHdrIndex = this.fHeaderSpanMap[headerSpanOffset + colIndex];
                                    if (colHdrIndex == prevColHdrIndex)
                                    {
                                        break;
                                    }
                                    prevColHdrIndex = colHdrIndex;
                                    // As with the footer, only a header cell that starts and ends
                                    // at this column in display order is measured.
                                    if (colOrder == 0 || colHdrIndex != this.fHeaderSpanMap[headerSpanOffset + this.fColIdxFromOrd[colOrder - 1]])
                                    {
                                        if (colOrder == this.fColCount - 1 || colHdrIndex != this.fHeaderSpanMap[headerSpanOffset + this.fColIdxFromOrd[colOrder + 1]])
                                        {
                                            iGColHdrData colHdrData = this.fColHdrs[colHdrIndex];
                                            // The available header height is the row height minus
                                            // its grid lines, and minus the top and bottom header
                                            // indents when the system painter draws the header.
                                            int colHdrHeight = this.fHeaderRows[k].Height - this.GetHeaderHGridLinesWidth(k);
                                            if (this.fHeaderDrawSystem)
                                            {
                                                colHdrHeight -= headerIndent.fTop + headerIndent.fBottom;
                                            }
                                            Font colHdrFont = this.GetUniCellFont(iGGridSection.Header, k, colIndex, colHdrData.Style, null, this.fColDatas[colIndex].ColHdrStyle, iGControlState.Normal, false, false, false, false);
                                            int colHdrWidth = this.GetUniCellContentsWidth(iGGridSection.Header, graphics, colHdrFont, colHdrHeight, int.MinValue, colHdrData.Value, null, colHdrData.ImageIndex, k, colIndex, colHdrData.Style, null, this.fColDatas[colIndex].ColHdrStyle, true);
                                            // On the first visible column, each group object
                                            // column's level indent is taken off, since that space
                                            // belongs to the grouping area.
                                            if (isFirstVisibleCol)
                                            {
                                                colHdrWidth -= this.fLevelIndent * groupObjectColCount;
                                            }
                                            int sortIndex = this.GetColHdrSortIndexForDrawing(k, colIndex, false, sortedNotGroupedColCount);
                                            // The sort indicator area is added on top of the
                                            // content width so the sort mark does not cover the
                                            // text.
                                            colHdrWidth += this.GetSortAreaWidth(graphics, sortIndex, controlPaint, colHdrFont, colHdrData.Style, this.fColDatas[colIndex].ColHdrStyle, false, false);
                                            if (colHdrWidth > headerWidth)
                                            {
                                                headerWidth = colHdrWidth;
                                            }
                                        }
                                    }
                                }
                            }
                            // Grid line and header indent widths are added only when some header
                            // cell was measured.
                            if (headerWidth > 0)
                            {
                                headerWidth += this.GetHeaderVGridLinesWidth(colOrder, this.IsGridLineVisible(this.fFrozenColsSeparatingLineStyle, iGOrientation.Vertical, false), lastVisibleFrozenColOrder);
                                if (this.fHeaderDrawSystem)
                                {
                                    headerWidth += headerIndent.fLeft + headerIndent.fRight;
                                }
                                if (headerWidth > cellsWidth)
                                {
                                    cellsWidth = headerWidth;
                                }
                            }
                        }
                    }
                }
            }
            // Finds the first run of non-extra columns in order. Leading extra columns are
            // skipped, data columns are counted, and the first extra column after them ends the
            // run. Example: orders 0 and 1 extra, 2 to 5 data and 6 extra give firstDataColOrder 2
            // and dataColCount 4. With only extra columns it stays -1.
            int firstDataColOrder = -1;
            int dataColCount = 0;
            for (int n = 0; n < this.fColCount; n++)
            {
                if (this.IsExtraCol(n))
                {
                    if (firstDataColOrder == -1)
                    {
                        continue;
                    }
                    break;
                }
                if (firstDataColOrder == -1)
                {
                    firstDataColOrder = n;
                }
                dataColCount++;
            }
            if (colDisposition != iGColDisposition.Auxiliary)
            {
                int currentWidth;
                // A row-text column has no single width of its own, so its current width is the
                // sum of the column widths above the row text.
                if (colDisposition == iGColDisposition.RowText)
                {
                    currentWidth = this.GetSumOfColWidthsAboveRowText();
                }
                else
                {
                    currentWidth = colData.Width;
                }
                int minWidth;
                int maxWidth;
                // GetColsMinMaxWidth returns the limits for the column's current left and right
                // edges; note that the maximum comes out before the minimum in its parameter list.
                this.GetColsMinMaxWidth(colOrder, 1, colX, colX + currentWidth, false, out maxWidth, out minWidth);
                // The maximum is tested first, so a content width above it is cut down and the
                // minimum check is skipped.
                if (cellsWidth > maxWidth)
                {
                    cellsWidth = maxWidth;
                }
                else if (cellsWidth < minWidth)
                {
                    cellsWidth = minWidth;
                }
            }
            if (colDisposition == iGColDisposition.Auxiliary || colDisposition == iGColDisposition.RowText)
            {
                // The group-row width is limited to the range of the data columns, inside the
                // visible column area without its grouping level width.
                int visibleColsWidth = this.fVisibleColsWidthPlusGroupObjectLevelArea - this.GetGroupLevelsExtraWidth();
                int cellsAreaLeft = this.GetCellsAreaLeft_NoRightToLeft();
                if (isRightToLeft)
                {
                    // In right-to-left layout the left edge is mirrored. Example: a control 500
                    // wide, a cells area left of 20 and 300 pixels of visible columns give 500 -
                    // 20 - 300 = 180.
                    cellsAreaLeft = this.Width - cellsAreaLeft - visibleColsWidth;
                }
                if (firstDataColOrder != -1)
                {
                    int minGroupWidth;
                    int maxGroupWidth;
                    this.GetColsMinMaxWidth(firstDataColOrder, dataColCount, cellsAreaLeft, cellsAreaLeft + visibleColsWidth, false, out maxGroupWidth, out minGroupWidth);
                    if (groupRowsWidth > maxGroupWidth)
                    {
                        groupRowsWidth = maxGroupWidth;
                    }
                    else if (groupRowsWidth < minGroupWidth)
                    {
                        groupRowsWidth = minGroupWidth;
                    }
                }
            }
            bool widthChanged = false;
            int oldWidth;
            if (colDisposition == iGColDisposition.RowText || colDisposition == iGColDisposition.Auxiliary)
            {
                int[] colWidths;
                int sizableColCount;
                if (colDisposition == iGColDisposition.RowText)
                {
                    // For a row-text column, the difference between the measured width and the
                    // current row-text width is spread over the sizable row-text columns by
                    // SetColsWidths; a nonzero return counts as a change.
                    oldWidth = this.GetDataForSetColsWidths(this.fRowTextStartColNear, rowTextEndColOrder - this.fRowTextStartColNear + 1, out sizableColCount, out colWidths);
                    // Without allowDecrease the row-text width only grows.
                    if (allowDecrease || cellsWidth >= oldWidth)
                    {
                        if (sizableColCount >= 1 && this.SetColsWidths(this.fRowTextStartColNear, colWidths, sizableColCount, cellsWidth - oldWidth) != 0)
                        {
                            widthChanged = true;
                            if (this.fAutoResizeCols)
                            {
                                // With automatic resizing on, the columns from the first data
                                // column through the row-text end are resized again after the
                                // change.
                                this.DoAutoResizeCols(firstDataColOrder, rowTextEndColOrder - firstDataColOrder + 1, false, false, false);
                            }
                        }
                    }
                }
                // Group-row widths are spread over the data columns and row-text columns only
                // while automatic resizing is off; this also runs for a row-text column after the
                // step above.
                if (!this.fAutoResizeCols)
                {
                    int sizableRowTextColCount;
                    oldWidth = this.GetDataForSetColsWidths(firstDataColOrder, dataColCount, this.fRowTextStartColNear, rowTextEndColOrder - this.fRowTextStartColNear + 1, out sizableColCount, out sizableRowTextColCount, out colWidths);
                    if ((allowDecrease || groupRowsWidth >= oldWidth) && (sizableColCount >= 1 && this.SetColsWidths(firstDataColOrder, colWidths, this.fRowTextStartColNear, rowTextEndColOrder - this.fRowTextStartColNear + 1, sizableColCount, sizableRowTextColCount, groupRowsWidth - oldWidth) != 0))
                    {
                        widthChanged = true;
                    }
                }
            }
            else
            {
                oldWidth = colData.Width;
                // A normal column that would shrink without allowDecrease returns here, before the
                // refresh below.
                if (!allowDecrease && cellsWidth < oldWidth)
                {
                    return;
                }
                if (this.SetColWidthInternal(colIndex, cellsWidth))
                {
                    widthChanged = true;
                    if (this.fAutoResizeCols)
                    {
                        // After the change, automatic resizing covers the columns from order 0
                        // through this column.
                        this.DoAutoResizeCols(0, colOrder + 1, false, false, false);
                    }
                }
            }
            // On any change, the old widths are discarded, header and footer heights are re-run
            // for the column-resize event, and the grid and scroll bars are refreshed.
            if (widthChanged)
            {
                this.NullOldColWidths();
                this.AutoHeightHeaderOnEvent(iGAutoHeightEvents.OnResizeCol, false);
                this.AutoHeightFooterOnEvent(iGAutoHeightEvents.OnResizeCol, false);
                this.RefreshGridAndScrollBarsIfRedraw();
            }
        }
        /// <summary>
        /// Sizes every sizable, non-auxiliary column in drawing order inside one
        /// BeginUpdate/EndUpdate pair. Row-text columns are sized without allowing them to shrink,
        /// while other columns may shrink.
        /// </summary>
        internal void AutoWidthCols(bool checkRowParms, int rowIndex, int rowCount)
        {
            this.BeginUpdate();
            try
            {
                for (int i = 0; i < this.fColCount; i++)
                {
                    int colOrder = this.DrawColOrderToColOrder(i);
                    int colIndex = this.fColIdxFromOrd[colOrder];
                    iGColData colData = this.fColDatas[colIndex];
                    iGColDisposition colDisposition = this.GetColDisposition(colOrder);
                    if (colDisposition != iGColDisposition.Auxiliary && colData.AllowSizing)
                    {
                        if (colDisposition == iGColDisposition.RowText)
                        {
                            this.AutoWidthCol(colIndex, checkRowParms, rowIndex, rowCount, false);
                        }
                        else
                        {
                            this.AutoWidthCol(colIndex, checkRowParms, rowIndex, rowCount, true);
                        }
                    }
                }
            }
            finally
            {
                this.EndUpdate();
            }
        }
        /// <summary>
        /// Raises CustomDrawCellGetWidth only when a handler is attached; a subclass can override
        /// it to supply widths without subscribing.
        /// </summary>
        protected virtual void OnCustomDrawCellGetWidth(iGCustomDrawCellGetWidthEventArgs e)
        {
            if (this.CustomDrawCellGetWidth != null)
            {
                this.CustomDrawCellGetWidth(this, e);
            }
        }
        /// <summary>
        /// GetUniCellContentsHeight calls this for custom-drawn body cells and takes the Height the
        /// handlers leave in the event args.
        /// </summary>
        protected virtual void OnCustomDrawCellGetHeight(iGCustomDrawCellGetHeightEventArgs e)
        {
            if (this.CustomDrawCellGetHeight != null)
            {
                this.CustomDrawCellGetHeight(this, e);
            }
        }
        /// <summary>
        /// Raises CustomDrawColHdrGetWidth only when a handler is attached; a subclass can override
        /// it to supply header widths.
        /// </summary>
        protected virtual void OnCustomDrawColHdrGetWidth(iGCustomDrawColHdrGetWidthEventArgs e)
        {
            if (this.CustomDrawColHdrGetWidth != null)
            {
                this.CustomDrawColHdrGetWidth(this, e);
            }
        }
        /// <summary>
        /// GetUniCellContentsHeight calls this for custom-drawn header cells, passing -1 for the
        /// column index when the row index is -1.
        /// </summary>
        protected virtual void OnCustomDrawColHdrGetHeight(iGCustomDrawColHdrGetHeightEventArgs e)
        {
            if (this.CustomDrawColHdrGetHeight != null)
            {
                this.CustomDrawColHdrGetHeight(this, e);
            }
        }
        /// <summary>
        /// The WinForms designer finds ShouldSerialize methods by property name; a false return
        /// keeps the property out of generated code. Here iGSerializeManager decides for the whole
        /// frozen-area object.
        /// </summary>
        private bool ShouldSerializeFrozenArea()
        {
            return iGSerializeManager.ShouldSerialize(this.FrozenArea);
        }
        /// <summary>
        /// The colour checks return true only when the current value differs from its default, so
        /// unchanged colours are not written by the designer.
        /// </summary>
        private bool ShouldSerializeBorderColor()
        {
            return this.fBorderColor != iGrid.cDefaultBorderColor;
        }
        private bool ShouldSerializeForeColorDisabled()
        {
            return this.fForeColorDisabled != iGrid.cDefaultForeColorDisabled;
        }
        private bool ShouldSerializeBackColorEvenRows()
        {
            return this.fBackColorEvenRows != iGrid.cDefaultBackColorEvenRows;
        }
        private bool ShouldSerializeBackColorOddRows()
        {
            return this.fBackColorOddRows != iGrid.cDefaultBackColorOddRows;
        }
        /// <summary>
        /// Columns are serialized only when the column collection exists and holds at least one
        /// column.
        /// </summary>
        private bool ShouldSerializeCols()
        {
            return this.fColCollection != null && this.fColCollection.Count > 0;
        }
        private bool ShouldSerializeBackColor()
        {
            return this.BackColor != iGrid.cDefaultBackColor;
        }
        private bool ShouldSerializeForeColor()
        {
            return this.ForeColor != iGrid.cDefaultForeColor;
        }
        /// <summary>
        /// Rows follow the same rule as columns: a collection must exist and be non-empty.
        /// </summary>
        private bool ShouldSerializeRows()
        {
            return this.fRowCollection != null && this.fRowCollection.Count > 0;
        }
        /// <summary>
        /// The default-row check reads the fDefaultRow field, while the default-column and scroll
        /// bar checks go through their properties.
        /// </summary>
        private bool ShouldSerializeDefaultRow()
        {
            return iGSerializeManager.ShouldSerialize(this.fDefaultRow);
        }
        private bool ShouldSerializeDefaultCol()
        {
            return iGSerializeManager.ShouldSerialize(this.DefaultCol);
        }
        private bool ShouldSerializeHScrollBar()
        {
            return iGSerializeManager.ShouldSerialize(this.HScrollBar);
        }
        private bool ShouldSerializeVScrollBar()
        {
            return iGSerializeManager.ShouldSerialize(this.VScrollBar);
        }
        private bool ShouldSerializeScrollBarSettings()
        {
            return iGSerializeManager.ShouldSerialize(this.ScrollBarSettings);
        }
        /// <summary>
        /// The cell control back colour is compared with the paint style's default back colour
        /// rather than with a grid constant.
        /// </summary>
        private bool ShouldSerializeCellCtrlBackColor()
        {
            return this.CellCtrlBackColor != iGControlPaintStyle.cDefaultBackColor;
        }
    }
}
