/*
 * Holds one shared static table and view for decoding the warehouse tables; both stay null until
 * other code assigns them.
 */
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;

namespace CALRIRIA.STRUTTURE.InfoDataTable.CNF.DecodificaTabelleMagazzino
{
    public struct Decodica
    {
        #region DATATABLE E DATAVIEW

        //DATATABLE
        public static System.Data.DataTable _DtDecodicaTabelle;

        //DATAVIEW
        public static System.Data.DataView _DwDecodicaTabelle;

        #endregion
    }
}
