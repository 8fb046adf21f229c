using System.ComponentModel;
using System.ComponentModel.Design.Serialization;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// This holds the word written for Color.Empty, which is matched back ignoring case.
    /// </summary>
    internal class iGConvertersStrings
    {
        /// <summary>
        /// Localizable strings used in the design-time.
        /// </summary>
        public const string cEmpty = "Empty";
    }
}
