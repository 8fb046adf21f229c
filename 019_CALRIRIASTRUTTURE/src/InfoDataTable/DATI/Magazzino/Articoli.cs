/*
 * Holds one shared static table and view of warehouse articles, both null until other code assigns
 * them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino
{
    public struct Articoli
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA ARTICOLI
        //DATATABLE DATAVIEW ELENCO ARTICOLI
        public static System.Data.DataTable _DtElencoArticoli;
        public static System.Data.DataView _DwElencoArticoli;
        #endregion
    }
}
