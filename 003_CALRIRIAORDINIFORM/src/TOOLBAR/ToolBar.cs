using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Eventi = CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi;
using Gestione = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione;

namespace CALRIRIA.TOOLBAR
{
    /// <summary>
    /// The command bar at the top right of the order and booking forms. Each button raises
    /// RequestCommand with its command under every name the host forms give it (new: Aggiungi,
    /// Nuovo; reload: Ricarica, CaricaDati; close: Uscita, Esci, chiudi, Chiudi_Grid), and each host
    /// answers the one it handles; the host form does the work. The close and minimize buttons act
    /// on the host form itself after raising their command.
    /// </summary>
    public class ToolBar : XtraUserControl
    {
        public delegate void RequestCommandHandler(object sender, Eventi sCommand, EventArgs e);
        public event RequestCommandHandler RequestCommand;

        public SimpleButton cmdAdd, cmdEdit, cmdDelete, cmdSave, cmdRefresh, cmdStampa, cmdMinimize, cmdClose;
        readonly FlowLayoutPanel _panel = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.RightToLeft, WrapContents = false };

        public ToolBar()
        {
            cmdClose = Pulsante("cmdClose", "Chiudi", Eventi.Uscita, Eventi.Esci, Eventi.chiudi, Eventi.Chiudi_Grid);
            cmdMinimize = Pulsante("cmdMinimize", "Riduci", Eventi.MINIMIZZA);
            cmdStampa = Pulsante("cmdStampa", "Stampa", Eventi.Stampa);
            cmdRefresh = Pulsante("cmdRefresh", "Ricarica", Eventi.Ricarica, Eventi.CaricaDati);
            cmdSave = Pulsante("cmdSave", "Salva", Eventi.Salva);
            cmdDelete = Pulsante("cmdDelete", "Cancella", Eventi.Cancella);
            cmdEdit = Pulsante("cmdEdit", "Modifica", Eventi.Modifica);
            cmdAdd = Pulsante("cmdAdd", "Aggiungi", Eventi.Aggiungi, Eventi.Nuovo);
            Controls.Add(_panel);
        }

        SimpleButton Pulsante(string nome, string testo, params Eventi[] comandi)
        {
            var b = new SimpleButton { Name = nome, Text = testo, Tag = comandi, Size = new Size(80, 50) };
            b.Click += (s, e) => Esegui((Eventi[])((Control)s).Tag);
            _panel.Controls.Add(b);
            return b;
        }

        void Esegui(Eventi[] comandi)
        {
            var host = FindForm();
            foreach (var comando in comandi)
            {
                if (host != null && host.IsDisposed) return;
                RequestCommand?.Invoke(this, comando, EventArgs.Empty);
            }
            if (host == null || host.IsDisposed) return;
            if (comandi[0] == Eventi.MINIMIZZA) host.WindowState = FormWindowState.Minimized;
            else if (comandi[0] == Eventi.Uscita && host.Visible) host.Close();
        }

        public bool ButtonCloseVisible { get => cmdClose.Visible; set => cmdClose.Visible = value; }
        public bool ButtonMinimizeVisible { get => cmdMinimize.Visible; set => cmdMinimize.Visible = value; }

        /// <summary>
        /// Shows the buttons the screen allows: a read-only screen keeps print and close only, every
        /// other screen gets them all; edit and delete belong to the management lists.
        /// </summary>
        public bool SetPErmessiToolBar(int iIdModulo, string iCodiceModulo, Gestione iInterfaccia, ref string iErrore)
        {
            iErrore = "";
            bool soloLettura = iInterfaccia == Gestione.SOLO_VISUALIZZAZIONE;
            cmdAdd.Visible = !soloLettura && iInterfaccia != Gestione.Inserimento;
            cmdEdit.Visible = cmdDelete.Visible = iInterfaccia == Gestione.Gestione_Window;
            cmdSave.Visible = !soloLettura || iInterfaccia == Gestione.SOLO_VISUALIZZAZIONE;
            cmdRefresh.Visible = true;
            cmdStampa.Visible = true;
            return true;
        }
    }
}
