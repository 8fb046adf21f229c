/*
 * Constant category names and description texts for the print manager's events, with the
 * custom-drawing texts grouped before the data-placement ones.
 */
namespace EvteRio.Windows.iGridLib.Printing
{
    #region iGEventCategories+class

    /// <summary>
    /// Two category names that sort the events into drawing and data-placement groups.
    /// </summary>
    internal class iGEventCategories
    {
        public const string cCustomDrawing = "Custom Drawing";
        public const string cDataPlacement = "Data Placement";
    }

    #endregion
    #region iGEventDescriptions+class

    /// <summary>
    /// For each of the four bands there is a GetBounds text, where the bounds are asked for,
    /// followed by a draw text, where drawing is about to start.
    /// </summary>
    internal class iGEventDescriptions
    {
        public const string cCustomDrawPageHeaderGetBounds =
            "Occurs when PrintManager requests the page header band bounds.";
 
       public const string cCustomDrawPageHeader =
            "Occurs before PrintManager draws the page header band.";

        public const string cCustomDrawPageFooterGetBounds =
            "Occurs when PrintManager requests the page footer band bounds.";
 
       public const string cCustomDrawPageFooter =
            "Occurs before PrintManager draws the page footer band.";

        public const string cCustomDrawDocumentHeaderGetBounds =
            "Occurs when PrintManager requests the document header band bounds.";
 
       public const string cCustomDrawDocumentHeader =
            "Occurs before PrintManager draws the document header band.";

        public const string cCustomDrawDocumentFooterGetBounds =
            "Occurs when PrintManager requests the document footer band bounds.";
 
       public const string cCustomDrawDocumentFooter =
            "Occurs before PrintManager draws the document footer band.";

        /// <summary>
        /// The data-placement texts describe per-column and per-row hooks that can drop a column or
        /// row from the printout.
        /// </summary>
        public const string cDataPlacementFilterCol =
            "Occurs before a column is printed and allows you to exclude it from printing.";

        public const string cDataPlacementFilterRow =
            "Occurs before a row is printed and allows you to exclude it from printing.";
        
        /// <summary>
        /// Both literals join into a single compile-time constant, and the trailing space after
        /// "break" keeps the words apart.
        /// </summary>
        public const string cDataPlacementRequestPageBreak =
            "Occurs before a row is printed and allows you to break " +
            "a page and continue printing from the next page.";
    }

    #endregion
}
