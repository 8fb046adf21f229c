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
        /// Shows the teacher with the tax code given, with the name of the customer's record
        /// (TBL_DOCENTI_NOTE, whose Codice the bookings list joins to); an empty code leaves the box
        /// empty.
        /// </summary>
        public void Inizializza(Form iFormChiamante, string iCodiceFiscale, int iTipoAnagrafica, CALRIRIA.COSTANTI.Interfacce.TipoOperazioni.Tipo iTipoOperazione)
        {
            _FormChiamante = iFormChiamante;
            _TipoAnagrafica = iTipoAnagrafica;
            txtCodiceFiscale.Text = iCodiceFiscale ?? "";
            lblDenominazione.Text = "";
            if (string.IsNullOrWhiteSpace(iCodiceFiscale)) return;
            string err = "";
            var d = new CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE_NOTE(iCodiceFiscale.Trim(), ref err);
            lblDenominazione.Text = d.Denominazione ?? "";
        }

        /// <summary>Shows the teacher picked or added in a dialog in the boxes of the form that opened it.</summary>
        internal static void MostraIn(Form iFormChiamante, string iCodiceFiscale)
        {
            foreach (var box in Scatole(iFormChiamante))
                box.Inizializza(iFormChiamante, iCodiceFiscale, box._TipoAnagrafica, CALRIRIA.COSTANTI.Interfacce.TipoOperazioni.Tipo.ANAGRAFICA);
        }

        static System.Collections.Generic.IEnumerable<ucBoxAnagraficaBase> Scatole(Control c)
        {
            if (c == null) yield break;
            foreach (Control figlio in c.Controls)
            {
                if (figlio is ucBoxAnagraficaBase box) yield return box;
                foreach (var b in Scatole(figlio)) yield return b;
            }
        }

        public void SetInvisibleToolbar(bool iVisibile) => panelComandi.Visible = iVisibile;

        /// <summary>Asks the host to open the teacher search.</summary>
        public void LanciaRicerca() => RequestCommand?.Invoke(this, Eventi.Ricerca_Avanzata, EventArgs.Empty);
    }
}
