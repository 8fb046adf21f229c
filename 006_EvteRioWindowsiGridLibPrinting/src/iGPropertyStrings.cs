/*
 * Constant property category names and property description texts for the printing types. Several
 * descriptions repeat, word for word, the text written directly in the Description attributes of
 * iGPageBand, iGPageBandSection and iGPrintPreviewSettings. Because of this, editing one copy
 * leaves the other unchanged, and the two must be kept in step by hand.
 */
namespace EvteRio.Windows.iGridLib.Printing
{
    #region iGPropertyCategories+class

    /// <summary>
    /// Five category names used to group properties by area.
    /// </summary>
    internal class iGPropertyCategories
    {
        public const string cAppearance = "Appearance";
        public const string cBehavior = "Behavior";
        public const string cDocumentSections = "Document Sections";
        public const string cMisc = "Misc";
        public const string cUserInterface = "User Interface";
    }

    #endregion

    #region iGPropertyDescriptions+class

    /// <summary>
    /// Each constant is the description text for the property its name follows.
    /// </summary>
    internal class iGPropertyDescriptions
    {
        public const string cPrintOrder =
            "Determines the order the pages are printed in.";

        public const string cPageHeader =
            "Determines the header that will be printed on all the pages.";

        public const string cPageFooter =
            "Determines the footer that will be printed on all the pages.";

        public const string cDocumentHeader =
            "Determines the text to be printed on the first page above the grid and under the header.";

        public const string cDocumentFooter =
            "Determines the text to be printed on the last page under the grid.";

        public const string cPrintGridHeader =
            "Determines how to print the grid header area containing the column headers and the header of the row header band.";

        public const string cPrintingOptions =
            "Determines printing options.";

        public const string cPrintCellControls =
            "Determines whether to print particular cell controls";

        /// <summary>
        /// The joined pieces form one constant, and each piece ends with a space so the words do
        /// not run together.
        /// </summary>
        public const string cPrintingStyle =
            "Specifies how the grid should appear on paper. This property actually modifies the PrintingOptions " +
            "and PrintCellControls properties.";

        public const string cForceExpandGroups =
            "Determines whether to print all the groups expanded or use their on-screen (real) state.";

        /// <summary>
        /// The text promises that an Empty color falls back to on-screen grid line colors, so any
        /// code handling this property has to keep that behaviour for the description to stay true.
        /// </summary>
        public const string cGridLineColor =
            "Determines the color used to draw all the grid lines. If the value of this property is set to " +
            "Empty, the grid lines will be printed using the colors iGrid uses to draw them on the screen.";

        public const string cTreeLineColor =
            "Determines the color used to draw all the tree lines. If the value of this property is set to " +
            "Empty, the tree lines will be printed using the colors iGrid uses to draw them on the screen.";

        public const string cPrintGroupBox =
            "Determines whether to print the group box and where to print it.";

        /// <summary>
        /// Unlike the grid and tree line colors, an Empty value here means no outline is drawn at
        /// all, rather than falling back to screen colors.
        /// </summary>
        public const string cOutlineColor =
            "Determines the color of a one-point-width line that outlines the grid. If the value is Empty, " +
            "the line is not drawn. This property is useful if the grid has only vertical or horizontal grid lines.";

        /// <summary>
        /// The apostrophe in "manager’s" is a typographic character, not the ASCII quote, and it
        /// passes into the text unchanged.
        /// </summary>
        public const string cGrid =
            "Determines the grid to be printed by the manager. You can either set up this property or each " +
            "time pass the grid to the manager’s methods when needed.";

        /// <summary>
        /// This text and the next four match the Description attributes on iGPageBand and
        /// iGPageBandSection word for word.
        /// </summary>
        public const string cLeftSection =
            "Specifies the text that is displayed on the left side of the band.";

        public const string cMiddleSection =
            "Specifies the text that is displayed in the centre of the band.";
            
        public const string cRightSection =
            "Specifies the text that is displayed on the right side of the band.";

        public const string cFont =
            "Determines the font which the text of the section is printed with.";

        public const string cText =
            "The text to be printed in the section.";

        /// <summary>
        /// Written as one long literal, identical to the Description on iGPageBand.Indent; it
        /// states that indents use hundredths of an inch.
        /// </summary>
        public const string cIndent =
            "Determines the gaps between the band sides and page margins or other document elements. The indents are specified in display coordinates (1 display pixel = 1/100 inch).";

        public const string cFitColsOnPage =
            "Determines how to process the output to fit all columns on one page.";

        public const string cPrintRowHeader =
            "Determines whether to print the row header.";

        public const string cPrintPreviewSettings =
            "The initial stettings for the print preview window.";

        /// <summary>
        /// Matches the Description attribute on iGPrintPreviewSettings.WindowState, and the next
        /// constant matches Zoom.
        /// </summary>
        public const string cPrintPreviewWindowState =
            "Specifies the initial state of the print preview window.";

        public const string cPrintPreviewZoom =
            "Specifies the initial zoom factor in the print preview window.";
        
        public const string cUIStrings = 
            "Allows you to specify standard strings used in the user interface.";
    }

    #endregion
}
