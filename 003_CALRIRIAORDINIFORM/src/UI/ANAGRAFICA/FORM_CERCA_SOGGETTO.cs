/*
 * Shows a searchable grid of the customers' teacher records as a dialog and hands the picked code
 * back to the caller. On Load it binds the records, or an empty table when loading returns null,
 * and applies any starting text. Each edit of the text reapplies the grid's find filter. OK stores
 * the focused row's trimmed Codice in CodiceFiscaleSelezionato and pushes it into every
 * ucBoxAnagraficaBase on the calling form.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace CALRIRIA.UI.ANAGRAFICA.FORM
{
    /// <summary>
    /// Search of a teacher among the customers' records (TBL_DOCENTI_NOTE): the text typed filters
    /// the list; OK keeps the code of the row picked and shows it in the calling form's box.
    /// </summary>
    public class FORM_CERCA_SOGGETTO : XtraForm
    {
        readonly CALRIRIA.GRIGLIA.uc.ucGriglia uGriglia = new CALRIRIA.GRIGLIA.uc.ucGriglia { Dock = DockStyle.Fill };
        readonly TextEdit txtRicerca = new TextEdit { Dock = DockStyle.Top };
        public string CodiceFiscaleSelezionato { get; private set; } = "";

        public FORM_CERCA_SOGGETTO(Form iFormChiamante, int iTipoAnagrafica, string iTestoRicerca)
        {
            Text = "Ricerca Anagrafica";
            Size = new Size(900, 600);
            StartPosition = FormStartPosition.CenterParent;
            var cmdOk = new SimpleButton { Text = "OK", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
            Controls.Add(uGriglia); Controls.Add(txtRicerca); Controls.Add(cmdOk);
            // This is set before the change handler is attached, so no filter runs on the still
            // empty grid; Load applies this text once the data is bound.
            txtRicerca.Text = iTestoRicerca ?? "";
            txtRicerca.EditValueChanged += (s, e) => uGriglia.CurrentGridView.ApplyFindFilter(txtRicerca.Text);
            // The OK button carries DialogResult.OK, so the dialog closes even when no row or no
            // Codice column is found, and CodiceFiscaleSelezionato then stays empty.
            cmdOk.Click += (s, e) =>
            {
                DataRow r = uGriglia.GetFocusedRows;
                if (r == null || !r.Table.Columns.Contains("Codice")) return;
                CodiceFiscaleSelezionato = r["Codice"].ToString().Trim();
                UC.ucBoxAnagraficaBase.MostraIn(iFormChiamante, CodiceFiscaleSelezionato);
            };
            Load += (s, e) =>
            {
                var dt = CALRIRIA.CARICAMENTODATI.DocentiNote.CaricaTuttiiDocentiNote("Denominazione") ?? new DataTable("Docenti");
                uGriglia.ConnettiGriglieConFiltri(dt, CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IDocenti_Note, false);
                if (txtRicerca.Text.Length > 0) uGriglia.CurrentGridView.ApplyFindFilter(txtRicerca.Text);
            };
        }
    }
}
