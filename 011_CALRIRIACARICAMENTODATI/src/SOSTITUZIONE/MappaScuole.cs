/*
 * Loads the school map for replacement reports into a shared static table and view, sorted by
 * Sezione then Classe. When current-year zone rows exist, the rows are limited to the connected
 * user's schools. Unlike the other loaders, a failed read throws.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;
using CALRIRIA.STRUTTURE.InfoDataTable.SOSTITUZIONE;
using static CALRIRIA.STRUTTURE.Utente;
using XmlConfig = CALRIRIA.STRUTTURE.XmlConfig;
using System.Data;
using System.Linq;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI.SOSTITUZIONE
{
    public class MappaScuole
    {

        private static string _GenericError = "";

        #region METODI

        public static void CaricaMappaScuola()
        {
            string strCampi = "[TipoScuola],[CodScuola],[Classe],[Sezione] ,[CodSpr],[CodSpe],[Spesa],[FlagTetto]  ,[Alunni],[AlunniNonVedenti],[AlunniIpovedenti]  ,[AlunniDislessici],[Cod_Tet],[CLIID] ";
            // ISNULL turns a missing Tipo into the text INSERITE, so the Tipo column never holds
            // null in the result.
            string strCampiRipartizione = "[TipoScuola],[CodScuola],[Classe],[Sezione] ,[CodSpr],[CodSpe],[Spesa],[FlagTetto]  ,[Alunni],[AlunniNonVedenti],[AlunniIpovedenti]  ,[AlunniDislessici],[Cod_Tet],[CLIID],isnull(Tipo,'INSERITE') Tipo ";

            // Example: with zone rows present and IdLogin 7, the condition becomes CodScuola IN
            // (Select CodMeccanografico from ZonaAgenti Where IdSubAgente=7); otherwise 1=1 keeps
            // every row.
            string strCondizione = "1=1";
            //CONTROLLO FILTRI SUBAGENTI
            if (InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente != null && InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente.Rows.Count > 0)
                strCondizione = @" CodScuola IN (
                Select CodMeccanografico from ZonaAgenti 
                  Where IdSubAgente=" + UtenteConnesso.IdLogin + @"
               )";

            _GenericError = "";
            if (InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola != null && InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola.Rows.Count > 0)
            {
                InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola.Clear();
                InfoDataTable.SOSTITUZIONE.MappaScuola._DwMappaScuola = null;
            }
            _GenericError = "";
            TBL_Report_MappaScuola_A_SOSTITUZIONE _MS = new TBL_Report_MappaScuola_A_SOSTITUZIONE();
            InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola = _MS._GetParametrico(strCampiRipartizione, strCondizione,"", "Sezione,Classe", ref _GenericError);
            // Throws DataException when an error is reported or no table comes back, so callers
            // must catch it. By then the old table may have been cleared and the view left null.
            if (!string.IsNullOrEmpty(_GenericError) || InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola == null)
                throw new DataException(_GenericError);
            InfoDataTable.SOSTITUZIONE.MappaScuola._DwMappaScuola = InfoDataTable.SOSTITUZIONE.MappaScuola._DtMappaScuola.AsDataView();


            return;
        }
        #endregion
    }
}
