/*
 * Holds one shared static table and view of publishing groups, both null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct GruppiEditoriali
    {
        #region INFO DATATABLE
        //DATATABLE DATAVIEW ELENCO EDITORI GRUPPE
        public static System.Data.DataTable _DtGruppiEditoriali;
        public static System.Data.DataView _DwGruppiEditoriali;
        #endregion
    }
}
