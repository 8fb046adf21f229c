using System;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Specifies how the columns are fitted on a page.
    /// </summary>
    public enum iGFitColsOnPage
    {
        None = 0,
        ResizeCols = 1,
        ScaleGrid = 2
    }

    /// <summary>
    /// Specifies which cell controls are printed.
    /// </summary>
    [Flags]
    public enum iGPrintCellControls
    {
        None = 0,
        EllipsisButton = 1,
        ComboButton = 2,
        TreeButton = 4,
        /// <summary>
        /// All is 7, the three bits 1, 2 and 4 combined.
        /// </summary>
        All = EllipsisButton | ComboButton | TreeButton
    }

    /// <summary>
    /// Specifies when the grid header is printed.
    /// </summary>
    public enum iGPrintGridHeader
    {
        Never = 0,
        BeforeFirstRow = 1,
        OnEveryPage = 2
    }

    /// <summary>
    /// Specifies when the group box is printed.
    /// </summary>
    public enum iGPrintGroupBox
    {
        /// <summary>
        /// Here 0 means print on each page, whereas in iGPrintGridHeader 0 means Never. A
        /// default-initialised value therefore behaves differently between the two.
        /// </summary>
        OnEachPage = 0,
        OnFirstPage = 1,
        Never = 2
    }

    /// <summary>
    /// Specifies the order in which the pages are printed.
    /// </summary>
    public enum iGPrintOrder
    {
        DownRight = 0,
        RightDown = 1
    }

    /// <summary>
    /// Specifies the zoom of the print preview window.
    /// </summary>
    public enum iGPrintPreviewZoom
    {
        Auto = 0,
        /// <summary>
        /// The numbers are list positions, not percentages. Percent500 is 1.
        /// </summary>
        Percent500 = 1,
        Percent200 = 2,
        Percent150 = 3,
        Percent100 = 4,
        Percent75 = 5,
        Percent50 = 6,
        Percent25 = 7
    }

    /// <summary>
    /// Specifies the options used when the grid is printed.
    /// </summary>
    [Flags]
    public enum iGPrintingOptions
    {
        None = 0,
        DrawSystemStyledHeader = 1,
        FillColHdrBackground = 2,
        FillCellBackground = 4,
        FillGroupRowBackground = 8,
        SystemCheckBox = 16,
        SystemSortInfo = 32,
        FillRowHdrBackground = 64,
        DrawSystemStyledRowHeader = 128,
        /// <summary>
        /// All is 255, which covers bits 1 through 128. A ninth option at 256 would not be part of
        /// All unless this value is raised.
        /// </summary>
        All = 255
    }

    /// <summary>
    /// Specifies the style in which the grid is printed.
    /// </summary>
    public enum iGPrintingStyle
    {
        PlainView = 0,
        ScreenView = 1,
        Custom = 2
    }
}
