/*
 * Holds a static table and view for the users grid, separate from the TemplateGriglia pair and
 * null until assigned.
 */
using System.Data;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI
{
    public struct DatiGriglia
    {
        #region DATATABLE E DATAVIEW

        //DATATABLE
        public static System.Data.DataTable _DtGriglia;

        //DATAVIEW
        public static System.Data.DataView _DwGriglia;

        #endregion
    }
}
