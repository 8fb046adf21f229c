/*
 * Refreshes tables under InfoDataTable.DATI.Libri, CodIsbn and IsbnDigitali, each followed by a
 * new DataView, and offers one query that returns its table to the caller instead. The full list
 * comes from the local-table service in CALRIRIA.THREAD.SERVIZI.TABELLELOCALI. The other tables
 * come from a new TBL_Libri or Tbl_ISBN_DIGITALI instance created on each call.
 */
using CALRIRIA.DATABASE.Mapping.CMS.APP;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Libri
    {
        private static string _GenericError = "";
        public static void CaricaTuttiIlibri()
        {
            _GenericError = "";

            // The shared table is passed by ref so the service can fill or replace it in place;
            // the view is built only after the service returns.
            CALRIRIA.THREAD.SERVIZI.TABELLELOCALI.Libri.GetElencoLibri(ref InfoDataTable.DATI.Libri._DtElencoLibri, ref _GenericError);

            InfoDataTable.DATI.Libri._DwElencoLibri = InfoDataTable.DATI.Libri._DtElencoLibri.AsDataView();
        }

        /// <summary>
        /// Both tables are cleared, when they have rows, and their views are set to null before the
        /// reload.
        /// </summary>
        public static void CaricaLibriAgenziaProvincia()
        {
            if (InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince != null
                && InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince.Rows.Count > 0)
            {
                InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince.Clear();
                InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince = null;
            }
            if (InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvinceConAdozione != null
                    && InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvinceConAdozione.Rows.Count > 0)
            {
                InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvinceConAdozione.Clear();
                InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvinceConAdozione = null;
            }


            // Both queries pass "CodIsbn" and write into the same _GenericError, so an error left
            // by the first may be overwritten by the second.
            _GenericError = "";
            DATABASE.Mapping.DATI.TBL.TBL_Libri cLibri = new DATABASE.Mapping.DATI.TBL.TBL_Libri();
            InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince = cLibri._GetLibriAgenziaProvince(
                "CodIsbn", ref _GenericError);

            InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince = InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince.AsDataView();

            InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvinceConAdozione =
                cLibri._GetLibriAgenziaProvinceConAdozioni(
                "CodIsbn", ref _GenericError);

            InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvinceConAdozione =
                InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvinceConAdozione.AsDataView();

        }
        /// <summary>
        /// Returns the query result directly and leaves the shared tables untouched; both string
        /// arguments go to the callee as given, with "CodIsbn" added.
        /// </summary>
        public static DataTable CaricaLibriAgenziaProvincia_FilterdByIdProvincia(
            string idstringIdProvincia, string idStringCoded)
        {
            _GenericError = "";
            DATABASE.Mapping.DATI.TBL.TBL_Libri cLibri = new DATABASE.Mapping.DATI.TBL.TBL_Libri();
            return cLibri._GetLibriAgenziaProvinceConAdozioni_FilteredByIdProvincia(
                idstringIdProvincia, idStringCoded, "CodIsbn", ref _GenericError);
        }

        /// <summary>
        /// Same clear, reload and view pattern as above, applied to the _Concorrenza table.
        /// </summary>
        public static void CaricaLibriAgenziaProvincia_Concorrenza()
        {
            _GenericError = "";
            DATABASE.Mapping.DATI.TBL.TBL_Libri cLibri = new DATABASE.Mapping.DATI.TBL.TBL_Libri();
            if (InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince_Concorrenza != null
                && InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince_Concorrenza.Rows.Count > 0)
            {
                InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince_Concorrenza.Clear();
                InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince_Concorrenza = null;
            }

            InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince_Concorrenza =
                cLibri._GetLibriAgenziaProvince_Concorrenza("CodIsbn", ref _GenericError);

            InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince_Concorrenza =
                InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince_Concorrenza.AsDataView();
        }

    }
    public class IsbnDigitali
    {
        private static string _GenericError = "";
        /// <summary>
        /// Clears the table only when it has rows, then replaces it with the query result and
        /// builds a new view over it.
        /// </summary>
        public static void CaricaTuttiISBN()
        {
            _GenericError = "";
            if (InfoDataTable.DATI.IsbnDigitali._DtIsbnDigitali != null
                && InfoDataTable.DATI.IsbnDigitali._DtIsbnDigitali.Rows.Count > 0)
            {
                InfoDataTable.DATI.IsbnDigitali._DtIsbnDigitali.Clear();
                InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali = null;
            }
            Tbl_ISBN_DIGITALI cIsbn = new Tbl_ISBN_DIGITALI();


            InfoDataTable.DATI.IsbnDigitali._DtIsbnDigitali =
                    cIsbn._GetRecord(cIsbn, ref _GenericError);

            InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali = InfoDataTable.DATI.IsbnDigitali._DtIsbnDigitali.AsDataView();
        }
    }

}
