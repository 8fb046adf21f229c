using System;
using System.ComponentModel;
using static EvteRio.Windows.iGridLib.iGInternalInfrastructure;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Represents a container of the strings used in the iGPrintManager class at the runtime.
    /// </summary>
    [Localizable(true)]
    public sealed class iGUIStrings
    {
        #region Internal Members

        /// <summary>
        /// Instance field used to implement the PrintPreview property exposed by it.
        /// </summary>
        private iGUIStringsPrintPreview fUIStringsPrintPreview = new iGUIStringsPrintPreview();
        /// <summary>
        /// Instance field used to implement the Warnings property exposed by it.
        /// </summary>
        private iGUIStringsWarnings fUIStringsWarnings = new iGUIStringsWarnings();

        #endregion

        #region Constructor

        /// <summary>
        /// Constructs an instance of this class with default property values.
        /// </summary>
        internal iGUIStrings()
        {
        }

        #endregion

        #region Properties - Public

        /// <summary>
        /// Gets the iGUIStringsPrintPreview instance used in the PrintPreview.
        /// </summary>
        [Description("The strings used in the print preview window.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v5.0, Version=5.0.0.0")]
        [Localizable(true)]
        public iGUIStringsPrintPreview PrintPreview
        {
            // This property is get-only and backed by a field filled at construction, so callers
            // and the designer edit the existing object in place. Content visibility tells the
            // designer to write its properties rather than assign a new instance.
            get { return fUIStringsPrintPreview; }
        }

        /// <summary>
        /// Gets the iGUIStringsWarnings instance used in the iGUIStrings.
        /// </summary>
        [Description("The strings used in the warnings.")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v5.0, Version=5.0.0.0")]
        [Localizable(true)]
        public iGUIStringsWarnings Warnings
        {
            get { return fUIStringsWarnings; }
        }

        #endregion

        #region Methods - Public

        #region Serialization

        // Serialization uses the naming pattern:
        // [PropertyName][MethodNamePattern].
        // It makes code generator and serialization code to work
        // even if the method at runtime was not called or the method
        // was called but there were no chanages made.

        private bool ShouldSerializePrintPreview()
        {
            // These private methods are found by name through the ShouldSerialize<Property> and
            // Reset<Property> pattern, so they are still used. Renaming them or the property
            // breaks designer serialization and the property grid Reset command.
            return iGSerializeManager.ShouldSerialize((object)this.PrintPreview);
        }

        /// <summary>
        /// Reset keeps the same instance and passes it on, since the property has no setter.
        /// </summary>
        private void ResetPrintPreview()
        {
            iGSerializeManager.Reset((object)this.PrintPreview);
        }

        private bool ShouldSerializeWarnings()
        {
            return iGSerializeManager.ShouldSerialize((object)this.Warnings);
        }

        private void ResetWarnings()
        {
            iGSerializeManager.Reset((object)this.Warnings);
        }

        #endregion

        #endregion

    }
}
