/*
 * Holds one shared static table and view of protocol entries, both null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Protocollo
    {
        #region VARIABILI INTERNE MODULO PROTOCOLLO

        //DATATABLE DATAVIEW ELENCO PROTOCOLLO
        public static System.Data.DataTable _DtProtocollo;
        public static System.Data.DataView _DwProtocollo;
        #endregion
    }
}
