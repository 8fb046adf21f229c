/*
 * Mirrors the DATI adoption fields, grouped, statistics and prints, with identical names in a
 * separate namespace, so it is distinct static storage for a backup set that leaves the DATI one
 * untouched. Which struct a caller reaches depends only on its using directive or qualified name.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.SOSTITUZIONE
{
    public struct Adozioni
    {
        #region VARIABILI INTERNE ADOZIONI BACK UP

        //DATATABLE DATAVIEW ELENCO ADOZIONI RAGGRUPPATE
        public static System.Data.DataTable _DtAdozioniRaggruppate;
        public static System.Data.DataView _DwAdozioniRaggruppate;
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
