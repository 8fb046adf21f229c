using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using EvteRio.Windows.iGridLib;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// The Print Manager component used to print and print-preview an iGrid.NET control.
    /// </summary>
    [ToolboxBitmap(typeof(iGPrintManager), "Resources.ToolBoxIcon.bmp")]
    [Description("The Print Manager component used to print and print-preview an iGrid.NET control.")]
    public partial class iGPrintManager : Component
    {
        /// <summary>
        /// Gets a value indicating whether the document is within printable area.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public bool IsDocInPrintableArea
        {
            get
            {
                // Compares the margin rectangle of the default page settings with the printer's
                // printable area. Each read creates a printer measurement graphics, so the check
                // is not free.
                return GetIsDocInPrintableArea(this.Document);
            }
        }

        #region Document

        /// <summary>
        /// Gets a value indicating the print document associated with this component.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public PrintDocument Document
        {
            get
            {
                // The document is created on first access, and its three handlers are attached
                // only at that point. Every print or preview job then runs through BeginPrint,
                // PrintPage and EndPrint on this same instance, which keeps the paging state in
                // this component.
                if (fDocument == null)
                {
                    fDocument = new PrintDocument();
                    fDocument.BeginPrint += new PrintEventHandler(fDocument_BeginPrint);
                    fDocument.PrintPage += new PrintPageEventHandler(fDocument_PrintPage);
                    fDocument.EndPrint += new PrintEventHandler(fDocument_EndPrint);
                }
                return fDocument;
            }
        }

        private PrintDocument fDocument = null;

        #endregion Document

        #region Grid
        /// <summary>
        /// Gets or sets the <b>iGrid</b> control to be printed.
        /// </summary>
        [DefaultValue(null)]
        [Description("Determines the grid to be printed by the manager. You can either set up this property or each time pass the grid to the manager’s methods when needed.")]
        public iGrid Grid
        {
            get
            {
                // Returns only the grid set through this property. The grid passed to the Print,
                // PrintPreview and CalcPageCount overloads is held in fGrid for the length of the
                // call and is not reported here.
                return fSpecifiedByUsingPropertyGrid;
            }

            set
            {
                fSpecifiedByUsingPropertyGrid = value;
                // Refreshes fGrid and the cached display DPI right away. The overloads that take a
                // grid argument restore this grid in their finally blocks.
                InitializeGrid(fSpecifiedByUsingPropertyGrid);
            }
        }

        private iGrid fSpecifiedByUsingPropertyGrid;

        #endregion Grid

        #region Appearance

        /// <summary>
        /// Specifies how the grid should appear on paper. This property actually modifies the PrintingOptions and PrintCellControls properties.
        /// </summary>
        [Category("Appearance")]
        [Description("Specifies how the grid should appear on paper. This property actually modifies the PrintingOptions and PrintCellControls properties.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [RefreshProperties(RefreshProperties.All)]
        public iGPrintingStyle PrintingStyle
        {
            get
            {
                // The style is not stored. It is read back from the two flag fields: both None
                // gives PlainView, both All gives ScreenView, and any other mix gives Custom.
                if (fPrintCellControls == iGPrintCellControls.None && fPrintingOptions == iGPrintingOptions.None)
                {
                    return iGPrintingStyle.PlainView;
                }
                else if (fPrintCellControls == iGPrintCellControls.All && fPrintingOptions == iGPrintingOptions.All)
                {
                    return iGPrintingStyle.ScreenView;
                }
                else
                {
                    return iGPrintingStyle.Custom;
                }
            }

            set
            {
                // Assigning Custom matches neither branch, so both flag fields keep their values.
                if (value == iGPrintingStyle.PlainView)
                {
                    fPrintCellControls = iGPrintCellControls.None;
                    fPrintingOptions = iGPrintingOptions.None;
                }

                if (value == iGPrintingStyle.ScreenView)
                {
                    fPrintCellControls = iGPrintCellControls.All;
                    fPrintingOptions = iGPrintingOptions.All;
                }
            }
        }

        /// <summary>
        /// Determines printing options.
        /// </summary>
        [DefaultValue(iGPrintingOptions.None)]
        [Category("Appearance")]
        [Description("Determines printing options.")]
        [RefreshProperties(RefreshProperties.All)]
        [TypeConverter(typeof(iGFlagsEnumConverter))]
        public iGPrintingOptions PrintingOptions
        {
            get
            {
                return fPrintingOptions;
            }
            set
            {
                fPrintingOptions = value;
            }
        }

        /// <summary>
        /// Pairs the style presets with their option values. PlainView clears every printing option
        /// and ScreenView sets all of them.
        /// </summary>
        private const iGPrintingOptions cPlainViewPrintingOptions = iGPrintingOptions.None;
        private const iGPrintingOptions cScreenViewPrintingOptions = iGPrintingOptions.All;
        private const iGPrintingOptions cDefaultPrintingOptions = iGPrintingOptions.None;

        private iGPrintingOptions fPrintingOptions;

        /// <summary>
        /// Determines whether to print particular cell controls
        /// </summary>
        [DefaultValue(iGPrintCellControls.None)]
        [Category("Appearance")]
        [Description("Determines whether to print particular cell controls")]
        [RefreshProperties(RefreshProperties.All)]
        [TypeConverter(typeof(iGFlagsEnumConverter))]
        public iGPrintCellControls PrintCellControls
        {
            get
            {
                return fPrintCellControls;
            }
            set
            {
                fPrintCellControls = value;
            }
        }

        private const iGPrintCellControls cPlainViewPrintCellControls = iGPrintCellControls.None;
        private const iGPrintCellControls cScreenViewPrintCellControls = iGPrintCellControls.All;
        private const iGPrintCellControls cDefaultPrintCellControls = iGPrintCellControls.None;

        private iGPrintCellControls fPrintCellControls;

        /// <summary>
        /// Determines whether to print the row header.
        /// </summary>
        [DefaultValue(cDefaultPrintRowHeader)]
        [Category("Appearance")]
        [Description("Determines whether to print the row header.")]
        public bool PrintRowHeader
        {
            get
            {
                return fPrintRowHeader;
            }
            set
            {
                fPrintRowHeader = value;
            }
        }

        private const bool cDefaultPrintRowHeader = false;

        private bool fPrintRowHeader;

        /// <summary>
        /// Determines how to print the grid header area containing the column headers and the header of the row header band.
        /// </summary>
        [DefaultValue(cDefaultPrintGridHeader)]
        [Category("Appearance")]
        [Description("Determines how to print the grid header area containing the column headers and the header of the row header band.")]
        public iGPrintGridHeader PrintGridHeader
        {
            get
            {
                return fPrintGridHeader;
            }
            set
            {
                fPrintGridHeader = value;
            }
        }

        private const iGPrintGridHeader cDefaultPrintGridHeader = iGPrintGridHeader.OnEveryPage;

        /// <summary>
        /// This initializer has to agree with cDefaultPrintGridHeader, which is used by the
        /// DefaultValue attribute. Otherwise the designer would treat the starting value as a
        /// change.
        /// </summary>
        private iGPrintGridHeader fPrintGridHeader = iGPrintGridHeader.OnEveryPage;

        /// <summary>
        /// Determines whether to print all the groups expanded or use their on-screen (real) state.
        /// </summary>
        [DefaultValue(cDefaultForceExpandGroups)]
        [Category("Behavior")]
        [Description("Determines whether to print all the groups expanded or use their on-screen (real) state.")]
        public bool ForceExpandGroups
        {
            get
            {
                return fForceExpandGroups;
            }
            set
            {
                fForceExpandGroups = value;
            }
        }

        private const bool cDefaultForceExpandGroups = false;

        private bool fForceExpandGroups;

        /// <summary>
        /// Determines the color used to draw all the grid lines. If the value of this property is set to Empty, the grid lines will be printed using the colors iGrid uses to draw them on the screen.
        /// </summary>
        [Category("Appearance")]
        [Description("Determines the color used to draw all the grid lines. If the value of this property is set to Empty, the grid lines will be printed using the colors iGrid uses to draw them on the screen.")]
        [TypeConverter(typeof(iGColorEmptyAsEmptyConverter))]
        public Color GridLineColor
        {
            get
            {
                return fGridLineColor;
            }
            set
            {
                fGridLineColor = value;
            }
        }

        /// <summary>
        /// Determines whether to print the group box and where to print it.
        /// </summary>
        [DefaultValue(cDefaultPrintGroupBox)]
        [Category("Appearance")]
        [Description("Determines whether to print the group box and where to print it.")]
        public iGPrintGroupBox PrintGroupBox
        {
            get
            {
                return fPrintGroupBox;
            }
            set
            {
                fPrintGroupBox = value;
            }
        }

        private const iGPrintGroupBox cDefaultPrintGroupBox = iGPrintGroupBox.Never;

        /// <summary>
        /// Kept equal to cDefaultPrintGroupBox for the same reason as the grid header default.
        /// </summary>
        private iGPrintGroupBox fPrintGroupBox = iGPrintGroupBox.Never;

        /// <summary>
        /// Determines the color of a one-point-width line that outlines the grid. If the value is Empty, the line is not drawn. This property is useful if the grid has only vertical or horizontal grid lines.
        /// </summary>
        [Category("Appearance")]
        [Description("Determines the color of a one-point-width line that outlines the grid. If the value is Empty, the line is not drawn. This property is useful if the grid has only vertical or horizontal grid lines.")]
        [TypeConverter(typeof(iGColorEmptyAsEmptyConverter))]
        public Color OutlineColor
        {
            get
            {
                return fOutlineColor;
            }
            set
            {
                fOutlineColor = value;
            }
        }

        /// <summary>
        /// Determines the color used to draw all the tree lines. If the value of this property is set to Empty, the tree lines will be printed using the colors iGrid uses to draw them on the screen.
        /// </summary>
        [Category("Appearance")]
        [Description("Determines the color used to draw all the tree lines. If the value of this property is set to Empty, the tree lines will be printed using the colors iGrid uses to draw them on the screen.")]
        [TypeConverter(typeof(iGColorEmptyAsEmptyConverter))]
        public Color TreeLineColor
        {
            get
            {
                return fTreeLineColor;
            }
            set
            {
                fTreeLineColor = value;
            }
        }

        #endregion Appearance

        #region Page Setup

        /// <summary>
        /// Determines the order the pages are printed in.
        /// </summary>
        [DefaultValue(cDefaultPrintOrder)]
        [Category("Behavior")]
        [Description("Determines the order the pages are printed in.")]
        public iGPrintOrder PrintOrder
        {
            get
            {
                return fPrintOrder;
            }
            set
            {
                fPrintOrder = value;
            }
        }

        private const iGPrintOrder cDefaultPrintOrder = iGPrintOrder.RightDown;

        /// <summary>
        /// Kept equal to cDefaultPrintOrder so the designer does not serialize the starting value.
        /// </summary>
        private iGPrintOrder fPrintOrder = iGPrintOrder.RightDown;

        /// <summary>
        /// Determines how to process the output to fit all columns on one page.
        /// </summary>
        [DefaultValue(cDefaultFitColsOnPage)]
        [Category("Behavior")]
        [Description("Determines how to process the output to fit all columns on one page.")]
        public iGFitColsOnPage FitColsOnPage
        {
            get
            {
                return fFitColsOnPage;
            }
            set
            {
                fFitColsOnPage = value;
            }
        }

        private const iGFitColsOnPage cDefaultFitColsOnPage = iGFitColsOnPage.None;

        private iGFitColsOnPage fFitColsOnPage;

        #endregion Page Setup

        #region Print Preview

        /// <summary>
        /// The initial stettings for the print preview window.
        /// </summary>
        [Category("User Interface")]
        [Description("The initial stettings for the print preview window.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        public iGPrintPreviewSettings PrintPreviewSettings
        {
            get
            {
                return fPrintPreviewSettings;
            }
        }

        /// <summary>
        /// Created once and never replaced. The designer serializes its content, not a new
        /// instance.
        /// </summary>
        private iGPrintPreviewSettings fPrintPreviewSettings = new iGPrintPreviewSettings();

        #endregion Print Preview

        #region User Interface

        /// <summary>
        /// Allows you to specify standard strings used in the user interface.
        /// </summary>
        [Description("Allows you to specify standard strings used in the user interface.")]
        [Category("User Interface")]
        [Localizable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        public iGUIStrings UIStrings
        {
            get
            {
                return fUIStrings;
            }
        }

        private iGUIStrings fUIStrings = new iGUIStrings();

        #endregion User Interface

        #region Page Bands

        /// <summary>
        /// Determines the header that will be printed on all the pages.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        [Category("Document Sections")]
        [Description("Determines the header that will be printed on all the pages.")]
        public iGPageBand PageHeader
        {
            get
            {
                return fPageHeader;
            }
        }

        /// <summary>
        /// Determines the footer that will be printed on all the pages.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        [Category("Document Sections")]
        [Description("Determines the footer that will be printed on all the pages.")]
        public iGPageBand PageFooter
        {
            get
            {
                return fPageFooter;
            }
        }

        /// <summary>
        /// Determines the text to be printed on the first page above the grid and under the header.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        [Category("Document Sections")]
        [Description("Determines the text to be printed on the first page above the grid and under the header.")]
        public iGPageBand DocumentHeader
        {
            get
            {
                return fDocumentHeader;
            }
        }

        /// <summary>
        /// Determines the text to be printed on the last page under the grid.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
        [Category("Document Sections")]
        [Description("Determines the text to be printed on the last page under the grid.")]
        public iGPageBand DocumentFooter
        {
            get
            {
                return fDocumentFooter;
            }
        }

        /// <summary>
        /// The header bands put a 20-unit gap below their text, and the footer bands (next lines)
        /// put the same gap above theirs. Page units are hundredths of an inch, so the gap is 0.2
        /// inch.
        /// </summary>
        private iGPageBand fPageHeader = new iGPageBand(new iGIndent(0, 0, 0, 20));
        private iGPageBand fPageFooter = new iGPageBand(new iGIndent(0, 20, 0, 0));
        private iGPageBand fDocumentHeader = new iGPageBand(new iGIndent(0, 0, 0, 20));
        private iGPageBand fDocumentFooter = new iGPageBand(new iGIndent(0, 20, 0, 0));

        #endregion Page Bands

        #region Serialization

        private bool ShouldSerializePrintingStyle()
        {
            // The style is serialized only when it differs from PlainView. PlainView is the state
            // where both flag fields are None, and that matches their DefaultValue attributes.
            return fPrintingOptions != iGPrintingOptions.None || fPrintCellControls != iGPrintCellControls.None;
        }

        private void ResetPrintingStyle()
        {
            // Resetting the style resets the two underlying fields, because the style itself has
            // no storage.
            fPrintingOptions = iGPrintingOptions.None;
            fPrintCellControls = iGPrintCellControls.None;
        }

        private bool ShouldSerializePrintPreviewSettings()
        {
            // Delegates to the shared serializer so the designer writes only the sub-properties
            // that differ from their defaults.
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.PrintPreviewSettings);
        }

        private void ResetPrintPreviewSettings()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.PrintPreviewSettings);
        }

        private bool ShouldSerializeUIStrings()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.UIStrings);
        }

        private void ResetUIStrings()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.UIStrings);
        }

        private bool ShouldSerializePageHeader()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.PageHeader);
        }

        private bool ShouldSerializePageFooter()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.PageFooter);
        }

        private bool ShouldSerializeDocumentHeader()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.DocumentHeader);
        }

        private bool ShouldSerializeDocumentFooter()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(this.DocumentFooter);
        }

        private void ResetPageHeader()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.PageHeader);
        }

        private void ResetPageFooter()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.PageFooter);
        }

        private void ResetDocumentHeader()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.DocumentHeader);
        }

        private void ResetDocumentFooter()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(this.DocumentFooter);
        }
 
        #endregion Serialization

        #region Public Methods

        /// <summary>
        /// Displays a preview of a grid's printed output.
        /// </summary>
        /// <param name="grid">The <b>iGrid</b> control to be printed.</param>
        public void PrintPreview(iGrid grid)
        {
            if (grid == null)
            {
                throw new ArgumentNullException("grid");
            }

            // The page count is worked out before the dialog opens. That way fPageCount is ready
            // for any band that prints the total. This call switches fGrid to the grid and then
            // restores it, so the next line switches it again.
            CalcPageCount(grid);

            InitializeGrid(grid);
            try
            {
                // The dialog gets CalcPageCountInternal as a delegate, so it can recount with the
                // same fGrid. fGrid stays set to the grid argument until the finally block runs.
                iGPrintPreviewDialog dialog = new iGPrintPreviewDialog(this.Document, new CalcPageCountDelegate(CalcPageCountInternal), fPrintPreviewSettings, fUIStrings);
                dialog.ShowDialog();
            }
            finally
            {
                // Restores the property grid even if the dialog throws. Later calls must not print
                // a grid that was passed only for this call.
                InitializeGrid(fSpecifiedByUsingPropertyGrid);
            }
        }

        /// <summary>
        /// Displays a preview of a grid's printed output.
        /// </summary>
        public void PrintPreview()
        {
            if (fSpecifiedByUsingPropertyGrid == null)
            {
                throw new Exception("The grid to be printed is not specified.");
            }

            PrintPreview(fSpecifiedByUsingPropertyGrid);
        }

        /// <summary>
        /// Sends a grid's output to the printer.
        /// </summary>
        /// <param name="grid">The <b>iGrid</b> control to be printed.</param>
        public void Print(iGrid grid)
        {
            if (grid == null)
            {
                throw new ArgumentNullException("grid");
            }

            InitializeGrid(grid);
            try
            {
                // PrintDocument.Print raises BeginPrint, PrintPage and EndPrint while fGrid still
                // refers to the grid argument. That is why the finally block restores it only
                // afterwards.
                this.Document.Print();
            }
            finally
            {
                InitializeGrid(fSpecifiedByUsingPropertyGrid);
            }
        }

        /// <summary>
        /// Sends a grid's output to the printer.
        /// </summary>
        public void Print()
        {
            if (fSpecifiedByUsingPropertyGrid == null)
            {
                throw new Exception("The grid to be printed is not specified.");
            }

            Print(fSpecifiedByUsingPropertyGrid);
        }

        /// <summary>
        /// Displays the Page Setup dialog box.
        /// </summary>
        /// <returns>The result of the <see cref="System.Windows.Forms.PageSetupDialog"/>s ShowDialog method.</returns>
        public DialogResult PageSetup()
        {
            return PageSetup(this.Document);
        }

        /// <summary>
        /// Calculates how many pages needed to print the grid.
        /// </summary>
        /// <param name="grid">The <b>iGrid</b> control to be printed.</param>
        /// <returns>The page count.</returns>
        public int CalcPageCount(iGrid grid)
        {
            if (grid == null)
            {
                throw new ArgumentNullException("grid");
            }

            // Counting reads fGrid and the display DPI. Both are switched to the argument first
            // and then restored.
            InitializeGrid(grid);
            try
            {
                return CalcPageCountInternal();
            }
            finally
            {
                InitializeGrid(fSpecifiedByUsingPropertyGrid);
            }
        }

        /// <summary>
        /// Calculates how many pages needed to print the grid.
        /// </summary>
        /// <returns>The page count.</returns>
        public int CalcPageCount()
        {
            if (fSpecifiedByUsingPropertyGrid == null)
            {
                throw new Exception("The grid to be printed is not specified.");
            }

            return CalcPageCount(fSpecifiedByUsingPropertyGrid);
        }

        /// <summary>
        /// Displays the Print dialog box.
        /// </summary>
        /// <returns>The result of the <see cref="System.Windows.Forms.PrintDialog"/>s ShowDialog method.</returns>
        public DialogResult PrintDialog()
        {
            if (fSpecifiedByUsingPropertyGrid == null)
            {
                throw new Exception("The grid to be printed is not specified.");
            }

            return PrintDialog(fSpecifiedByUsingPropertyGrid);
        }

        /// <summary>
        /// Displays the Print dialog box.
        /// </summary>
        /// <param name="grid">The <b>iGrid</b> control to be printed.</param>
        /// <returns>The result of the <see cref="System.Windows.Forms.PrintDialog"/>s ShowDialog method.</returns>
        public DialogResult PrintDialog(iGrid grid)
        {
            if (grid == null)
            {
                throw new ArgumentNullException("grid");
            }

            PrintDialog dialog = new PrintDialog();
            // The printer settings range is set to 1..pageCount before the dialog is shown, so the
            // Some Pages fields start inside the real page range.
            SetupPrintRanges(this.Document, CalcPageCount(grid));
            dialog.Document = this.Document;
            // Lets the user choose a page range. fDocument_PrintPage honours FromPage and ToPage
            // when PrintRange is SomePages.
            dialog.AllowSomePages = true;
            return dialog.ShowDialog();
        }

        #endregion Public Methods
    }
}
