using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// School sites and head offices.
    /// </summary>
    public struct SediScolatistiche
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO ANAGRAFICA scuole
        public static System.Data.DataTable _DtSediScolastiche;
        public static System.Data.DataView _DwSediScolastiche;

        //DATATABLE DATAVIEW ELENCO ANAGRAFICA SOLO PRESIDENZE del mese corrente
        public static System.Data.DataTable _DtPresidenze;
        /// <summary>
        /// Head offices for the current month only.
        /// </summary>
        public static System.Data.DataView _DwPresidenze;
        #endregion
    }
}
