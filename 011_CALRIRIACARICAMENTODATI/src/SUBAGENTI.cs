/*
 * Loads records from TBL_ANAGRAFICA_SUBAGENTE and TBL_Parametri_Provvigioni into
 * InfoDataTable.DATI.AgenzieSubAgenti, with a view for each, using two instances shared by all
 * methods. One query returns its result directly instead.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class SubAgenti
    {
        private static string _GenericError = "";
        static TBL_ANAGRAFICA_SUBAGENTE _cAnagraficaSubAgenti = new TBL_ANAGRAFICA_SUBAGENTE();
        static TBL_Parametri_Provvigioni _cParametriProvvigioni = new TBL_Parametri_Provvigioni();

        /// <summary>
        /// Returns the result to the caller; passes "" and true along with the id.
        /// </summary>
        public static DataTable CaricaCodiceSedeSubAgente(int idsubAgente)
        {
            _GenericError = "";
            return _cAnagraficaSubAgenti.Get_RecordSedeSubAgente(idsubAgente, "", true, ref _GenericError);
        }
        /// <summary>
        /// The flag is negated before the call: true here sends false, so the callee's argument has
        /// the opposite sense of iFlagCaricaStoricizzati.
        /// </summary>
        public static void CaricaTuttiiSubAgenti(bool iFlagCaricaStoricizzati)
        {
            _GenericError = "";
            InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti =
                _cAnagraficaSubAgenti._GetRecord(_cAnagraficaSubAgenti, "", !iFlagCaricaStoricizzati, ref _GenericError);

            InfoDataTable.DATI.AgenzieSubAgenti._DwSubAgenti = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.AsDataView();
        }
        /// <summary>
        /// Same negation as above, here for the _GetRecordConZonario query.
        /// </summary>
        public static void CaricaTuttiiSubAgenticonZonario(bool iFlagCaricaStoricizzati)
        {
            _GenericError = "";
            InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario =
             _cAnagraficaSubAgenti._GetRecordConZonario(_cAnagraficaSubAgenti, "", !iFlagCaricaStoricizzati, ref _GenericError);

            InfoDataTable.DATI.AgenzieSubAgenti._DwSubAgenticonZonario =
                InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.AsDataView();
        }
        /// <summary>
        /// Passes false and "" and replaces the shared table and view without clearing the previous
        /// ones.
        /// </summary>
        public static void CaricaProvvigioni()
        {
            _GenericError = "";
            InfoDataTable.DATI.AgenzieSubAgenti._DtParametriProvvigioni = _cParametriProvvigioni._GetRecord(_cParametriProvvigioni, false, "", ref _GenericError);
            InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni = InfoDataTable.DATI.AgenzieSubAgenti._DtParametriProvvigioni.AsDataView();
        }
    }
}
