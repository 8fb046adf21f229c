using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// School types, together with a copy used for the agency flag.
    /// </summary>
    public struct TipiScuola
    {
        #region
        //DATATABLE DATAVIEW DI TIPI SCUOLA (TABELL E REMOTE di SQLSERVER)
        public static System.Data.DataTable _DttTipiScuola;
        public static System.Data.DataView _DwTipiScuola;

        //COPIA DEL DATATABLE PER ESTRAPOLARE IL FLAG DI AGENZIA (AGENZIA ESTITTORE)
        public static System.Data.DataTable _DttTipiScuolaAgenzia;
        /// <summary>
        /// A separate copy so the agency flag can be read without changing the main table.
        /// </summary>
        public static System.Data.DataView _DwTipiScuolaAgenzia;

        #endregion
    }
}
