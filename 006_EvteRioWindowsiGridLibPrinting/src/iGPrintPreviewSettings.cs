/*
 * Holds the starting window state and zoom for a print preview window, which default to Normal and
 * Auto. Each property has its own ShouldSerialize and Reset methods and a DefaultValue attribute,
 * and all of them use the same constants. As a result, the designer writes a value only when it
 * differs from the default, and resetting puts that default back.
 */
using System.Windows.Forms;
using System.ComponentModel;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Contains initial settings of the print preview window.
    /// </summary>
    /// <threadsafety static="true" instance="false"/>
    public class iGPrintPreviewSettings
    {
        #region Data members

        private FormWindowState fWindowState;
        private iGPrintPreviewZoom fZoom;

        /// <summary>
        /// These constants feed the constructor, the DefaultValue attributes, ShouldSerialize and
        /// Reset, so changing one constant updates all four together.
        /// </summary>
        private const FormWindowState cDefaultWindowState = FormWindowState.Normal;
        private const iGPrintPreviewZoom cDefaultZoom = iGPrintPreviewZoom.Auto;

        #endregion
        #region Init

        /// <summary>
        /// The constructor is internal, so only code inside this assembly can create instances.
        /// </summary>
        internal iGPrintPreviewSettings()
        {
            fWindowState = cDefaultWindowState;
            fZoom = cDefaultZoom;
        }

        #endregion
        #region Methods

        #region <serialize and initialize methods>

        private bool ShouldSerializeWindowState()
        {
            // Returns false for the default Normal state, so the designer writes nothing for it.
            return (fWindowState != cDefaultWindowState);
        }

        private bool ShouldSerializeZoom()
        {
            return (fZoom != cDefaultZoom);
        }

        private void ResetWindowState()
        {
            fWindowState = cDefaultWindowState;
        }

        private void ResetZoom()
        {
            fZoom = cDefaultZoom;
        }

        #endregion

        #endregion
        #region Properties

        /// <summary>
        /// Specifies the initial state of the print preview window.
        /// </summary>
        /// <include file='Documentation/CommonClassesDoc.xml' path='class/property[@name="WindowState"]/*'/>
        [Description("Specifies the initial state of the print preview window.")]
        [DefaultValue(cDefaultWindowState)]
        public FormWindowState WindowState
        {
            get { return fWindowState; }
            // Any FormWindowState value is stored without a check.
            set { fWindowState = value; }
        }

        /// <summary>
        /// Specifies the initial zoom factor in the print preview window.
        /// </summary>
        /// <include file='Documentation/CommonClassesDoc.xml' path='class/property[@name="Zoom"]/*'/>
        [Description("Specifies the initial zoom factor in the print preview window.")]
        [DefaultValue(cDefaultZoom)]
        public iGPrintPreviewZoom Zoom
        {
            get { return fZoom; }
            // Stored as given, with no range check on the enum value.
            set { fZoom = value; }
        }

        #endregion
    }
}
