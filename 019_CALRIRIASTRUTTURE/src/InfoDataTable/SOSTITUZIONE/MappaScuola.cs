/*
 * Same school map table and view as in DATI, but separate static storage in this namespace.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.SOSTITUZIONE
{
    public struct MappaScuola
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO MAPPAScuola
        public static System.Data.DataTable _DtMappaScuola;
        public static System.Data.DataView _DwMappaScuola;
        #endregion
    }
}
