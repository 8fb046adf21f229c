using System;
using System.Drawing;
using System.ComponentModel;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Contains the properties of a band section.
    /// </summary>
    /// <include file='Documentation/PrintManagerDoc.xml' path='class[@name="iGPageBandSection"]/docs/*'/>
    public class iGPageBandSection
    {
        #region Data members

        private Font fFont;
        private string fText;

        #endregion
        #region Init

        /// <summary>
        /// Created only by the owning band; a new section has no font and no text, so it prints
        /// nothing until Text is set.
        /// </summary>
        internal iGPageBandSection()
        {
        }

        #endregion
        #region Methods

        internal string GetTextToPrint(int pageNumber, int pageCount)
        {
            // Null or empty text returns null rather than an empty string, so callers can tell
            // that there is nothing to draw.
            if (fText == null || fText.Length == 0)
            {
                return null;
            }

            // Placeholders are case-sensitive literal tags. With pageNumber 3 and pageCount 10,
            // "Page %[PageNumber] of %[PageCount]" becomes "Page 3 of 10". These tags must stay in
            // step with the constants in iGPageBand.
            return fText.Replace("%[PageNumber]", pageNumber.ToString()).
                Replace("%[PageCount]", pageCount.ToString());
        }

        #endregion
        #region Properties

        /// <summary>
        /// Determines the font which the text of the section is printed with.
        /// </summary>
        [Description("Determines the font which the text of the section is printed with.")]
        [DefaultValue(null)]
        [RefreshProperties(RefreshProperties.All)]
        public Font Font
        {
            get { return fFont; }
            set { fFont = value; }
        }

        /// <summary>
        /// The text to be printed in the section.
        /// </summary>
        /// <include file='Documentation/PrintManagerDoc.xml' path='class/property[@name="Text"]/*'/>
        [Description("The text to be printed in the section.")]
        [DefaultValue(null)]
        [TypeConverter(typeof(iGStringConverter))]
        [RefreshProperties(RefreshProperties.All)]
        public string Text
        {
            get { return fText; }
            set { fText = value; }
        }

        #endregion
    }
}
