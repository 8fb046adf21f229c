using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Eventi = CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi;

namespace CALRIRIA.UI.ANAGRAFICA.UC
{
    /// <summary>
    /// The box at the top of the booking form with the teacher it is for: tax code and name, and the
    /// buttons to search for a teacher or add a new one (raised as RequestCommand).
    /// </summary>
    public class ucBoxAnagraficaBase : XtraUserControl
    {
        public delegate void RequestCommandHandler(object sender, Eventi sCommand, EventArgs e);
        public event RequestCommandHandler RequestCommand;

        readonly TextEdit txtCodiceFiscale = new TextEdit { Name = "txtCodiceFiscale", Location = new Point(110, 8), Width = 200 };
        readonly LabelControl lblDenominazione = new LabelControl { Name = "lblDenominazione", Location = new Point(320, 11), AutoSize = true };
        readonly MemoEdit txtNote = new MemoEdit { Name = "txtNote", Location = new Point(110, 40), Size = new Size(500, 60) };
        readonly PanelControl panelComandi = new PanelControl { Name = "panelComandi", Location = new Point(620, 4), Size = new Size(220, 36) };
        Form _FormChiamante;
        int _TipoAnagrafica;

        public ucBoxAnagraficaBase()
        {
            var cmdCerca = new SimpleButton { Name = "cmdCerca", Text = "Cerca", Location = new Point(4, 4), Size = new Size(100, 28) };
            var cmdNuovo = new SimpleButton { Name = "cmdNuovo", Text = "Nuovo", Location = new Point(110, 4), Size = new Size(100, 28) };
            cmdCerca.Click += (s, e) => LanciaRicerca();
            cmdNuovo.Click += (s, e) => RequestCommand?.Invoke(this, Eventi.Aggiungi, EventArgs.Empty);
            panelComandi.Controls.AddRange(new Control[] { cmdCerca, cmdNuovo });
            Controls.AddRange(new Control[] { new LabelControl { Text = "Codice Fiscale", Location = new Point(8, 11) }, txtCodiceFiscale, lblDenominazione,
                new LabelControl { Text = "Note", Location = new Point(8, 43) }, txtNote, panelComandi });
            txtCodiceFiscale.Properties.ReadOnly = true;
        }

        public string GetNote { get => txtNote.Text; set => txtNote.Text = value ?? ""; }
        public string GetCodiceFiscale => txtCodiceFiscale.Text ?? "";
        /// <summary>The tax code of the teacher shown; empty when none is.</summary>
        public string GetCodiceAnagrafica => string.IsNullOrWhiteSpace(txtCodiceFiscale.Text) ? "" : txtCodiceFiscale.Text.Trim();

        /// <summary>
        /// Shows the teacher with the tax code given, with the name found in the loaded teachers
        /// (STRUTTURE.InfoDataTable.DATI.Docenti); an empty code leaves the box empty.
        /// </summary>
        public void Inizializza(Form iFormChiamante, string iCodiceFiscale, int iTipoAnagrafica, CALRIRIA.COSTANTI.Interfacce.TipoOperazioni.Tipo iTipoOperazione)
        {
            _FormChiamante = iFormChiamante;
            _TipoAnagrafica = iTipoAnagrafica;
            txtCodiceFiscale.Text = iCodiceFiscale ?? "";
            lblDenominazione.Text = "";
            var dt = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti;
            if (dt == null || string.IsNullOrWhiteSpace(iCodiceFiscale) || !dt.Columns.Contains("CodFis")) return;
            DataRow r = dt.AsEnumerable().FirstOrDefault(x => string.Equals(x["CodFis"].ToString().Trim(), iCodiceFiscale.Trim(), StringComparison.OrdinalIgnoreCase));
            if (r != null && dt.Columns.Contains("Denominazione")) lblDenominazione.Text = r["Denominazione"].ToString();
        }

        public void SetInvisibleToolbar(bool iVisibile) => panelComandi.Visible = iVisibile;

        /// <summary>Asks the host to open the teacher search.</summary>
        public void LanciaRicerca() => RequestCommand?.Invoke(this, Eventi.Ricerca_Avanzata, EventArgs.Empty);
    }
}
