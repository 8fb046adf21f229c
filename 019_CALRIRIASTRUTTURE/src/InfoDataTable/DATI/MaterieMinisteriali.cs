/*
 * Holds one shared static table and view of ministerial subjects, both null until other code
 * assigns them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct MaterieMinisteriali
    {
        #region VARIABILI MODULO MATERIE MINISTERIALI
        //DATATABLE DATAVIEW ELENCO MATERIE
        public static System.Data.DataTable _DtElencoMaterieMinisteriali;
        public static System.Data.DataView _DwElencoMaterieMinisteriali;

        #endregion
    }
}
