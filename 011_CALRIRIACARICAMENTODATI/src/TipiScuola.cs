/*
 * Loads school types into shared static tables with a view over each: either all types, or only
 * those the agency flags enable, both sorted by DescTipoScuola. Both loaders share one mapping
 * instance and write errors to a private field that nothing here exposes.
 */
using CALRIRIA.DATABASE;
using System.Data;
using CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE;
using CALRIRIA.STRUTTURE.InfoDataTable;

using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class TipiScuola
    {
        private static string _GenericError = "";
        private static CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_TipiScuola _cTipoScuola = new CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_TipiScuola();
        public static void CaricaDatiTutti()
        {
            _GenericError = "";               
            InfoDataTable.DATI.TipiScuola._DttTipiScuola = _cTipoScuola._GetRecord(_cTipoScuola, false, "DescTipoScuola", ref _GenericError);
            InfoDataTable.DATI.TipiScuola._DwTipiScuola = InfoDataTable.DATI.TipiScuola._DttTipiScuola.AsDataView();
            return;
        }

        public static void CaricaDatiAgenzia()
        {
            _GenericError = "";
            // The three TipoScuola.AgenziaFlag values ScuoleSU, ScuoleMM and ScuoleEE are read at
            // call time, so the result follows their current values.
            InfoDataTable.DATI.TipiScuola._DttTipiScuolaAgenzia = _cTipoScuola._GetRecordAgenzia(_cTipoScuola,TipoScuola.AgenziaFlag.ScuoleSU,TipoScuola.AgenziaFlag.ScuoleMM,TipoScuola.AgenziaFlag.ScuoleEE ,"DescTipoScuola", ref _GenericError);
            InfoDataTable.DATI.TipiScuola._DwTipiScuolaAgenzia = InfoDataTable.DATI.TipiScuola._DttTipiScuolaAgenzia.AsDataView();
            return;
        }


    }
}
