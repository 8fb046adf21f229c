/*
 * Loads article categories from a DIZ mapping class rather than a MAG one into the shared
 * CategorieArticoli table, then builds the view over that table.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.DIZ;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;

namespace CALRIRIA.CARICAMENTODATI.MAG
{
    public class CATEGORIEARTICOLI
    {
        public static void CaricaDati(ref string iErrore)
        {

            CALRIRIA.DATABASE.Mapping.DATI.DIZ.DIZ_CATEGORIE_ART DTable = new DIZ_CATEGORIE_ART();
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.CategorieArticoli._DtCategorieArticoli = DTable._GetRecord(DTable, ref iErrore);
            // The view field is _DwCategoriaArticoli while the table field is
            // _DtCategorieArticoli; both names must be used as written.
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.CategorieArticoli._DwCategoriaArticoli = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.CategorieArticoli._DtCategorieArticoli.AsDataView();
        }
    }
}
