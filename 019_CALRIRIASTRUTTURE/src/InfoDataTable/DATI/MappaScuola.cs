/*
 * Holds one shared static table and view of the school map, null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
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
