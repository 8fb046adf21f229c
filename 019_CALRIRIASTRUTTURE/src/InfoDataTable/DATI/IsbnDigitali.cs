using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    /// <summary>
    /// Shared cache of digital books.
    /// </summary>
    public struct IsbnDigitali
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO LIBRI DIGITAL DIDATTICO DELLE AGENZIE
        public static System.Data.DataTable _DtIsbnDigitali;
        public static System.Data.DataView _DwIsbnDigitali;
        #endregion
    }
}
