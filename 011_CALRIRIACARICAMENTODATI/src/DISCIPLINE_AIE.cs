/*
 * Loads the TBL_DISCIPLINE_AIE records, requested with false and "Descrizione", into
 * InfoDataTable.DATI.DisciplineAie and builds the view other code reads; a query error stays in
 * the private static _GenericError.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Discipline_AIE
    {
        private static string _GenericError = "";
        private static TBL_DISCIPLINE_AIE _cDisciplineAie = new TBL_DISCIPLINE_AIE();
        public static void CaricaDati()
        {
            _GenericError = "";

            InfoDataTable.DATI.DisciplineAie._DtDiscipline =
                _cDisciplineAie._GetRecord(_cDisciplineAie, false, "Descrizione", ref _GenericError);

            InfoDataTable.DATI.DisciplineAie._DwDiscipline =
                InfoDataTable.DATI.DisciplineAie._DtDiscipline.AsDataView();
        }
    }
}
