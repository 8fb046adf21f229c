/*
 * Models a header or footer band as three text sections (left, middle and right) plus an indent.
 * The indent given to the internal constructor becomes both the current value and the per-instance
 * default, so ShouldSerializeIndent and ResetIndent compare against it and restore it. The section
 * objects are created once and exposed through getters only, and the designer serializes their
 * contents. Their ShouldSerialize and Reset calls go to iGSerializeManager. HasPageCountTag
 * searches all three section texts for the page-count placeholder.
 */
using System;
using System.ComponentModel;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Contains the properties of a header or a footer band.
    /// </summary>
    /// <include file='Documentation/PrintManagerDoc.xml' path='class[@name="iGPageBand"]/docs/*'/>
    public class iGPageBand
    {
        #region Constants

        /// <summary>
        /// iGPageBandSection.GetTextToPrint replaces these same literal strings, so if one side
        /// changes, HasPageCountTag can disagree with what is printed.
        /// </summary>
        private const string cPageCountTag = "%[PageCount]";
        private const string cPageNumberTag = "%[PageNumber]";

        #endregion
        #region Data members

        #region Defaults

        /// <summary>
        /// Only the Indent setter checks for negative values, so constructor callers must pass
        /// non-negative fields themselves.
        /// </summary>
        private iGIndent fIndent;

        /// <summary>
        /// A readonly field rather than a const, because each band takes its default from its
        /// constructor argument, so two bands can have different defaults.
        /// </summary>
        readonly private iGIndent cDefaultIndent;

        #endregion

        #region Sections

        /// <summary>
        /// Created eagerly and never replaced, since the properties have no setter, so the three
        /// section properties never return null.
        /// </summary>
        private iGPageBandSection fLeftSection = new iGPageBandSection();
        private iGPageBandSection fMiddleSection = new iGPageBandSection();
        private iGPageBandSection fRightSection = new iGPageBandSection();

        #endregion

        #endregion
        #region Init

        internal iGPageBand(iGIndent indent)
        {
            fIndent = indent;
            cDefaultIndent = indent;
        }

        #endregion
        #region Methods

        #region <serialize and initialize methods>

        /// <summary>
        /// The designer finds ShouldSerializeX and ResetX methods by naming convention through
        /// reflection, which is why they work even though they are private.
        /// </summary>
        private bool ShouldSerializeLeftSection()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(LeftSection);
        }

        private bool ShouldSerializeMiddleSection()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(MiddleSection);
        }

        private bool ShouldSerializeRightSection()
        {
            return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(RightSection);
        }

        /// <summary>
        /// The indent is written out only when it differs from the value the constructor received.
        /// </summary>
        private bool ShouldSerializeIndent()
        {
            return !fIndent.Equals(cDefaultIndent);
        }

        private void ResetLeftSection()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(LeftSection);
        }

        private void ResetMiddleSection()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(MiddleSection);
        }

        private void ResetRightSection()
        {
            iGInternalInfrastructure.iGSerializeManager.Reset(RightSection);
        }

        /// <summary>
        /// Restores the constructor's value directly, with no range check.
        /// </summary>
        private void ResetIndent()
        {
            fIndent = cDefaultIndent;
        }
        
        #endregion

        #endregion
        #region Properties

        /// <summary>
        /// Specifies the text that is displayed on the left side of the band.
        /// </summary>
        [Description("Specifies the text that is displayed on the left side of the band.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [RefreshProperties(RefreshProperties.All)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v5.0, Version=5.0.0.0")]
        public iGPageBandSection LeftSection
        {
            get { return fLeftSection; }
        }

        /// <summary>
        /// Specifies the text that is displayed in the centre of the band.
        /// </summary>
        [Description("Specifies the text that is displayed in the centre of the band.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [RefreshProperties(RefreshProperties.All)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v5.0, Version=5.0.0.0")]
        public iGPageBandSection MiddleSection
        {
            get { return fMiddleSection; }
        }

        /// <summary>
        /// Specifies the text that is displayed on the right side of the band.
        /// </summary>
        [Description("Specifies the text that is displayed on the right side of the band.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [RefreshProperties(RefreshProperties.All)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v5.0, Version=5.0.0.0")]
        public iGPageBandSection RightSection
        {
            get { return fRightSection; }
        }

        /// <summary>
        /// Determines the gaps between the band sides and page margins or other document elements. The
        /// indents are specified in display coordinates (1 display pixel = 1/100 inch).
        /// </summary>
        /// <exception cref="ArgumentOutOfRangeException">One of the reasons: <br />
        /// - one of the indent fields is less that zero.</exception>
        /// <copy from="Indent" />
        /// <include file='Documentation/PrintManagerDoc.xml' path='class/property[@name="Indent"]/*'/>
        [Description("Determines the gaps between the band sides and page margins or " +
            "other document elements. The indents are specified in display coordinates (1 display " +
            "pixel = 1/100 inch).")]
        [RefreshProperties(RefreshProperties.All)]
        public iGIndent Indent
        {
            get { return fIndent; }
            set 
            {
                // An indent with Left = -1 throws here and leaves the old value in place, while an
                // all-zero indent is accepted.
                if (value.Left < 0 || value.Right < 0 || value.Top < 0 || value.Bottom < 0)
                {
                    throw new ArgumentOutOfRangeException("Indent", 
                        "All the fields of the indent should be specified and should be greater than or equal to zero");
                }
                
                fIndent = value;
            }
        }
		
        /// <summary>
        /// A middle section text of "Page %[PageNumber] of %[PageCount]" makes this true, and null
        /// section texts are skipped rather than searched.
        /// </summary>
        internal bool HasPageCountTag
        {
            get 
            {
                return (fLeftSection.Text != null && fLeftSection.Text.IndexOf(cPageCountTag) >= 0) ||
                    (fMiddleSection.Text != null && fMiddleSection.Text.IndexOf(cPageCountTag) >= 0) ||
                    (fRightSection.Text != null && fRightSection.Text.IndexOf(cPageCountTag) >= 0);
            }
        }

        #endregion
    }
}
