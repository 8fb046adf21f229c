/*
 * Runs the page-level side of printing. It answers the PrintDocument's BeginPrint, PrintPage and
 * EndPrint events, counts pages by running the same PrintPage routine with a null Graphics, and
 * places page and document bands around the grid that DrawGrid lays out. InitializeGrid must run
 * first, since it sets fGrid and the screen DPI that PrintPage uses to scale grid units onto the
 * page. BeginPrint counts pages when a band needs the total and then resets the paging state,
 * because counting uses that state up.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using EvteRio.Windows.iGridLib;

namespace EvteRio.Windows.iGridLib.Printing
{
    public partial class iGPrintManager
    {
        /// <summary>
        /// DrawGridRow's classification of a cell: an ordinary cell, the part that renders a merged
        /// bitmap, or a part that copies its slice from that bitmap.
        /// </summary>
        internal enum iGCellKindAsMerged
        {
            Normal,
            MergedRoot,
            MergedNonRoot
        }

        #region Private

        #region Fields

        /// <summary>
        /// The DPI at which PrintPage treats grid sizes as unscaled. A different screen DPI adds a
        /// scale transform.
        /// </summary>
        private const float cStandardDisplayDPI = 96f;

        /// <summary>
        /// -1 until a count has run. It is passed to band text and to the custom-draw events.
        /// </summary>
        private int fPageCount = -1;
        /// <summary>
        /// Zero-based index of the page being printed or measured, increased after each page.
        /// </summary>
        private int fPageNumber;
        private float fDisplayVerticalResolution;
        private float fDisplayHorizontalResolution;
        /// <summary>
        /// Margin bounds of the current page, which are also the axis used for right-to-left
        /// mirroring.
        /// </summary>
        private Rectangle fPageBounds;
        /// <summary>
        /// Created in BeginPrint only when tree lines are visible, and disposed in EndPrint.
        /// </summary>
        private Pen fTreeLinesPen;
        /// <summary>
        /// Grid index of the next row to consider; every index below it has been used up.
        /// </summary>
        private int fPrintedRowCount;
        private List<iGTreeBranchState> fTreeBranchData;

        #endregion Fields

        #region Methods

        /// <summary>
        /// A counting pass is a full measuring run, so it is made only when some band uses a page
        /// count tag.
        /// </summary>
        private void CalcPageCountIfNeeded()
        {
            if (fDocumentHeader.HasPageCountTag ||
                fDocumentFooter.HasPageCountTag ||
                fPageHeader.HasPageCountTag ||
                fPageFooter.HasPageCountTag)
            {
                CalcPageCountInternal();
            }
        }

        /// <summary>
        /// Resets the paging state and runs PrintPage with a null Graphics until it reports no more
        /// pages. This leaves the state advanced, so callers reset it before printing.
        /// </summary>
        private int CalcPageCountInternal()
        {
            ResetPrinting();

            // Page bounds come from the default page settings, since no PrintPageEventArgs exists
            // while counting.
            fPageBounds = new Rectangle(Document.DefaultPageSettings.Margins.Left, Document.DefaultPageSettings.Margins.Top, Document.DefaultPageSettings.Bounds.Width - Document.DefaultPageSettings.Margins.Left - Document.DefaultPageSettings.Margins.Right, Document.DefaultPageSettings.Bounds.Height - Document.DefaultPageSettings.Margins.Top - Document.DefaultPageSettings.Margins.Bottom);

            // Counting starts at 1 and each true from PrintPage adds a page. Example: true, true,
            // false gives 3.
            fPageCount = 1;
            while (PrintPage(null, fPageBounds))
            {
                fPageNumber++;
                fPageCount++;
            }

            return fPageCount;
        }

        /// <summary>
        /// Puts paging back at row 0 and the first column page, and rebuilds the column split and
        /// level data on the next page.
        /// </summary>
        private void ResetPrinting()
        {
            fPageNumber = 0;
            ResetColCountPerPageArray();
            ResetLevelAreaArrays();
            fIsEven = false;
            fPrintedRowCount = 0;

            // Raises FilterRow from the bottom up until the last printable row is found.
            fLastVisibleRowInGridIndex = -1;
            for (int i = fGrid.Rows.Count - 1; i >= 0; i--)
            {
                if (IsRowVisible(i))
                {
                    fLastVisibleRowInGridIndex = i;
                    break;
                }
            }
        }

        private void fDocument_BeginPrint(object sender, PrintEventArgs e)
        {
            if (!IsGridInitialized())
            {
                throw new Exception("The grid to be printed is not specified.");
            }

            // Counting runs before the reset because it moves through the same state.
            CalcPageCountIfNeeded();

            ResetPrinting();

            if (fGrid.TreeLines.Visible)
            {
                // TreeLineColor, when set, replaces the grid's tree line colour. The pen is always
                // one unit wide.
                fTreeLinesPen = new Pen(TreeLineColor.IsEmpty ? fGrid.TreeLines.Color : TreeLineColor, 1f);
                fTreeLinesPen.DashStyle = fGrid.TreeLines.DashStyle;
            }
        }

        private void fDocument_EndPrint(object sender, PrintEventArgs e)
        {
            if (fTreeLinesPen != null)
            {
                fTreeLinesPen.Dispose();
                fTreeLinesPen = null;
            }
        }

        private void fDocument_PrintPage(object sender, PrintPageEventArgs e)
        {
            // Uses the event's margin bounds, which can differ from the default settings used when
            // counting.
            fPageBounds = e.MarginBounds;

            // For a page range, pages before FromPage are measured without drawing. Example: with
            // FromPage 3, indexes 0 and 1 are measured and index 2 is drawn on this call.
            if (e.PageSettings.PrinterSettings.PrintRange == PrintRange.SomePages)
            {
                while (e.PageSettings.PrinterSettings.FromPage - 1 > fPageNumber)
                {
                    e.HasMorePages = PrintPage(null, fPageBounds);

                    fPageNumber++;

                    // The grid ended before FromPage, so nothing more is drawn.
                    if (!e.HasMorePages)
                    {
                        return;
                    }
                }
            }

            e.HasMorePages = PrintPage(e.Graphics, fPageBounds);
            fPageNumber++;

            // Stops once the page just drawn reaches ToPage. Example: with ToPage 3, after index 2
            // fPageNumber is 3 and printing ends.
            if (e.PageSettings.PrinterSettings.PrintRange == PrintRange.SomePages && e.PageSettings.PrinterSettings.ToPage - 1 < fPageNumber)
            {
                e.HasMorePages = false;
            }
        }

        /// <summary>
        /// Returns if requires more pages.
        /// </summary>
        private bool PrintPage(Graphics g, Rectangle pageBounds)
        {
            // Lays out one page and returns true when another is needed. The page header and page
            // footer are taken from the top and bottom first, so the grid gets only the space
            // between them.
            if (pageBounds.Width <= 0 || pageBounds.Height <= 0)
            {
                return false;
            }

            Rectangle pageContentBounds = pageBounds;

            pageContentBounds = DrawPageHeader(g, pageContentBounds);
            // The document header goes only on pages that start at the first row. On later such
            // pages it is measured but not drawn, so those pages keep the same room for rows.
            if (WillVeryFirstRowBePrinted())
            {
                // if fPageNumber is zero, we are printing for real, so we print for real,
                // otherwise, we just measure.
                if (fPageNumber == 0)
                {
                    pageContentBounds = DrawDocumentHeader(g, pageContentBounds);
                }
                else
                {
                    pageContentBounds = DrawDocumentHeader(null, pageContentBounds);
                }
            }
            pageContentBounds = DrawPageFooter(g, pageContentBounds);

            Rectangle pageContentMeasuringBounds = pageContentBounds;

            float logicalHScaleFactor = 1;
            float logicalVScaleFactor = 1;
            bool isTransformNeeded = false;

            // Grid sizes are in screen pixels, so the page is measured in screen-DPI units and
            // later shrunk. Example: at 120 DPI the factor is 0.8 and a width of 650 measures as
            // 812. The 0.01 pushes near-integers up before truncation.
            if (fDisplayHorizontalResolution != cStandardDisplayDPI || fDisplayVerticalResolution != cStandardDisplayDPI)
            {
                logicalHScaleFactor = cStandardDisplayDPI / fDisplayHorizontalResolution;
                logicalVScaleFactor = cStandardDisplayDPI / fDisplayVerticalResolution;
                isTransformNeeded = true;
                pageContentMeasuringBounds = new Rectangle((int)(pageContentBounds.X / logicalHScaleFactor + 0.01f),
                                        (int)(pageContentBounds.Y / logicalVScaleFactor + 0.01f),
                                        (int)(pageContentBounds.Width / logicalHScaleFactor + 0.01f),
                                        (int)(pageContentBounds.Height / logicalVScaleFactor + 0.01f));
            }

            // ScaleGrid shrinks both axes by the same width ratio to keep proportions. Example:
            // content 1300 wide and a measuring width of 650 halve both factors.
            if (fFitColsOnPage == iGFitColsOnPage.ScaleGrid)
            {
                int contentWidth = GetVisibleColsWidth() + fGrid.GroupObject.Count * fGrid.LevelIndent + GetRowHeaderAreaVisibleWidth();
                if (contentWidth > pageContentMeasuringBounds.Width)
                {
                    logicalHScaleFactor *= (float)pageContentMeasuringBounds.Width / contentWidth;
                    logicalVScaleFactor *= (float)pageContentMeasuringBounds.Width / contentWidth;
                    isTransformNeeded = true;
                    pageContentMeasuringBounds = new Rectangle((int)(pageContentBounds.X / logicalHScaleFactor + 0.01f),
                                                               (int)(pageContentBounds.Y / logicalVScaleFactor + 0.01f),
                                                               (int)(pageContentBounds.Width / logicalHScaleFactor + 0.01f),
                                                               (int)(pageContentBounds.Height / logicalVScaleFactor + 0.01f));
                }
            }

            if (isTransformNeeded && g != null)
            {
                g.ScaleTransform(logicalHScaleFactor, logicalVScaleFactor);
            }

            Rectangle pageContentLeftBounds;
            // The document footer's height is passed so that the last row keeps room for it.
            bool morePages = DrawGrid(g, pageContentMeasuringBounds, GetDocumentFooterHeight(), out pageContentLeftBounds);

            pageContentBounds = pageContentLeftBounds;

            // Converts the remaining area back to page units for the document footer, and removes
            // the scale transform.
            if (isTransformNeeded)
            {
                pageContentBounds = new Rectangle((int)(pageContentBounds.X * logicalHScaleFactor + 0.01f),
                                                  (int)(pageContentBounds.Y * logicalVScaleFactor + 0.01f),
                                                  (int)(pageContentBounds.Width * logicalHScaleFactor + 0.01f),
                                                  (int)(pageContentBounds.Height * logicalVScaleFactor + 0.01f));
                if (g != null)
                {
                    g.ResetTransform();
                }
            }

            // The document footer follows only on the final page, in the area left under the rows.
            if (!morePages)
            {
                DrawDocumentFooter(g, pageContentBounds);
            }

            return morePages;
        }

        /// <summary>
        /// Turns a font in physical units into a pixel font at the screen's vertical DPI. Example:
        /// 9 points at 96 DPI gives 12 pixels. Fonts in other units are returned unchanged.
        /// </summary>
        private Font AdjustFontForPrinting(Font font)
        {
            if (font == null)
            {
                throw new ArgumentNullException("font");
            }
            
            GraphicsUnit unit = font.Unit;
            switch (unit)
            {
                case GraphicsUnit.Point:
                case GraphicsUnit.Inch:
                case GraphicsUnit.Document:
                case GraphicsUnit.Millimeter:
                    return new Font(font.Name, font.SizeInPoints * fDisplayVerticalResolution / 72, font.Style, GraphicsUnit.Pixel, font.GdiCharSet, font.GdiVerticalFont);
                default:
                    return font;
            }
        }

        /// <summary>
        /// Sets the allowed range to 1 to pageCount. From and To are reset to the full range when
        /// they are unset (0) or when the range limits changed. Example: a previous maximum of 5
        /// and 7 pages now gives 1 to 7.
        /// </summary>
        internal static void SetupPrintRanges(PrintDocument document, int pageCount)
        {
            int newMinazAndMaximumPage = pageCount;
            bool mustSetup = false;
            mustSetup |= document.PrinterSettings.MinimumPage != 1;
            mustSetup |= document.PrinterSettings.MaximumPage != newMinazAndMaximumPage;

            document.PrinterSettings.MinimumPage = 1;
            document.PrinterSettings.MaximumPage = newMinazAndMaximumPage;

            if (document.PrinterSettings.FromPage == 0 || document.PrinterSettings.ToPage == 0 || mustSetup)
            {
                document.PrinterSettings.FromPage = 1;
                document.PrinterSettings.ToPage = document.PrinterSettings.MaximumPage;
            }
        }

        internal static DialogResult PageSetup(PrintDocument document)
        {
            if (document == null)
            {
                throw new ArgumentNullException("document");
            }

            PageSetupDialog dialog = new PageSetupDialog();

            dialog.EnableMetric = true;

            dialog.Document = document;
            return dialog.ShowDialog();
        }

        #endregion Methods

        #endregion Private

        #region Printable Area

        [DllImport("Gdi32.dll")]
        private static extern int GetDeviceCaps(IntPtr hdc, int nIndex);

        /// <summary>
        /// True when the margin rectangle lies inside the printer's printable area.
        /// </summary>
        internal static bool GetIsDocInPrintableArea(PrintDocument document)
        {
            if (document == null)
            {
                throw new ArgumentNullException("document");
            }

            Rectangle docBounds = new Rectangle(document.DefaultPageSettings.Margins.Left,
                                    document.DefaultPageSettings.Margins.Top,
                                    document.DefaultPageSettings.Bounds.Width - document.DefaultPageSettings.Margins.Right - document.DefaultPageSettings.Margins.Left,
                                    document.DefaultPageSettings.Bounds.Height - document.DefaultPageSettings.Margins.Bottom - document.DefaultPageSettings.Margins.Top);

            return GetPrintableArea(document).Contains(docBounds);
        }

        /// <summary>
        /// GetDeviceCaps indexes for the physical page offsets and logical pixels per inch.
        /// </summary>
        private const int PHYSICALOFFSETX = 112;
        private const int PHYSICALOFFSETY = 113;
        private const int LOGPIXELSX = 88;
        private const int LOGPIXELSY = 90;
        

        internal static Rectangle GetPrintableArea(PrintDocument document)
        {
            if (document == null)
            {
                throw new ArgumentNullException("document");
            }

            using (Graphics measurementGraphics = document.PrinterSettings.CreateMeasurementGraphics())
            {
                // The printable size comes from the measurement graphics' clip bounds; X and Y are
                // replaced below.
                Rectangle printableArea = Rectangle.Round(measurementGraphics.VisibleClipBounds);
                IntPtr hdc = measurementGraphics.GetHdc();
                try
                {
                    // Offsets come back in device pixels; multiplying by 100 and dividing by
                    // pixels per inch gives hundredths of an inch. Example: 50 at 600 gives 8.
                    printableArea.X = (int)Math.Round((double)GetDeviceCaps(hdc, PHYSICALOFFSETX) * 100.0 / (double)GetDeviceCaps(hdc, LOGPIXELSX));
                    printableArea.Y = (int)Math.Round((double)GetDeviceCaps(hdc, PHYSICALOFFSETY) * 100.0 / (double)GetDeviceCaps(hdc, LOGPIXELSY));
                }
                finally
                {
                    // The device context is released before the using block disposes the Graphics.
                    measurementGraphics.ReleaseHdc(hdc);
                }

                return printableArea;
            }
        }

        #endregion Printable Area

        #region Page Bands

        /// <summary>
        /// Draws the three sections in the same bounds, aligned left, centre and right, at the top
        /// or the bottom as alignToBottom says. Section text is built with a one-based page number
        /// and fPageCount, and it is always drawn in black.
        /// </summary>
        private void DrawPageBand(Graphics g, iGPageBand pageBand, Rectangle bounds, bool alignToBottom)
        {
            if (pageBand == null)
            {
                throw new ArgumentNullException("pageBand");
            }

            if (bounds.Width <= 0 || bounds.Height <= 0)
            {
                return;
            }

            string text;
            Font font;
            StringFormat sf = new StringFormat();
            if (alignToBottom)
            {
                sf.LineAlignment = StringAlignment.Far;
            }
            else
            {
                sf.LineAlignment = StringAlignment.Near;
            }
            sf.FormatFlags = StringFormatFlags.NoClip;

            // Left
            text = pageBand.LeftSection.GetTextToPrint(fPageNumber + 1, fPageCount);
            font = GetPageBandSectionFont(pageBand.LeftSection);
            sf.Alignment = StringAlignment.Near;
            if (text != null && text.Length > 0 && bounds.Width > 0 && bounds.Height > 0)
            {
                g.DrawString(text, font, Brushes.Black, bounds, sf);
            }

            // Middle
            text = pageBand.MiddleSection.GetTextToPrint(fPageNumber + 1, fPageCount);
            font = GetPageBandSectionFont(pageBand.MiddleSection);
            sf.Alignment = StringAlignment.Center;
            if (text != null && text.Length > 0 && bounds.Width > 0 && bounds.Height > 0)
            {
                g.DrawString(text, font, Brushes.Black, bounds, sf);
            }

            // Right
            text = pageBand.RightSection.GetTextToPrint(fPageNumber + 1, fPageCount);
            font = GetPageBandSectionFont(pageBand.RightSection);
            sf.Alignment = StringAlignment.Far;
            if (text != null && text.Length > 0 && bounds.Width > 0 && bounds.Height > 0)
            {
                g.DrawString(text, font, Brushes.Black, bounds, sf);
            }
        }

        /// <summary>
        /// Height of the tallest section, or 0 when every section is empty, in which case the band
        /// is skipped.
        /// </summary>
        private int GetPageBandHeight(iGPageBand pageBand)
        {
            if (pageBand == null)
            {
                throw new ArgumentNullException("pageBand");
            }

            return Math.Max(Math.Max(Math.Max(0, GetPageBandSectionHeight(pageBand.LeftSection)), GetPageBandSectionHeight(pageBand.MiddleSection)), GetPageBandSectionHeight(pageBand.RightSection));
        }

        private int GetPageBandSectionHeight(iGPageBandSection section)
        {
            if (section == null)
            {
                throw new ArgumentNullException("section");
            }
            if (section.Text == null || section.Text.Length == 0)
            {
                return 0;
            }

            // Font height at 100 dpi, truncated, times the line count. Example: a height of 14.6
            // with 3 lines gives 42.
            return (int)GetPageBandSectionFont(section).GetHeight(100f) * GetNumberOfLinesInString(section.Text);
        }

        /// <summary>
        /// Counts '\n' plus one. Example: "a\nb\n" gives 3.
        /// </summary>
        private int GetNumberOfLinesInString(string s)
        {
            int index = 0;
            int lines = 1;
            char newline = '\n';
            while (true)
            {
                index = s.IndexOf(newline, index);
                if (index == -1)
                {
                    break;
                }
                lines++;
                index++;
            }

            return lines;
        }
        private static Font cDefaultHeaderFont = Control.DefaultFont;

        private Font GetPageBandSectionFont(iGPageBandSection section)
        {
            if (section == null)
            {
                throw new ArgumentNullException("section");
            }

            Font font = section.Font;
            if (font == null)
            {
                font = cDefaultHeaderFont;
            }

            return font;
        }

        /// <summary>
        /// Draws page header.
        /// </summary>
        /// <returns>Available bounds.</returns>
        private Rectangle DrawPageHeader(Graphics g, Rectangle pageBounds)
        {
            // Places the band at the top inside the indents. The bounds event may move or resize
            // it, and the draw event may replace the default drawing. Returns the area below the
            // band and its bottom indent. Example: Y 100, height 900, band 30, top indent 0 and
            // bottom indent 20 give Y 150 with height 850.
            if (pageBounds.Width <= 0 || pageBounds.Height <= 0)
            {
                return pageBounds;
            }

            iGIndent indent = fPageHeader.Indent;

            int bandHeight = GetPageBandHeight(fPageHeader);
            if (bandHeight <= 0)
            {
                return pageBounds;
            }

            Rectangle bounds = new Rectangle(pageBounds.X + indent.Left, pageBounds.Y + indent.Top, pageBounds.Width - indent.Left - indent.Right, bandHeight);

            iGCustomDrawPageBandGetBoundsEventArgs ea = new iGCustomDrawPageBandGetBoundsEventArgs(g, bounds, fPageNumber, fPageCount);
            OnCustomDrawPageHeaderGetBounds(ea);
            bounds = ea.Bounds;

            if (g != null && bounds.Width > 0 && bounds.Height > 0)
            {
                iGCustomDrawPageBandEventArgs e = new iGCustomDrawPageBandEventArgs(g, bounds, fPageNumber, fPageCount);
                OnCustomDrawPageHeader(e);
                if (e.DoDefault)
                {
                    DrawPageBand(g, fPageHeader, bounds, false);
                }
            }

            return new Rectangle(pageBounds.X, bounds.Bottom + indent.Bottom, pageBounds.Width, pageBounds.Height - bounds.Height - indent.Top - indent.Bottom);
        }

        /// <summary>
        /// Draws page footer.
        /// </summary>
        /// <returns>Available bounds.</returns>
        private Rectangle DrawPageFooter(Graphics g, Rectangle pageBounds)
        {
            if (pageBounds.Width <= 0 || pageBounds.Height <= 0)
            {
                return pageBounds;
            }

            iGIndent indent = fPageFooter.Indent;

            int bandHeight = GetPageBandHeight(fPageFooter);
            if (bandHeight <= 0)
            {
                return pageBounds;
            }

            // Places the band at the bottom, above its bottom indent. Returns the top part of the
            // area, reduced by the band and both indents.
            Rectangle bounds = new Rectangle(pageBounds.X + indent.Left, pageBounds.Bottom - bandHeight - indent.Bottom, pageBounds.Width - indent.Left - indent.Right, bandHeight);

            iGCustomDrawPageBandGetBoundsEventArgs ea = new iGCustomDrawPageBandGetBoundsEventArgs(g, bounds, fPageNumber, fPageCount);
            OnCustomDrawPageFooterGetBounds(ea);
            bounds = ea.Bounds;

            if (g != null && bounds.Width > 0 && bounds.Height > 0)
            {
                iGCustomDrawPageBandEventArgs e = new iGCustomDrawPageBandEventArgs(g, bounds, fPageNumber, fPageCount);
                OnCustomDrawPageFooter(e);
                if (e.DoDefault)
                {
                    DrawPageBand(g, fPageFooter, bounds, true);
                }
            }

            return new Rectangle(pageBounds.X, pageBounds.Y, pageBounds.Width, pageBounds.Height - bounds.Height - indent.Top - indent.Bottom);
        }

        /// <summary>
        /// Draws document header.
        /// </summary>
        /// <returns>Available bounds.</returns>
        private Rectangle DrawDocumentHeader(Graphics g, Rectangle pageBounds)
        {
            if (pageBounds.Width <= 0 || pageBounds.Height <= 0)
            {
                return pageBounds;
            }

            iGIndent indent = fDocumentHeader.Indent;

            int bandHeight = GetPageBandHeight(fDocumentHeader);
            if (bandHeight <= 0)
            {
                return pageBounds;
            }

            // Same layout as DrawPageHeader, applied to the document header band.
            Rectangle bounds = new Rectangle(pageBounds.X + indent.Left, pageBounds.Y + indent.Top, pageBounds.Width - indent.Left - indent.Right, bandHeight);

            iGCustomDrawPageBandGetBoundsEventArgs ea = new iGCustomDrawPageBandGetBoundsEventArgs(g, bounds, fPageNumber, fPageCount);
            OnCustomDrawDocumentHeaderGetBounds(ea);
            bounds = ea.Bounds;

            if (g != null && bounds.Width > 0 && bounds.Height > 0)
            {
                iGCustomDrawPageBandEventArgs e = new iGCustomDrawPageBandEventArgs(g, bounds, fPageNumber, fPageCount);
                OnCustomDrawDocumentHeader(e);
                if (e.DoDefault)
                {
                    DrawPageBand(g, fDocumentHeader, bounds, false);
                }
            }

            return new Rectangle(pageBounds.X, bounds.Bottom + indent.Bottom, pageBounds.Width, pageBounds.Height - bounds.Height - indent.Top - indent.Bottom);
        }

        /// <summary>
        /// Draws document footer.
        /// </summary>
        /// <returns>Available bounds.</returns>
        private Rectangle DrawDocumentFooter(Graphics g, Rectangle pageBounds)
        {
            if (pageBounds.Width <= 0 || pageBounds.Height <= 0)
            {
                return pageBounds;
            }

            iGIndent indent = fDocumentFooter.Indent;

            int bandHeight = GetPageBandHeight(fDocumentFooter);
            if (bandHeight <= 0)
            {
                return pageBounds;
            }

            // Placed at the top of the area left under the rows.
            Rectangle bounds = new Rectangle(pageBounds.X + indent.Left, pageBounds.Y + indent.Top, pageBounds.Width - indent.Left - indent.Right, bandHeight);

            iGCustomDrawPageBandGetBoundsEventArgs ea = new iGCustomDrawPageBandGetBoundsEventArgs(g, bounds, fPageNumber, fPageCount);
            OnCustomDrawDocumentFooterGetBounds(ea);
            bounds = ea.Bounds;

            if (g != null && bounds.Width > 0 && bounds.Height > 0)
            {
                iGCustomDrawPageBandEventArgs e = new iGCustomDrawPageBandEventArgs(g, bounds, fPageNumber, fPageCount);
                OnCustomDrawDocumentFooter(e);
                if (e.DoDefault)
                {
                    DrawPageBand(g, fDocumentFooter, bounds, true);
                }
            }

            return new Rectangle(pageBounds.X, bounds.Bottom + indent.Bottom, pageBounds.Width, pageBounds.Height - bounds.Height - indent.Top - indent.Bottom);
        }

        private int GetDocumentFooterHeight()
        {
            // Includes both indents even when the band is empty, in which case DrawDocumentFooter
            // still draws nothing.
            return GetPageBandHeight(fDocumentFooter) + fDocumentFooter.Indent.Top + fDocumentFooter.Indent.Bottom;
        }


        #endregion Page Bands

        #region Grid

        private iGrid fGrid;

        /// <summary>
        /// Also records the screen DPI through the grid's graphics. With no grid it falls back to
        /// the standard value. The public methods call this with the grid passed to them and then
        /// restore the grid set through the Grid property.
        /// </summary>
        private void InitializeGrid(iGrid grid)
        {
            fGrid = grid;

            if (fGrid != null)
            {
                using (Graphics g = fGrid.CreateGraphics())
                {
                    fDisplayVerticalResolution = g.DpiY;
                    fDisplayHorizontalResolution = g.DpiX;
                }
            }
            else
            {
                fDisplayVerticalResolution = cStandardDisplayDPI;
                fDisplayHorizontalResolution = cStandardDisplayDPI;
            }
        }

        private bool IsGridInitialized()
        {
            return fGrid != null;
        }

        #endregion Grid
    }
}
