/*
 * Builds grid data for a given management screen type: GetDataTable gives null for the undefined
 * type and otherwise an empty table named "testa" with no columns, while GetObjectFromDataRow
 * returns null whatever screen type and row it receives.
 */
using System.Data;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;


namespace CALRIRIA.GRIGLIA.DT
{
    public static class Init
    {
        public static DataTable GetDataTable(COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, object GetObjList)
        {
            DataTable RetVal = new DataTable("testa");
            switch (iInterfaccia)
            {                
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.NonDefinito:
                    return null;                
                default:
                    break;
            }
            return RetVal;
        }

        public static object GetObjectFromDataRow(COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, DataRow GetObjRow)
        {
            switch (iInterfaccia)
            {                
                default:
                    break;
            }
            return null;
        }
    }
}
