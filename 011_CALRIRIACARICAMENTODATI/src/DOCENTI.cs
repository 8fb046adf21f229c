/*
 * Loads records from TBL_DOCENTE, TBL_DOCENTE_NOTE and TBL_DOCENTEMAPPA. CaricaTuttiiDocenti fills
 * the shared InfoDataTable.DATI.Docenti table and view, while the other query methods return their
 * DataTable to the caller. Each class keeps its own static error string, reset at the start of
 * every call.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class DocentiNote
    {
        private static string _GenericError = "";
        static TBL_DOCENTE_NOTE _CDocenti = new TBL_DOCENTE_NOTE();
        public static DataTable CaricaTuttiiDocentiNote(string iOrderBy)
        {
            _GenericError = "";
            DataTable dtDocentiGetted = _CDocenti._getRecord(_CDocenti, iOrderBy, ref _GenericError);
            try
            {
                return dtDocentiGetted;
            }
            catch { return null; }
        }
    }
    public class Docenti
    {
        private static string _GenericError = "";
        static TBL_DOCENTE _CDocenti = new TBL_DOCENTE();
        /// <summary>
        /// If building the view throws, for example because the query returned null, the exception
        /// is swallowed and the view keeps its previous value.
        /// </summary>
        public static void CaricaTuttiiDocenti(string iOrderBy)
        {
            _GenericError = "";
            InfoDataTable.DATI.Docenti._DtDocenti =
                _CDocenti._GetRecordMappaIstituti(_CDocenti, false, iOrderBy, ref _GenericError);
            try
            {
                InfoDataTable.DATI.Docenti._DwDocenti = InfoDataTable.DATI.Docenti._DtDocenti.AsDataView();
            }
            catch { }
        }
        public static DataTable CaricaTuttiiDocentiByCodiceScuola(string iCodiceScuola, string iOrderBy)
        {
            _GenericError = "";
            // Replaces the shared static _CDocenti with a new instance on every call, so later
            // calls to CaricaTuttiiDocenti use that new instance.
            _CDocenti = new TBL_DOCENTE();
            return
                _CDocenti._GetRecordMappaIstituti_ByCodiceScuola(_CDocenti, iCodiceScuola, false, iOrderBy, ref _GenericError);

        }
        public static DataTable MappaScuolaDocente(string CodiceDocente)
        {
            _GenericError = "";
            // A new TBL_DOCENTEMAPPA is created per call; nothing is cached between calls.
            TBL_DOCENTEMAPPA _CDocenteMappa = new TBL_DOCENTEMAPPA();
            return _CDocenteMappa._GetMappaScuolaByDocente(CodiceDocente, ref _GenericError);
        }
        /// <summary>
        /// Replaces the caller's reference with a new empty table named Classi that has eight
        /// columns: Classe is typed Int32 and the rest are String. Any table the caller held before
        /// is not modified.
        /// </summary>
        public static void CostruisciDataTableClassi(ref DataTable iDtClassiMappa)
        {
            iDtClassiMappa = new DataTable("Classi");

            iDtClassiMappa.Columns.Add("Codice", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("Classe", System.Type.GetType("System.Int32"));
            iDtClassiMappa.Columns.Add("Sez", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("CodSperimentazione", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("CodSpecializzazione", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("TipoSpecializzazine", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("CodMateria", System.Type.GetType("System.String"));
            iDtClassiMappa.Columns.Add("Materia", System.Type.GetType("System.String"));
        }
    }
}
