/*
 * Holds a static table and view for Alnerel agencies; unlike most such fields, these names carry
 * no leading underscore.
 */
using System.Data;

namespace CALRIRIA.STRUTTURE.InfoDataTable.OVH
{
    public struct AgenziaAlnerel
    {
        #region DATATABLE E DATAVIEW

        //DATATABLE
        public static System.Data.DataTable DtAgenzieAlnerel;

        //DATAVIEW
        public static System.Data.DataView DwAgenizaAlnerel;

        #endregion
    }
}
