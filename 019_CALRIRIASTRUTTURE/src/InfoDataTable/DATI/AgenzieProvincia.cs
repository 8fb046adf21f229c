using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// Agency-by-province caches in several shapes.
    /// </summary>
    public struct AgenzieProvincia
    {
        #region INFO AGENZIE PER PROVINCIA (TIPO ELENCO DITTE)
        //DATATABLE DATAVIEW ELENCO SEDI ADOZIONI
        public static System.Data.DataTable _DtAgenzieProvinceElenco;
        public static System.Data.DataView _DwAgenzieProvinceElenco;
        #endregion

        #region INFO AGENZIE PER PROVINCIA (TIPO IMPORTAZIONE DA EXPADOZIONI)
        //DATATABLE DATAVIEW ELENCO ANAGRAFICA SEDI ADOZIONI
        public static System.Data.DataTable _DtAgenzieProvinceCompleto;
        /// <summary>
        /// Full form used for imports.
        /// </summary>
        public static System.Data.DataView _DwAgenzieProvinceCompleto;
        #endregion

        #region INFO AGENZIE PER PROVINCIA CODED DISTINCT X  STATSITICHE
        //DATATABLE DATAVIEW ELENCO ANAGRAFICA SEDI ADOZIONI
        public static System.Data.DataTable _DtAgenzieProvinceElencoDistint;
        #endregion

        #region INFO AGENZIE PER PROVINCIA CODED DISTINCT X  STATSITICHE
        //DATATABLE DATAVIEW ELENCO ANAGRAFICA SEDI ADOZIONI
        public static System.Data.DataTable _DtAgenzieProvinceElenco_CODED_Distintct;
        /// <summary>
        /// Distinct by publisher code for statistics.
        /// </summary>
        public static System.Data.DataView _DwAgenzieProvinceElenco_CODED_Distintct;
        #endregion
    }
}
