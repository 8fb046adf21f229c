/*
 * Dialog that creates a teacher record from four typed fields. The constructor lays out label and
 * box pairs and prefills the tax code. Salva checks the required fields, builds a TBL_DOCENTE_NOTE
 * and inserts it. On success it shows the new code in the owner form's boxes, and the dialog then
 * closes with OK.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Gestione = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione;

namespace CALRIRIA.UI.ANAGRAFICA.FORM
{
    /// <summary>
    /// Entry of a new teacher (surname, name, tax code, e-mail) saved as a customer's record with
    /// 005's TBL_DOCENTE_NOTE (TBL_DOCENTI_NOTE, keyed by the tax code); after a save the booking
    /// form that opened it shows the new teacher.
    /// </summary>
    public class FRM_ADD_ANAGRAFICA : XtraForm
    {
        readonly TextEdit txtCognome = new TextEdit(), txtNome = new TextEdit(), txtCodFis = new TextEdit(), txtEmail = new TextEdit();
        readonly Gestione _Operazione;
        public bool _Esito { get; private set; }
        public string _Errore = "";

        public FRM_ADD_ANAGRAFICA(string iCodiceFiscale, Gestione iOperazione)
        {
            _Operazione = iOperazione;
            Text = "Anagrafica Docente";
            ClientSize = new Size(420, 200);
            StartPosition = FormStartPosition.CenterParent;
            int y = 10;
            // Rows are 32 px apart starting at y = 10, so after the four rows y is 138 and the
            // buttons sit at 142.
            foreach (var (etichetta, campo) in new[] { ("Cognome", txtCognome), ("Nome", txtNome), ("Codice Fiscale", txtCodFis), ("Email", txtEmail) })
            {
                Controls.Add(new LabelControl { Text = etichetta, Location = new Point(10, y + 3) });
                campo.SetBounds(120, y, 280, 22);
                Controls.Add(campo);
                y += 32;
            }
            txtCodFis.Text = iCodiceFiscale ?? "";
            var cmdSalva = new SimpleButton { Text = "Salva", Location = new Point(240, y + 4), Size = new Size(80, 28) };
            var cmdEsci = new SimpleButton { Text = "Esci", Location = new Point(325, y + 4), Size = new Size(80, 28), DialogResult = DialogResult.Cancel };
            // Salva has no DialogResult of its own, so a failed save leaves the dialog open, while
            // Esci closes it with Cancel.
            cmdSalva.Click += (s, e) => { if (Salva()) { DialogResult = DialogResult.OK; Close(); } };
            Controls.Add(cmdSalva); Controls.Add(cmdEsci);
        }

        bool Salva()
        {
            _Errore = "";
            // Only surname and tax code are required, and they are checked after trimming, so a
            // field holding only spaces counts as empty.
            if (txtCognome.Text.Trim().Length == 0 || txtCodFis.Text.Trim().Length == 0)
            {
                _Errore = "Cognome e Codice Fiscale obbligatori";
                CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(this, "Anagrafica", _Errore, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Avviso);
                return false;
            }
            // The tax code is stored trimmed and upper-cased. Denominazione is surname, space,
            // name, trimmed again so that an empty name leaves just the surname.
            var d = new CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE_NOTE
            {
                Codice = txtCodFis.Text.Trim().ToUpper(),
                Cognome = txtCognome.Text.Trim(),
                Nome = txtNome.Text.Trim(),
                Denominazione = (txtCognome.Text.Trim() + " " + txtNome.Text.Trim()).Trim(),
                Mail = txtEmail.Text.Trim(),
            };
            // _Errore is passed by reference so the insert can fill in the message shown below.
            _Esito = d._inserisci(d, ref _Errore);
            if (!_Esito)
            {
                CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(this, "Anagrafica", _Errore, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                return false;
            }
            // With no Owner, MostraIn finds no boxes and the new teacher is shown nowhere.
            UC.ucBoxAnagraficaBase.MostraIn(Owner, d.Codice);
            return true;
        }
    }
}
