/*
 * Loads the MAG_ARTICOLI records into the shared Articoli table and rebuilds the view over it,
 * with any error text reaching the caller through iErrore.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.MAG;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;


namespace CALRIRIA.CARICAMENTODATI.MAG
{
    public class ARTICOLI
    {
        public static void CaricaDati(ref string iErrore)
        {

            CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ARTICOLI DTable = new MAG_ARTICOLI();
            // Passes the string CODICEBARRA as an extra argument before the error reference.
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli = DTable._GetRecord(DTable, "CODICEBARRA", ref iErrore);

            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli.AsDataView();
        }
    }
}
