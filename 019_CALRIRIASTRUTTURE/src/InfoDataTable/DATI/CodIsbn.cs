/*
 * Holds three shared static table-and-view pairs of ISBN codes for agencies and provinces: the
 * plain list, the list with adoptions and the competition list. Each field is null until assigned.
 */
using System.Data;




namespace CALRIRIA.STRUTTURE.InfoDataTable.DATI
{
    public struct CodIsbn
    {
        #region INFO DATATABLE

        //DATATABLE DATAVIEW ELENCO LIBRI
        public static System.Data.DataTable _DtCodIsbnAgenzieProvince;
        public static System.Data.DataView _DwCodIsbnAgenzieProvince;

        //DATATABLE DATAVIEW ELENCO LIBRI
        public static System.Data.DataTable _DtCodIsbnAgenzieProvinceConAdozione;
        public static System.Data.DataView _DwCodIsbnAgenzieProvinceConAdozione;

        //DATATABLE DATAVIEW ELENCO LIBRI
        public static System.Data.DataTable _DtCodIsbnAgenzieProvince_Concorrenza;
        public static System.Data.DataView _DwCodIsbnAgenzieProvince_Concorrenza;
        #endregion
    }
}
