/*
 * Provides three static autocomplete string lists for provinces, by id, description and Targa;
 * each is created once when the type initializes and is shared by every form that reads it.
 */
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.InfoCollectionString.ObtaFen
{
    public struct Province
    {
        #region Autocompletamento Textbox
        public static AutoCompleteStringCollection AutocompletamentoIdProvince = new AutoCompleteStringCollection();
        public static AutoCompleteStringCollection AutocompletamentoDescrizioneProvince = new AutoCompleteStringCollection();
        public static AutoCompleteStringCollection AutocompletamentoTargaProvince = new AutoCompleteStringCollection();
        #endregion
    }//END STRUCT
}//END NAMESPACE
