/*
 * Holds one shared static table and view of regions, both null until other code assigns them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Regioni
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA STRUTTURA
        //DATATABLE DATAVIEW ELENCO REGIONI
        public static System.Data.DataTable _DtRegioni;
        public static System.Data.DataView _DwRegioni;
        #endregion
    }
}
