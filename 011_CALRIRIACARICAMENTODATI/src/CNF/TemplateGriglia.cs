/*
 * Loads the grid template configuration into shared static storage and builds a DataView over it
 * for other code to filter and read.
 */
using CALRIRIA.DATABASE;
using System.Data;
using CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE.InfoDataTable;

using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI.CNF
{
    public class TemplateGriglia
    {
        
        #region ATTRIBUTI
        private static string _GenericError = "";
        private static CNF_TemplateGriglia _cTemplateGriglia = new CNF_TemplateGriglia();
        #endregion

        #region METODI
        public static void CaricaTemplateGriglia()
        {
            _GenericError = "";
            // Any error text goes only to the private _GenericError, which nothing here exposes,
            // so callers cannot see a failed read.
            InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia = _cTemplateGriglia._GetRecord(_cTemplateGriglia, ref _GenericError);

           

            InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DwGriglia = InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia.AsDataView();
           

            return;
        }

        #endregion
    }
}
