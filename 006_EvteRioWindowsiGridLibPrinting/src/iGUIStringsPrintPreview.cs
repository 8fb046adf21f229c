using System.ComponentModel;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Represents a container for the strings used in the print preview window.
    /// </summary>
    [Localizable(true)]
    public sealed class iGUIStringsPrintPreview
    {
        #region Localizable Strings - Private

        /// <summary>
        /// Each cDefault constant initialises its field and also feeds the DefaultValue attribute
        /// on its property. Change the text here only, and the two stay equal.
        /// </summary>
        private const string cDefaultCaption = "Print Preview";
        private const string cDefaultPrintButtonTip = "Print";
        /// <summary>
        /// This differs from the Print tip only by the ellipsis, the usual Windows sign that a
        /// command opens a dialog. Keep it when translating so the two tips stay apart.
        /// </summary>
        private const string cDefaultPrintDialogButtonTip = "Print...";
        /// <summary>
        /// This ends in an ellipsis for the same reason as Print....
        /// </summary>
        private const string cDefaultPageSetupButtonTip = "Page setup...";

        /// <summary>
        /// Zoom in and Zoom out are tips separate from Zoom, the drop-down's tip, though all three
        /// share a word. Translations should keep them distinguishable.
        /// </summary>
        private const string cDefaultZoomInButtonTip = "Zoom in";
        private const string cDefaultZoomOutButtonTip = "Zoom out";
        /// <summary>
        /// This is the tip of the zoom drop-down itself. The texts of its items, other than Auto,
        /// are not among these strings.
        /// </summary>
        private const string cDefaultZoomDropDownButtonTip = "Zoom";
        /// <summary>
        /// This is the text of a menu item, not a tooltip, so it is shown as a visible label and
        /// should stay short.
        /// </summary>
        private const string cDefaultZoomAutoMenuItemText = "Auto";

        /// <summary>
        /// The counts are 1, 2, 3, 4 and 6, with no five-page text. The digit in each name is the
        /// page count, not a sequence number.
        /// </summary>
        private const string cDefaultViewPages1ButtonTip = "One page";
        private const string cDefaultViewPages2ButtonTip = "Two pages";
        private const string cDefaultViewPages3ButtonTip = "Three pages";
        private const string cDefaultViewPages4ButtonTip = "Four pages";
        private const string cDefaultViewPages6ButtonTip = "Six pages";

        private const string cDefaultFirstPageButtonTip = "First page";
        private const string cDefaultPreviousPageButtonTip = "Previous page";
        private const string cDefaultNextPageButtonTip = "Next page";
        private const string cDefaultLastPageButtonTip = "Last page";
        /// <summary>
        /// Page and of are two separate texts rather than one format string. Each is translated
        /// alone, and neither holds a placeholder for numbers.
        /// </summary>
        private const string cDefaultPageLabelText = "Page";
        /// <summary>
        /// This is the tooltip of the current-page box, unlike the Page and of texts next to it,
        /// which are label texts.
        /// </summary>
        private const string cDefaultCurrentPageTextBoxTip = "Current page";
        private const string cDefaultOfPagesLabelText = "of";

        #endregion

        #region Internal Members

        /// <summary>
        /// Instance field used to implement the Caption.
        /// </summary>
        private string fCaption = cDefaultCaption;
        /// <summary>
        /// Instance field used to implement the PrintButtonTip.
        /// </summary>
        private string fPrintButtonTip = cDefaultPrintButtonTip;
        /// <summary>
        /// Instance field used to implement the PrintDialogButtonTip.
        /// </summary>
        private string fPrintDialogButtonTip = cDefaultPrintDialogButtonTip;
        /// <summary>
        /// Instance field used to implement the PageSetupButtonTip.
        /// </summary>
        private string fPageSetupButtonTip = cDefaultPageSetupButtonTip;
        /// <summary>
        /// Instance field used to implement the ZoomInButtonTip.
        /// </summary>
        private string fZoomInButtonTip = cDefaultZoomInButtonTip;
        /// <summary>
        /// Instance field used to implement the ZoomOutButtonTip.
        /// </summary>
        private string fZoomOutButtonTip = cDefaultZoomOutButtonTip;
        /// <summary>
        /// Instance field used to implement the ZoomDropDownButtonTip.
        /// </summary>
        private string fZoomDropDownButtonTip = cDefaultZoomDropDownButtonTip;
        /// <summary>
        /// Instance field used to implement the ZoomAutoMenuItemText.
        /// </summary>
        private string fZoomAutoMenuItemText = cDefaultZoomAutoMenuItemText;
        /// <summary>
        /// Instance field used to implement the ViewPages1ButtonTip.
        /// </summary>
        private string fViewPages1ButtonTip = cDefaultViewPages1ButtonTip;
        /// <summary>
        /// Instance field used to implement the ViewPages2ButtonTip.
        /// </summary>
        private string fViewPages2ButtonTip = cDefaultViewPages2ButtonTip;
        /// <summary>
        /// Instance field used to implement the ViewPages3ButtonTip.
        /// </summary>
        private string fViewPages3ButtonTip = cDefaultViewPages3ButtonTip;
        /// <summary>
        /// Instance field used to implement the ViewPages4ButtonTip.
        /// </summary>
        private string fViewPages4ButtonTip = cDefaultViewPages4ButtonTip;
        /// <summary>
        /// Instance field used to implement the ViewPages6ButtonTip.
        /// </summary>
        private string fViewPages6ButtonTip = cDefaultViewPages6ButtonTip;
        /// <summary>
        /// Instance field used to implement the FirstPageButtonTip.
        /// </summary>
        private string fFirstPageButtonTip = cDefaultFirstPageButtonTip;
        /// <summary>
        /// Instance field used to implement the PreviousPageButtonTip.
        /// </summary>
        private string fPreviousPageButtonTip = cDefaultPreviousPageButtonTip;
        /// <summary>
        /// Instance field used to implement the NextPageButtonTip.
        /// </summary>
        private string fNextPageButtonTip = cDefaultNextPageButtonTip;
        /// <summary>
        /// Instance field used to implement the LastPageButtonTip.
        /// </summary>
        private string fLastPageButtonTip = cDefaultLastPageButtonTip;
        /// <summary>
        /// Instance field used to implement the PageLabelText.
        /// </summary>
        private string fPageLabelText = cDefaultPageLabelText;
        /// <summary>
        /// Instance field used to implement the CurrentPageTextBoxTip.
        /// </summary>
        private string fCurrentPageTextBoxTip = cDefaultCurrentPageTextBoxTip;
        /// <summary>
        /// Instance field used to implement the OfPagesLabelText.
        /// </summary>
        private string fOfPagesLabelText = cDefaultOfPagesLabelText;

        #endregion

        #region Constructor

        /// <summary>
        /// Constructs an instance of this class with default property values.
        /// </summary>
        internal iGUIStringsPrintPreview()
        {
        }

        #endregion

        #region Properties - Public

        /// <summary>
        /// Gets or sets the text displayed in the print preview window caption.
        /// </summary>
        [DefaultValue(cDefaultCaption)]
        [Description("The text displayed in the print preview window caption.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string Caption
        {
            // The getter returns whatever was last set, null included. Nothing falls back to
            // cDefaultCaption once the field has changed.
            get { return fCaption; }
            // The value is stored without checks, so null or empty text is kept as given. A value
            // equal to the default counts as unchanged: the designer writes nothing for it, and
            // Reset in the property grid restores the default.
            set { fCaption = value; }
        }
        /// <summary>
        /// Gets or sets the Print button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultPrintButtonTip)]
        [Description("The Print button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PrintButtonTip
        {
            // As with Caption, each property below is a plain wrapper over its field, with the
            // same null and DefaultValue rules.
            get { return fPrintButtonTip; }
            // RefreshProperties.Repaint asks the property grid to redraw after an edit. The
            // attribute has no effect outside the designer.
            set { fPrintButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Print Dialog button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultPrintDialogButtonTip)]
        [Description("The Print Dialog button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PrintDialogButtonTip
        {
            // Localizable(true) is set on the class and on each property. A form with Localizable
            // set therefore stores these texts in its per-culture resource files instead of
            // generated code.
            get { return fPrintDialogButtonTip; }
            set { fPrintDialogButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Page Setup button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultPageSetupButtonTip)]
        [Description("The Page Setup button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PageSetupButtonTip
        {
            get { return fPageSetupButtonTip; }
            set { fPageSetupButtonTip = value; }
        }

        /// <summary>
        /// Gets or sets the Zoom in button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultZoomInButtonTip)]
        [Description("The Zoom in button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ZoomInButtonTip
        {
            get { return fZoomInButtonTip; }
            set { fZoomInButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Zoom out button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultZoomOutButtonTip)]
        [Description("The Zoom out button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ZoomOutButtonTip
        {
            get { return fZoomOutButtonTip; }
            set { fZoomOutButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Zoom drop-down button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultZoomDropDownButtonTip)]
        [Description("The Zoom drop-down button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ZoomDropDownButtonTip
        {
            get { return fZoomDropDownButtonTip; }
            set { fZoomDropDownButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Zoom Auto menu item text.
        /// </summary>
        [DefaultValue(cDefaultZoomAutoMenuItemText)]
        [Description("The Zoom Auto menu item text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ZoomAutoMenuItemText
        {
            get { return fZoomAutoMenuItemText; }
            set { fZoomAutoMenuItemText = value; }
        }

        /// <summary>
        /// Gets or sets the View One Page button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultViewPages1ButtonTip)]
        [Description("The View One Page button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ViewPages1ButtonTip
        {
            get { return fViewPages1ButtonTip; }
            set { fViewPages1ButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the View Two Pages button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultViewPages2ButtonTip)]
        [Description("The View Two Pages button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ViewPages2ButtonTip
        {
            get { return fViewPages2ButtonTip; }
            set { fViewPages2ButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the View Three Pages button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultViewPages3ButtonTip)]
        [Description("The View Three Pages button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ViewPages3ButtonTip
        {
            get { return fViewPages3ButtonTip; }
            set { fViewPages3ButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the View Four Pages button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultViewPages4ButtonTip)]
        [Description("The View Four Pages button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ViewPages4ButtonTip
        {
            get { return fViewPages4ButtonTip; }
            set { fViewPages4ButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the View Six Pages button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultViewPages6ButtonTip)]
        [Description("The View Six Pages button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string ViewPages6ButtonTip
        {
            get { return fViewPages6ButtonTip; }
            set { fViewPages6ButtonTip = value; }
        }

        /// <summary>
        /// Gets or sets the First Page button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultFirstPageButtonTip)]
        [Description("The First Page button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string FirstPageButtonTip
        {
            get { return fFirstPageButtonTip; }
            set { fFirstPageButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Previous Page button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultPreviousPageButtonTip)]
        [Description("The Previous Page button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PreviousPageButtonTip
        {
            get { return fPreviousPageButtonTip; }
            set { fPreviousPageButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Next Page button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultNextPageButtonTip)]
        [Description("The Next Page button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string NextPageButtonTip
        {
            get { return fNextPageButtonTip; }
            set { fNextPageButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Last Page button tooltip text.
        /// </summary>
        [DefaultValue(cDefaultLastPageButtonTip)]
        [Description("The Last Page button tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string LastPageButtonTip
        {
            get { return fLastPageButtonTip; }
            set { fLastPageButtonTip = value; }
        }
        /// <summary>
        /// Gets or sets the Page label text.
        /// </summary>
        [DefaultValue(cDefaultPageLabelText)]
        [Description("The Page label text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PageLabelText
        {
            get { return fPageLabelText; }
            set { fPageLabelText = value; }
        }
        /// <summary>
        /// Gets or sets the Current Page textbox tooltip text.
        /// </summary>
        [DefaultValue(cDefaultCurrentPageTextBoxTip)]
        [Description("The Current Page textbox tooltip text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string CurrentPageTextBoxTip
        {
            get { return fCurrentPageTextBoxTip; }
            set { fCurrentPageTextBoxTip = value; }
        }
        /// <summary>
        /// Gets or sets the Of Pages label text.
        /// </summary>
        [DefaultValue(cDefaultOfPagesLabelText)]
        [Description("The Of Pages label text.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string OfPagesLabelText
        {
            get { return fOfPagesLabelText; }
            set { fOfPagesLabelText = value; }
        }

        #endregion
    }
}
