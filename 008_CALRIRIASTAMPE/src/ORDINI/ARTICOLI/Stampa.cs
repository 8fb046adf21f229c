/*
 * Builds the orders-by-distributor report and shows it in a modal preview over the given owner
 * window.
 */
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;
using CALRIRIA.STAMPE.ORDINI.REPORT;
namespace CALRIRIA.STAMPE.ORDINI.ARTICOLI
{

    public static class Stampa
    {
        public static void _StampaOrdiniPerDistributore(DataTable DtListaLibri,DataTable DtDistributore,string iTitoloTipoStampa, IWin32Window iOwner, ref string iErrore)
        {
            // The distributor table and title go to the report constructor, while the book list is
            // bound separately as its data source.
            RPT_ORDINI_X_DISTRIBUTORE rpt = new RPT_ORDINI_X_DISTRIBUTORE(DtDistributore,iTitoloTipoStampa);
            rpt.DataSource = DtListaLibri;

            ReportPrintTool printTool = new ReportPrintTool(rpt, false);

            // The call blocks until the user closes the preview.
            printTool.ShowPreviewDialog(iOwner, DevExpress.LookAndFeel.UserLookAndFeel.Default);
        }
    }
}
