using System.ComponentModel;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Represents a container for the strings used in the warnings.
    /// </summary>
    [Localizable(true)]
    public sealed class iGUIStringsWarnings
    {
        #region Localizable Strings - Private

        /// <summary>
        /// This caption is shared by every warning box, so one translation covers all of them.
        /// </summary>
        private const string cDefaultCaption = "Print Manager";
        /// <summary>
        /// This text is phrased as a question that yes or no answers, and a translation should stay
        /// one.
        /// </summary>
        private const string cDefaultPageMarginsOutOfPrintableArea = "The page margins are out of the printable area. Print the grid anyway?";

        #endregion

        #region Internal Members

        /// <summary>
        /// Instance field used to implement the Caption.
        /// </summary>
        private string fCaption = cDefaultCaption;
        /// <summary>
        /// Instance field used to implement the PageMarginsOutOfPrintableArea.
        /// </summary>
        private string fPageMarginsOutOfPrintableArea = cDefaultPageMarginsOutOfPrintableArea;

        #endregion

        #region Constructor

        /// <summary>
        /// Constructs an instance of this class with default property values.
        /// </summary>
        internal iGUIStringsWarnings()
        {
        }

        #endregion

        #region Properties - Public

        /// <summary>
        /// Gets or sets the text displayed in the caption of all warnings.
        /// </summary>
        [DefaultValue(cDefaultCaption)]
        [Description("The text displayed in the caption of all warnings.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string Caption
        {
            get { return fCaption; }
            // The value is stored as given, null included. Setting the default text again makes
            // the designer treat it as unchanged and write nothing for it.
            set { fCaption = value; }
        }
        /// <summary>
        /// Gets or sets the warning displayed when the page margins are out of the printable area.
        /// </summary>
        [DefaultValue(cDefaultPageMarginsOutOfPrintableArea)]
        [Description("The warning displayed when the page margins are out of the printable area.")]
        [RefreshProperties(RefreshProperties.Repaint)]
        [Localizable(true)]
        public string PageMarginsOutOfPrintableArea
        {
            get { return fPageMarginsOutOfPrintableArea; }
            set { fPageMarginsOutOfPrintableArea = value; }
        }

        #endregion
    }
}
