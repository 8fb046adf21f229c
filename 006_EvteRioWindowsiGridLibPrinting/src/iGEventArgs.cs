using System;
using System.Drawing;

namespace EvteRio.Windows.iGridLib.Printing
{
    #region iGFilterRowEventArgs

    /// <summary>
    /// Represnts properties for the <see cref="iGPrintManager.iGFilterRow"/> event.<br />
    /// Occurs before a row is printed, providing the opportunity to exclude it from printing.<br />
    /// </summary>
    /// <copy from="iGFilterRowEventArgs" />
    /// <include file='Documentation/EventsArgsDoc.xml' path='class[@name="iGFilterRowEventArgs"]/docs/*'/>
    public class iGFilterRowEventArgs : EventArgs
    {
        #region Data members

        /// <summary>
        /// Determines whether to print this row.
        /// </summary>
        /// <copy from="iGFilterRowEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PrintRow"]/*'/>
        public bool PrintRow = cDefaultPrintRow;

        /// <copy from="iGFilterRowEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Grid"]/*'/>
        readonly public iGrid Grid;

        /// <copy from="iGFilterRowEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="RowIndex"]/*'/>
        readonly public int RowIndex;

        /// <summary>
        /// Rows print unless a handler clears PrintRow; the field initializer sets this before the
        /// constructor runs.
        /// </summary>
        private const bool cDefaultPrintRow = true;

        #endregion

        /// <summary>
        /// Handlers read Grid and RowIndex and may change only PrintRow; the other fields are
        /// readonly.
        /// </summary>
        public iGFilterRowEventArgs(iGrid grid, int rowIndex)
        {
            Grid = grid;
            RowIndex = rowIndex;
        }
    }

    #endregion
    #region iGFilterColEventArgs

    /// <summary>
    /// Represnts properties for the <see cref="iGPrintManager.iGFilterCol"/> event.<br />
    /// Occurs before a column is printed, providing the opportunity to exclude it from printing.<br />
    /// </summary>
    /// <copy from="iGFilterColEventArgs" />
    /// <include file='Documentation/EventsArgsDoc.xml' path='class[@name="iGFilterColEventArgs"]/docs/*'/>
    public class iGFilterColEventArgs : EventArgs
    {
        #region Data members

        /// <summary>
        /// Determines whether to print this column.
        /// </summary>
        /// <copy from="iGFilterColEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PrintCol"]/*'/>
        public bool PrintCol = cDefaultPrintCol;

        /// <copy from="iGFilterColEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Grid"]/*'/>
        readonly public iGrid Grid;

        /// <copy from="iGFilterColEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="ColIndex"]/*'/>
        readonly public int ColIndex;

        /// <summary>
        /// Columns print by default; a handler excludes one by setting PrintCol to false.
        /// </summary>
        private const bool cDefaultPrintCol = true;

        #endregion

        public iGFilterColEventArgs(iGrid grid, int colIndex)
        {
            Grid = grid;
            ColIndex = colIndex;
        }
    }

    #endregion
    #region iGRequestPageBreakEventArgs

    /// <summary>
    /// Represnts properties for the <see cref="iGPrintManager.iGRequestPageBreak"/> event.<br />
    /// Occurs before a row is printed, providing the opportunity to 
    /// break a page and continue printing from the next page.<br />
    /// </summary>
    /// <copy from="iGRequestPageBreakEventArgs" />
    /// <include file='Documentation/EventsArgsDoc.xml' path='class[@name="iGRequestPageBreakEventArgs"]/docs/*'/>
    public class iGRequestPageBreakEventArgs : EventArgs
    {
        #region Data members

        /// <summary>
        /// Determines whether to break the current page and start printing from the next page 
        /// from this row.
        /// </summary>
        /// <copy from="iGRequestPageBreakEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PrintRowOnNextPage"]/*'/>
        public bool PrintRowOnNextPage;

        /// <copy from="iGRequestPageBreakEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Grid"]/*'/>
        readonly public iGrid Grid;

        /// <copy from="iGRequestPageBreakEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="RowIndex"]/*'/>
        readonly public int RowIndex;

        private const bool cDefaultPrintRowOnNextPage = false;

        #endregion

        /// <summary>
        /// The break is off by default, so rows flow normally unless a handler asks for a new page.
        /// </summary>
        public iGRequestPageBreakEventArgs(iGrid grid, int rowIndex)
        {
            Grid = grid;
            RowIndex = rowIndex;
            PrintRowOnNextPage = cDefaultPrintRowOnNextPage;
        }
    }

    #endregion
    #region iGCustomDrawPageBandGetBoundsEventArgs

    /// <summary>
    /// Represnts properties for the <see cref="iGPrintManager.iGCustomDrawPageHeaderGetBounds"/>,
    /// <see cref="iGPrintManager.iGCustomDrawPageFooterGetBounds"/>,
    /// <see cref="iGPrintManager.iGCustomDrawDocumentHeaderGetBounds"/>, and
    /// <see cref="iGPrintManager.iGCustomDrawDocumentFooterGetBounds"/> events.
    /// </summary>
    /// <copy from="iGCustomDrawPageBandGetBoundsEventArgs" />
    /// <include file='Documentation/EventsArgsDoc.xml' path='class[@name="iGCustomDrawPageBandGetBoundsEventArgs"]/docs/*'/>
    public class iGCustomDrawPageBandGetBoundsEventArgs : EventArgs
    {
        #region Data members

        /// <summary>
        /// Determines the bounds of the header/footer and document header/footer. The bounds should lie within
        /// the page margins, and at various data implementations, sometimes, within contents of the header 
        /// or footer, correspondingly.
        /// </summary>
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Bounds"]/*'/>
        public Rectangle Bounds;

        /// <summary>
        /// The <see cref="T:System.Drawing.Graphics">Graphics</see> object the header/footer or 
        /// document header/footer is drawn on.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandGetBoundsEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Graphics"]/*'/>
        readonly public Graphics Graphics;

        /// <summary>
        /// The number of the page being printed.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandGetBoundsEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PageNumber"]/*'/>
        readonly public int PageNumber;

        /// <summary>
        /// The page count in the document being printed.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandGetBoundsEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PageCount"]/*'/>
        readonly public int PageCount;

        #endregion

        /// <summary>
        /// Bounds is the only writable field; the print manager reads it back after the handler
        /// returns. It is then passed to the drawing event.
        /// </summary>
        public iGCustomDrawPageBandGetBoundsEventArgs(Graphics graphics, Rectangle bounds, int pageNumber,
            int pageCount)
        {
            Graphics = graphics;
            Bounds = bounds;
            PageNumber = pageNumber;
            PageCount = pageCount;
        }
    }

    #endregion
    #region iGCustomDrawPageBandEventArgs

    /// <summary>
    /// Represnts properties shared to the <see cref="iGPrintManager.iGCustomDrawPageHeader"/>,
    /// <see cref="iGPrintManager.iGCustomDrawPageFooter"/>,
    /// <see cref="iGPrintManager.iGCustomDrawDocumentHeader"/>, and
    /// <see cref="iGPrintManager.iGCustomDrawDocumentFooter"/> events.
    /// </summary>
    /// <copy from="iGCustomDrawPageBandEventArgs" />
    /// <include file='Documentation/EventsArgsDoc.xml' path='class[@name="iGCustomDrawPageBandEventArgs"]/docs/*'/>
    public class iGCustomDrawPageBandEventArgs : EventArgs
    {
        #region Data members

        /// <summary>
        /// The bounds of the band as they were defined by PrintManager or 
        /// by the user (see <see cref="iGPrintManager.iGCustomDrawPageHeaderGetBounds"/>,
        /// <see cref="iGPrintManager.iGCustomDrawPageFooterGetBounds"/>,
        /// <see cref="iGPrintManager.iGCustomDrawDocumentHeaderGetBounds"/>, and
        /// <see cref="iGPrintManager.iGCustomDrawDocumentFooterGetBounds"/> events).
        /// </summary>
        /// <copy from="iGCustomDrawPageBandEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Bounds"]/*'/>
        readonly public Rectangle Bounds;

        /// <summary>
        /// The <see cref="T:System.Drawing.Graphics">Graphics</see> object the header/footer or 
        /// document header/footer is drawn on.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="Graphics"]/*'/>
        readonly public Graphics Graphics;

        /// <summary>
        /// The number of the page being printed.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PageNumber"]/*'/>
        readonly public int PageNumber;

        /// <summary>
        /// The page count in the document being printed.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="PageCount"]/*'/>
        readonly public int PageCount;

        /// <summary>
        /// Determines whether PrintManager should draw the header and footer using its own methods 
        /// with its own parameters.
        /// </summary>
        /// <copy from="iGCustomDrawPageBandEventArgs" />
        /// <include file='Documentation/EventsArgsDoc.xml' path='class/field[@name="DoDefault"]/*'/>
        public bool DoDefault;

        #endregion

        /// <summary>
        /// Bounds is readonly here, so the drawing handler cannot move the band; the bounds can be
        /// changed only in the matching GetBounds event.
        /// </summary>
        public iGCustomDrawPageBandEventArgs(Graphics graphics, Rectangle bounds, int pageNumber,
            int pageCount)
        {
            Graphics = graphics;
            Bounds = bounds;
            PageNumber = pageNumber;
            PageCount = pageCount;
            // Let it be true by default
            DoDefault = true;
        }
    }

    #endregion
}
