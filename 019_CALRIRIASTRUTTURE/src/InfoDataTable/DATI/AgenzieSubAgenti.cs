using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// Sub-agent and commission caches.
    /// </summary>
    public struct AgenzieSubAgenti
    {
        #region INFO AGENTI E SUBAGENTI
        //DATATABLE DATAVIEW ELENCO SUBAGENTI CON INFORMAZIONI ZONARIO DI APPARTENNEZA
        public static System.Data.DataTable _DtSubAgentiConZonario;
        public static System.Data.DataView _DwSubAgenticonZonario;

        //DATATABLE DATAVIEW ELENCO SUBAGENTI
        public static System.Data.DataTable _DtSubAgenti;
        public static System.Data.DataView _DwSubAgenti;

        //DATATABLE DATAVIEW ELENCO REGOLE PROVVIGIONI
        public static System.Data.DataTable _DtParametriProvvigioni;
        /// <summary>
        /// Commission rule parameters.
        /// </summary>
        public static System.Data.DataView _DwParametriProvvigioni;

        //BUFFER "CORRENTE"
        public static System.Data.DataTable _DtZonaAgenti_AnnoCorrente;

        //BUFFER "SUCCESSIVO"
        public static System.Data.DataTable _DtZonaAgenti_AnnoSuccessivo;

        #endregion
    }
}
