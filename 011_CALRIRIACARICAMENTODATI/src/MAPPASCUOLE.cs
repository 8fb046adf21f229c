/*
 * Loads the listed TBL_MappaScuola columns into InfoDataTable.DATI.MappaScuola and builds its
 * view. The rows are limited to the connected user's ZonaAgenti schools when the current-year zone
 * table has rows.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using static CALRIRIA.STRUTTURE.Utente;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class MappaScuole
    {
        private static string _GenericError = "";

        public static void CaricaMappaScuola()
        {
            string iFields = @"IdMappaScuola , CodScuola , TipoScuola , CodSpr , CodSpe , Sezione , Classe 
        , Alunni , Suffisso , Licei , Classico , TipoInserimento 
        , NumDelibera , DataDelibera , CausaleSforamento , TestoMotivo , FlagTetto , TettoSpesa , Spesa 
        , AlunniNonVedenti , AlunniIpovedenti , AlunniDislessici , Cod_Tet , NProt , DataProt ";
            // ' 1=1' keeps the filter valid when no restriction applies. The restriction depends
            // on the zone table having rows, not on the sub-agent flag, and IdLogin is
            // concatenated into the SQL text.
            string iFiltro = " 1=1";
            //COSTRUISCO IL FILTRO IN BASE ALL'EVENTUALE PRESENZA DI UN ZONARIO:
            if (CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente != null
                && CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente.Rows.Count > 0)
            {
                iFiltro = " CodScuola IN (" +
               @"Select CodMeccanografico from ZonaAgenti
                  Where IdSubAgente=" + UtenteConnesso.IdLogin +
               @")";
            }

            _GenericError = "";
            if (InfoDataTable.DATI.MappaScuola._DtMappaScuola != null
                && InfoDataTable.DATI.MappaScuola._DtMappaScuola.Rows.Count > 0)
            {
                InfoDataTable.DATI.MappaScuola._DtMappaScuola.Clear();
                InfoDataTable.DATI.MappaScuola._DwMappaScuola = null;
            }
            TBL_MappaScuola _cMappaScuola = new TBL_MappaScuola();

            // Passes the field list, the filter, an empty third argument and "Sezione,Classe"; the
            // old table was cleared first only when it had rows.
            InfoDataTable.DATI.MappaScuola._DtMappaScuola =
                _cMappaScuola._GetParametrico(iFields, iFiltro, "", "Sezione,Classe"
                , ref _GenericError);

            InfoDataTable.DATI.MappaScuola._DwMappaScuola =
                InfoDataTable.DATI.MappaScuola._DtMappaScuola.AsDataView();
        }
    }
}
