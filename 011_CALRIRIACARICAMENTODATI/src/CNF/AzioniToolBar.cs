/*
 * Loads the toolbar action records through the CNF_Azioni_ToolBar mapping into the shared static
 * Azioni table, then builds a DataView over that same table, so readers of _DwAzioniToolBar see
 * the rows just loaded.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using CALRIRIA.STRUTTURE.InfoDataTable.CNF;


namespace CALRIRIA.CARICAMENTODATI.CNF
{
    public class AzioniToolBar
    {

        private static string _GenericError = "";


        public static void CaricatoolBar()
        {

            CALRIRIA.DATABASE.Mapping.DATI.CNF.CNF_Azioni_ToolBar oAzioniToolBar = new CNF_Azioni_ToolBar();

           // Cleared before each load so text from an earlier call is not carried into this one.
           _GenericError = "";
            CALRIRIA.STRUTTURE.InfoDataTable.CNF.ToolBar.Azioni._DtAzioniToolBar = oAzioniToolBar._GetRecord(oAzioniToolBar, ref _GenericError);

            CALRIRIA.STRUTTURE.InfoDataTable.CNF.ToolBar.Azioni._DwAzioniToolBar = CALRIRIA.STRUTTURE.InfoDataTable.CNF.ToolBar.Azioni._DtAzioniToolBar.AsDataView();
        }
    }
}
