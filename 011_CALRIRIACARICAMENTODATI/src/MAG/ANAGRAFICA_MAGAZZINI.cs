/*
 * Loads the MAG_ANAGRAFICA_MAGAZZINI records into the shared Anagrafica_Magazzino table, then
 * rebuilds the view over it, returning any error text through iErrore.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.MAG;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;


namespace CALRIRIA.CARICAMENTODATI.MAG
{
    public class ANAGRAFICA_MAGAZZINI
    {
        public static void CaricaDati(ref string iErrore)
        {

            CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ANAGRAFICA_MAGAZZINI DTable = new MAG_ANAGRAFICA_MAGAZZINI();
            // Unlike most loaders here, this _GetRecord call passes a bool, false, ahead of the
            // error reference.
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini = DTable._GetRecord(DTable, false, ref iErrore);

            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DwElencoMagazzini = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini.AsDataView();
        }
    }


   
}
