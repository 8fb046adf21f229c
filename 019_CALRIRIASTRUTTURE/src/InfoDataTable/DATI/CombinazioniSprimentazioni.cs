/*
 * Holds one shared static table and view of experimentation combinations, both null until other
 * code assigns them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct CombinazioniSprimentazioni
    {
        #region INFO COMBINAZIONI SPERIMENTAZIONI
        //DATATABLE DATAVIEW ELENCO COMBINAZIONI SPERIMENTAZIONI
        public static System.Data.DataTable _DtCombinazioni;
        public static System.Data.DataView _DwCombinazioni;

        #endregion
    }
}
