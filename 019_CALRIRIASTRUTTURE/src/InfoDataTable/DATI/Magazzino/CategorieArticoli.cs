/*
 * Holds a static table and view of article categories; the view is named _DwCategoriaArticoli,
 * singular, unlike the table.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino
{
    public struct CategorieArticoli
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA CATEGORIA ARTICOLI
        //DATATABLE DATAVIEW ELENCO CATEGORIA ARTICOLI
        public static System.Data.DataTable _DtCategorieArticoli;
        public static System.Data.DataView _DwCategoriaArticoli;
        #endregion
    }
}
