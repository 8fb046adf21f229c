using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// Three publisher caches, each a table with its own view.
    /// </summary>
    public struct Editori
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO ANAGRAFICA STRUTTURA (ANAGRAFICA EDITORI)
        //DATATABLE DATAVIEW ELENCO EDITORI
        public static System.Data.DataTable _DtElencoEditori;
        /// <summary>
        /// Each view refers to its own table, so replacing a table means the view must be rebuilt.
        /// </summary>
        public static System.Data.DataView _DwElencoEditori;

        //DATATABLE DATAVIEW ELENCO EDITORI CON ADOZIONI E GRUPPO
        public static System.Data.DataTable _DtElencoEditori_ConAdozioniConGruppo;
        /// <summary>
        /// Publishers that have adoptions, together with their group.
        /// </summary>
        public static System.Data.DataView _DwElencoEditori_ConAdozioniConGruppo;

        //DATATABLE DATAVIEW ELENCO EDITORI AGENZIE PROVINCE
        public static System.Data.DataTable _DtElencoEditoriAgenzieProvince;
        /// <summary>
        /// Publishers by agency province.
        /// </summary>
        public static System.Data.DataView _DwElencoEditoriAgenzieProvince;
        #endregion
    }
}
