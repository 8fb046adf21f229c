/*
 * Loads the TBL_GruppiEditoriali records, requested with false and " RAGGEDIT", into
 * InfoDataTable.DATI.GruppiEditoriali and builds the view over them; each call uses a new
 * TBL_GruppiEditoriali and records any error in the static _GenericError.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class GruppiEditoriali
    {
        private static string _GenericError = "";

        public static void CaricaDati()
        {
            _GenericError = "";
            TBL_GruppiEditoriali cGruppi = new TBL_GruppiEditoriali();

            InfoDataTable.DATI.GruppiEditoriali._DtGruppiEditoriali =
                cGruppi._GetRecord(cGruppi, false, " RAGGEDIT", ref _GenericError);

            InfoDataTable.DATI.GruppiEditoriali._DwGruppiEditoriali =
                InfoDataTable.DATI.GruppiEditoriali._DtGruppiEditoriali.AsDataView();
        }
    }
}
