/*
 * Holds one shared static table and view of AIE disciplines, null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct DisciplineAie
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO DISCIPLINE
        public static System.Data.DataTable _DtDiscipline;
        public static System.Data.DataView _DwDiscipline;
        #endregion
    }
}
