/*
 * Holds one shared static table and view listing books, both null until other code assigns them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Libri
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA LIBRI
        //DATATABLE DATAVIEW ELENCO LIBRI
        public static System.Data.DataTable _DtElencoLibri;
        public static System.Data.DataView _DwElencoLibri;
        #endregion
    }
}
