/*
 * Holds one shared static table and view of stored teachers, both null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Docenti
    {
        #region VARIABILI INTERNE MODULO DOCENTI

        //DATATABLE DATAVIEW ELENCO DOCENTI ARCHIVIATI
        public static System.Data.DataTable _DtDocenti;
        public static System.Data.DataView _DwDocenti;
        #endregion
    }
}
