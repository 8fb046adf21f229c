/*
 * Provides two static autocomplete string lists for municipalities, one of ids and one of
 * descriptions, each a single instance shared by every form that reads it.
 */
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.InfoCollectionString.ObtaFen
{
    public struct Comuni
    {
        #region Autocompletamento Textbox
        public static AutoCompleteStringCollection AutocompletamentoIdComuni = new AutoCompleteStringCollection();
        public static AutoCompleteStringCollection AutocompletamentoDescrizioneComuni = new AutoCompleteStringCollection();
        #endregion
    }//END STRUCT
}//END NAMESPACE
