/*
 * Holds shared static tables and views for adoptions in three forms: grouped, for statistics and
 * for prints. All start null, and the same names exist as separate storage under SOSTITUZIONE.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Adozioni
    {
        #region VARIABILI INTERNE MODULO ADOZIONI

        //DATATABLE DATAVIEW ELENCO ADOZIONI RAGGRUPPATE
        public static System.Data.DataTable _DtAdozioniRaggruppate;
        public static System.Data.DataView _DwAdozioniRaggruppate;
        /// <summary>
        /// A second view slot over the grouped adoptions, named for distinct classes.
        /// </summary>
        public static System.Data.DataView _DwAdozioniRaggruppateConDistinctClasse;


        //DATATABLE DATAVIEW ELENCO ADOZIONI STATISTICHE
        public static System.Data.DataTable _DtAdozioniLibriStatisiche;
        public static System.Data.DataView _DwAdozioniLibriStatistche;


        //DATATABLE DATAVIEW ELENCO ADOZIONI STAMPE
        public static System.Data.DataTable _DtAdozioniLibriStampe;
        public static System.Data.DataView _DwAdozioniLibriStampe;
        #endregion
    }
}
