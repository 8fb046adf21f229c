/*
 * Builds an A4 distributor order report entirely in code. The constructor fills a report header
 * from the first distributor row plus the caller's title, a page header of captions and a detail
 * band bound to the data source fields. Both tables come from Tabella, which calls a cell factory
 * once per index of _campi, so _titoli must match it in length and order. Peso gives the relative
 * column widths used by both rows.
 */
using System.Data;
using System.Drawing;
using DevExpress.XtraReports.UI;
using DevExpress.XtraPrinting;

namespace CALRIRIA.STAMPE.ORDINI.REPORT
{
    /// <summary>
    /// Order sheet for one distributor: its name and address from the first row of DtDistributore,
    /// the print title (date and ORDINE / ORDINE BOZZA, with markup), then one line per book of the
    /// report's DataSource (ISBN, title, author, publisher, price, quantity).
    /// </summary>
    public class RPT_ORDINI_X_DISTRIBUTORE : XtraReport
    {
        /// <summary>
        /// Paired with _titoli by index: index i is the bound field and _titoli[i] its caption, so
        /// a new column needs an entry in both at the same position.
        /// </summary>
        readonly string[] _campi = { "CodISBN", "Titolo", "Autore", "Editore", "Euro", "Qta" };
        readonly string[] _titoli = { "Cod. Isbn", "Titolo", "Autore", "Editore", "Euro", "Q.ta" };

        public RPT_ORDINI_X_DISTRIBUTORE(DataTable DtDistributore, string iTitoloTipoStampa)
        {
            PaperKind = System.Drawing.Printing.PaperKind.A4;
            Margins = new System.Drawing.Printing.Margins(40, 40, 40, 40);

            var header = new ReportHeaderBand { Name = "ReportHeader", HeightF = 90F };
            // With a null or empty table dist is null, and Campo then yields "", so the header
            // prints blank labels instead of failing.
            DataRow dist = DtDistributore != null && DtDistributore.Rows.Count > 0 ? DtDistributore.Rows[0] : null;
            header.Controls.AddRange(new XRControl[] {
                Etichetta("lblDistributore", Campo(dist, "RagSoc"), 0F, 14F, FontStyle.Bold),
                Etichetta("lblIndirizzo", Campo(dist, "Indirizzo") + " " + Campo(dist, "Cap"), 22F, 10F, FontStyle.Regular),
                Etichetta("lblContatti", Campo(dist, "Telefono") + " " + Campo(dist, "Email"), 40F, 10F, FontStyle.Regular),
                new XRLabel { Name = "lblTitolo", Text = iTitoloTipoStampa, AllowMarkupText = true, LocationFloat = new DevExpress.Utils.PointFloat(0F, 62F), SizeF = new SizeF(750F, 22F), Font = new Font("Arial", 11F) }
            });

            var intestazione = new PageHeaderBand { Name = "PageHeader", HeightF = 22F };
            intestazione.Controls.Add(Tabella("tblIntestazione", i => new XRTableCell { Name = "h_" + _campi[i], Text = _titoli[i], Weight = Peso(i), Font = new Font("Arial", 9F, FontStyle.Bold) }));

            var dettaglio = new DetailBand { Name = "Detail", HeightF = 20F };
            dettaglio.Controls.Add(Tabella("tblRighe", i =>
            {
                var c = new XRTableCell { Name = "d_" + _campi[i], Weight = Peso(i), Font = new Font("Arial", 9F) };
                // The expression "[" + field + "]" becomes, for example, "[CodISBN]", evaluated
                // against each data row at print time.
                c.ExpressionBindings.Add(new ExpressionBinding("BeforePrint", "Text", "[" + _campi[i] + "]"));
                return c;
            }));

            Bands.AddRange(new Band[] { new TopMarginBand { HeightF = 40F }, header, intestazione, dettaglio, new BottomMarginBand { HeightF = 40F } });
        }

        /// <summary>
        /// Returns "" for a null row or a missing column, otherwise the trimmed text.
        /// </summary>
        static string Campo(DataRow r, string nome) => r != null && r.Table.Columns.Contains(nome) ? r[nome].ToString().Trim() : "";
        /// <summary>
        /// Weights are relative: 1.5, 3, 1.5, 1.5, 0.7, 0.7 sum to 8.9, so over 750 the Titolo cell
        /// gets about 3 / 8.9 × 750 ≈ 253.
        /// </summary>
        static double Peso(int i) => i == 1 ? 3 : i >= 4 ? 0.7 : 1.5;

        static XRLabel Etichetta(string nome, string testo, float y, float size, FontStyle stile) =>
            new XRLabel { Name = nome, Text = testo, LocationFloat = new DevExpress.Utils.PointFloat(0F, y), SizeF = new SizeF(750F, 20F), Font = new Font("Arial", size, stile) };

        XRTable Tabella(string nome, System.Func<int, XRTableCell> cella)
        {
            var riga = new XRTableRow { Name = nome + "_riga" };
            // Cells are added in index order, which keeps caption and detail columns aligned.
            for (int i = 0; i < _campi.Length; i++) riga.Cells.Add(cella(i));
            var t = new XRTable { Name = nome, Borders = BorderSide.Bottom, SizeF = new SizeF(750F, 20F) };
            t.Rows.Add(riga);
            return t;
        }
    }
}
