/*
 * Holds a static table and view of municipalities; the table field is spelled _DTComuni with a
 * capital T.
 */
using System.Data;



namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Comuni
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA STRUTTURA
        //DATATABLE DATAVIEW ELENCO COMUNI
        public static System.Data.DataTable _DTComuni;
        public static System.Data.DataView _DwComuni;
        #endregion
    }
}
