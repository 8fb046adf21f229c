/*
 * Holds one shared static table and view of warehouse movements, both null until other code
 * assigns them.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino
{
    public struct Movimenti
    {
        #region VARIABILI INTERNE MODULO MAGAZZINO CARICO SCARICO NUOVO MOVIMENTO
        //DATATABLE DATAVIEW ELENCO MOVIMENTI
        public static System.Data.DataTable _DtElencomovimenti;
        public static System.Data.DataView _DwElencomovimenti;
        #endregion
    }
}
