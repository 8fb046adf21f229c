/*
 * Holds one shared static table and view of document types, both null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct TipoDocumenti
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO DOCUMENTI
        public static System.Data.DataTable _DtElencoDocumenti;
        public static System.Data.DataView _DwElencoDocumenti;

      
        #endregion
    }
}
