/*
 * Fills the shared Decodica table from the CNF_DECODIFICA_TAB_MAGAZZINO mapping and then rebuilds
 * its DataView, handing any error text back to the caller through iErrore.
 */
using System.Data;
using CALRIRIA.STRUTTURE.InfoDataTable.CNF;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;

namespace CALRIRIA.CARICAMENTODATI.CNF
{
    public class DecodificaTabelleMagazzino
    {
        public static void CaricaDati(ref string iErrore)
        {

            CNF_DECODIFICA_TAB_MAGAZZINO DTable = new CNF_DECODIFICA_TAB_MAGAZZINO();
            CALRIRIA.STRUTTURE.InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DtDecodicaTabelle = DTable._GetRecord(DTable, ref iErrore);

            // Built after the table is assigned, so the view wraps the new table rather than the
            // previous one.
            CALRIRIA.STRUTTURE.InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle = CALRIRIA.STRUTTURE.InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DtDecodicaTabelle.AsDataView();
        }
    }
}
