/*
 * Loads the agent zone table for a social year into shared static storage and rebuilds its view.
 * The agency settings for that year decide which of two reads is used.
 */
using CALRIRIA.DATABASE;
using System.Data;
using CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE;
using CALRIRIA.STRUTTURE.InfoDataTable;

using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.DATABASE.Mapping.CMS.APP;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Zonario
    {
        //Dichiarazione attributi

        private static string _GenericError = "";
        private static AgenziaLicenzataria _DatiAziendali = new AgenziaLicenzataria();
        #region METODI

        public static void CaricaDatiTutti(int iAnnoSociale)
        {
            TBL_ZonaAgenti _cZonaAgenti = new TBL_ZonaAgenti();
            _GenericError = "";
            // A non-empty cached table is swapped for a new empty one; the read below replaces it
            // again.
            if (InfoDataTable.DATI.Zonario._DtZonario != null && InfoDataTable.DATI.Zonario._DtZonario.Rows.Count > 0)
                InfoDataTable.DATI.Zonario._DtZonario = new DataTable("zonario");

            // AgenziaLicenzataria is rebuilt for the requested year on every call and kept in a
            // static field.
            _DatiAziendali = new AgenziaLicenzataria(iAnnoSociale.ToString());


            // A GestioneAgenti value of 0 reads the zones alone; any other value uses
            // _GetRecordJoinEditori.
            if (_DatiAziendali.GestioneAgenti == 0)
                InfoDataTable.DATI.Zonario._DtZonario = _cZonaAgenti._GetRecord(_cZonaAgenti, false, "", ref _GenericError);
            else
                InfoDataTable.DATI.Zonario._DtZonario = _cZonaAgenti._GetRecordJoinEditori(_cZonaAgenti, false, "", ref _GenericError);
           
                InfoDataTable.DATI.Zonario._DwZonario = InfoDataTable.DATI.Zonario._DtZonario.AsDataView();

            return;
        }
        #endregion
    }
}
