/*
 * Holds one shared static table and view listing warehouses, both null until other code assigns
 * them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct Anagrafica_Magazzino
    {
        #region VARIABILI INTERNE MODULO ANAGRAFICA MAGAZZINO ALLA TABELLE LOCALI
        //DATATABLE DATAVIEW ELENCO MAGAZZINI
        public static System.Data.DataTable _DtElencoMagazzini;
        public static System.Data.DataView _DwElencoMagazzini;

        #endregion
    }
}
