/*
 * Holds one shared static table and view for grid data; both are null until other code assigns
 * them.
 */
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia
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
