/*
 * Loads the MAG_MOVIMENTI_MAG records into the shared Movimenti table and rebuilds its view,
 * returning any error text through iErrore.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.MAG;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;

namespace CALRIRIA.CARICAMENTODATI.MAG
{
    public class MOVIMENTI
    {
        public static void CaricaDati(ref string iErrore)
        {

            CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_MOVIMENTI_MAG DTable = new MAG_MOVIMENTI_MAG();
            // An empty string fills the extra string argument of this _GetRecord overload.
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Movimenti._DtElencomovimenti = DTable._GetRecord(DTable,"", ref iErrore);

            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Movimenti._DwElencomovimenti = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Movimenti._DtElencomovimenti.AsDataView();
        }
    }
}
