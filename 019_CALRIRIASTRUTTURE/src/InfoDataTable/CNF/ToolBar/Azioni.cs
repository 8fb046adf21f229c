/*
 * Holds one shared static table and view of toolbar actions, both null until other code assigns
 * them.
 */
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.ToolBar
{
    public struct Azioni
    {
        #region DATATABLE E DATAVIEW

        //DATATABLE
        public static System.Data.DataTable _DtAzioniToolBar;

        //DATAVIEW
        public static System.Data.DataView _DwAzioniToolBar;

        #endregion
    }
}
