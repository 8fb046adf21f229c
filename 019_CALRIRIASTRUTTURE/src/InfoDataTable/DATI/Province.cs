/*
 * Holds one shared static table and view of provinces, both null until other code assigns them.
 */
using System.Data;



namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Province
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA STRUTTURA
        //DATATABLE DATAVIEW ELENCO PROVINCE
        public static System.Data.DataTable _DtProvince;
        public static System.Data.DataView _DwProvince;
        #endregion
    }
}
