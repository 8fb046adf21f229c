using System.ComponentModel;
using EvteRio.Windows.iGridLib;

namespace EvteRio.Windows.iGridLib.Printing
{
    public partial class iGPrintManager
    {
        #region Data Placement

        /// <summary>
        /// Occurs before a row is printed and allows you to exclude it from printing.
        /// </summary>
        [Category("Data Placement")]
        [Description("Occurs before a row is printed and allows you to exclude it from printing.")]
        public event iGFilterRowEventHandler FilterRow;

        /// <summary>
        /// Occurs before a column is printed and allows you to exclude it from printing.
        /// </summary>
        [Category("Data Placement")]
        [Description("Occurs before a column is printed and allows you to exclude it from printing.")]
        public event iGFilterColEventHandler FilterCol;

        /// <summary>
        /// Occurs before a row is printed and allows you to break a page and continue printing from the next page.
        /// </summary>
        [Category("Data Placement")]
        [Description("Occurs before a row is printed and allows you to break a page and continue printing from the next page.")]
        public event iGRequestPageBreakEventHandler RequestPageBreak;

        /// <summary>
        /// Raises the <see cref="FilterRow"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGFilterRowEventArgs"/> that contains the event data.</param>
        protected void OnFilterRow(iGFilterRowEventArgs e)
        {
            // IsRowVisible raises this event every time it checks a row, and it checks the same
            // row several times per page and again during page counting. Handlers must return the
            // same answer on every call, or measuring and drawing will disagree.
            if (FilterRow != null)
            {
                FilterRow(this, e);
            }
        }

        /// <summary>
        /// Raises the <see cref="FilterCol"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGFilterColEventArgs"/> that contains the event data.</param>
        protected void OnFilterCol(iGFilterColEventArgs e)
        {
            // IsColVisible raises this event on every column check, many times per page. A handler
            // must give the same answer on every call, or the column-page split and the drawn
            // columns will not match.
            if (FilterCol != null)
            {
                FilterCol(this, e);
            }
        }

        /// <summary>
        /// Returns true when the handler asks for rowIndex to start the next page.
        /// DrawGridCellsAndRowHdr never asks for the first row placed on a page, so a break always
        /// moves printing forward.
        /// </summary>
        private bool DoRequestPageBreak(int rowIndex)
        {
            // The event carries fGrid, which is the grid being printed right now. It is not
            // necessarily the Grid property.
            iGRequestPageBreakEventArgs ea = new iGRequestPageBreakEventArgs(fGrid, rowIndex);
            OnRequestPageBreak(ea);
            return ea.PrintRowOnNextPage;
        }

        /// <summary>
        /// Raises the <see cref="RequestPageBreak"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGRequestPageBreakEventArgs"/> that contains the event data.</param>
        protected void OnRequestPageBreak(iGRequestPageBreakEventArgs e)
        {
            if (RequestPageBreak != null)
            {
                RequestPageBreak(this, e);
            }
        }

        #endregion

        #region Custom Drawing

        // Page Header

        /// <summary>
        /// Occurs when PrintManager requests the page header band bounds.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs when PrintManager requests the page header band bounds.")]
        public event iGCustomDrawPageBandGetBoundsEventHandler CustomDrawPageHeaderGetBounds;

        /// <summary>
        /// Occurs before PrintManager draws the page header band.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs before PrintManager draws the page header band.")]
        public event iGCustomDrawPageBandEventHandler CustomDrawPageHeader;

        /// <summary>
        /// Raises the <see cref="CustomDrawPageHeaderGetBounds"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandGetBoundsEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawPageHeaderGetBounds(iGCustomDrawPageBandGetBoundsEventArgs e)
        {
            // The GetBounds events are also raised during measuring passes, when the Graphics in
            // the arguments is null. A changed Bounds value moves the content below the band on
            // every pass.
            if (CustomDrawPageHeaderGetBounds != null)
            {
                CustomDrawPageHeaderGetBounds(this, e);
            }
        }

        /// <summary>
        /// Raises the <see cref="CustomDrawPageHeader"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawPageHeader(iGCustomDrawPageBandEventArgs e)
        {
            // A handler can clear DoDefault to stop the built-in band text from being drawn. The
            // space the band takes up is still reserved.
            if (CustomDrawPageHeader != null)
            {
                CustomDrawPageHeader(this, e);
            }
        }

        // Page Footer

        /// <summary>
        /// Occurs when PrintManager requests the page footer band bounds.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs when PrintManager requests the page footer band bounds.")]
        public event iGCustomDrawPageBandGetBoundsEventHandler CustomDrawPageFooterGetBounds;

        /// <summary>
        /// Occurs before PrintManager draws the page footer band.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs before PrintManager draws the page footer band.")]
        public event iGCustomDrawPageBandEventHandler CustomDrawPageFooter;

        /// <summary>
        /// Raises the <see cref="CustomDrawPageFooterGetBounds"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandGetBoundsEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawPageFooterGetBounds(iGCustomDrawPageBandGetBoundsEventArgs e)
        {
            if (CustomDrawPageFooterGetBounds != null)
            {
                CustomDrawPageFooterGetBounds(this, e);
            }
        }

        /// <summary>
        /// Raises the <see cref="CustomDrawPageFooter"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawPageFooter(iGCustomDrawPageBandEventArgs e)
        {
            if (CustomDrawPageFooter != null)
            {
                CustomDrawPageFooter(this, e);
            }
        }

        // Document Header

        /// <summary>
        /// Occurs when PrintManager requests the document header band bounds.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs when PrintManager requests the document header band bounds.")]
        public event iGCustomDrawPageBandGetBoundsEventHandler CustomDrawDocumentHeaderGetBounds;

        /// <summary>
        /// Occurs before PrintManager draws the document header band.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs before PrintManager draws the document header band.")]
        public event iGCustomDrawPageBandEventHandler CustomDrawDocumentHeader;

        /// <summary>
        /// Raises the <see cref="CustomDrawDocumentHeaderGetBounds"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandGetBoundsEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawDocumentHeaderGetBounds(iGCustomDrawPageBandGetBoundsEventArgs e)
        {
            // Raised only while the first row has not been printed yet. In RightDown order that
            // also covers the other column pages of the first row band, which only measure the
            // band.
            if (CustomDrawDocumentHeaderGetBounds != null)
            {
                CustomDrawDocumentHeaderGetBounds(this, e);
            }
        }

        /// <summary>
        /// Raises the <see cref="CustomDrawDocumentHeader"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawDocumentHeader(iGCustomDrawPageBandEventArgs e)
        {
            if (CustomDrawDocumentHeader != null)
            {
                CustomDrawDocumentHeader(this, e);
            }
        }

        // Document Footer

        /// <summary>
        /// Occurs when PrintManager requests the document footer band bounds.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs when PrintManager requests the document footer band bounds.")]
        public event iGCustomDrawPageBandGetBoundsEventHandler CustomDrawDocumentFooterGetBounds;

        /// <summary>
        /// Occurs before PrintManager draws the document footer band.
        /// </summary>
        [Category("Custom Drawing")]
        [Description("Occurs before PrintManager draws the document footer band.")]
        public event iGCustomDrawPageBandEventHandler CustomDrawDocumentFooter;

        /// <summary>
        /// Raises the <see cref="CustomDrawDocumentFooterGetBounds"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandGetBoundsEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawDocumentFooterGetBounds(iGCustomDrawPageBandGetBoundsEventArgs e)
        {
            // Raised only on the page where the last visible row has been placed.
            if (CustomDrawDocumentFooterGetBounds != null)
            {
                CustomDrawDocumentFooterGetBounds(this, e);
            }
        }

        /// <summary>
        /// Raises the <see cref="CustomDrawDocumentFooter"/> event.
        /// </summary>
        /// <param name="e">A <see cref="iGCustomDrawPageBandEventArgs"/> that contains the event data.</param>
        protected void OnCustomDrawDocumentFooter(iGCustomDrawPageBandEventArgs e)
        {
            if (CustomDrawDocumentFooter != null)
            {
                CustomDrawDocumentFooter(this, e);
            }
        }

        #endregion
    }
}
