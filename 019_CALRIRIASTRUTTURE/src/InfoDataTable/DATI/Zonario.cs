/*
 * Holds one shared static table and view of the zone list, null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Zonario
    {
        #region INFO ZONARIO
        //DATATABLE DATAVIEW ELENCO ZONARIO
        public static System.Data.DataTable _DtZonario;
        public static System.Data.DataView _DwZonario;

        #endregion
    }
}
