/*
 * Lets the user pick one of three print types and, for the two distributor types, whether the
 * print is definitive, then closes with the choice left in public fields for the caller. The check
 * edits act as radio groups: each CheckedChanged handler unchecks its siblings and recolours them,
 * and the shared _InLoading flag stops those programmatic changes from re-entering the handlers.
 * Handlers are inert until Shown clears the flag, and the result is only trustworthy when _Esito
 * is true.
 */
using DevExpress.XtraEditors;
using System;
using System.Windows.Forms;

namespace CALRIRIA.STAMPE.ORDINI.FORM
{
    public partial class FRM_SEL_TIPO_STAMPA : DevExpress.XtraEditors.XtraForm
    {
        public FRM_SEL_TIPO_STAMPA()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Holds "SOLO_DISTRIBUTORE_SELEZIONATO", "TUTTI_DISTRIBUTORI" or "RIEPILOGO", or stays
        /// empty if no type box was ever checked.
        /// </summary>
        public string _TipoStampaSelezionato = "";
        public bool _Esito = false;
        public bool _StampaDefinitiva = false;       
        /// <summary>
        /// Starts true so CheckedChanged events raised before the form is shown are ignored.
        /// </summary>
        private bool _InLoading = true;
        private void FRM_SEL_TIPO_STAMPA_Shown(object sender, EventArgs e)
        {
            // The panel is designer-hidden and only revealed here, after which user clicks start
            // reaching the handlers.
            panel_TipoStampa.Visible = true;
            _InLoading = false;
        }

        private void cmd_Stampa_Click(object sender, EventArgs e)
        {
            // An empty type keeps the form open with a warning; _Esito stays unchanged.
            if (string.IsNullOrEmpty(_TipoStampaSelezionato))
            {
                UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(this, "Attenzione", "Nessun Tipo Stampa Selezionato", COSTANTI.Interfacce.Messaggio.Tipo.Attenzione);
            }
            else
            {
                // The options panel is hidden after RIEPILOGO is chosen, so then _StampaDefinitiva
                // keeps its earlier value, false by default.
                if (panel_OpzioneStempa.Visible)
                {
                    // Only SI is tested, so both boxes unchecked counts as not definitive.
                    if(CK_STAMPA_DEFINITIVA_SI.Checked)
                        _StampaDefinitiva = true;
                    else
                        _StampaDefinitiva = false;
                }
                // The fields are set before Close so the caller can read them once the form is
                // gone.
                _Esito = true;
                this.Close();
                this.Dispose();
            }
        }

        private void CMDESCI_Click(object sender, EventArgs e)
        {
            // False tells the caller the user left without printing.
            _Esito = false;
            this.Close();
            this.Dispose();
        }

        private void CK_SOLO_DISTRI_SELEZIONATO_CheckedChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            if (CK_SOLO_DISTRI_SELEZIONATO.Checked)
            {
                // Raised before the siblings are unchecked, so their handlers return at once
                // instead of running their own selection logic.
                _InLoading = true;
                CK_SOLO_DISTRI_SELEZIONATO.ForeColor = System.Drawing.Color.DarkGreen;
                _TipoStampaSelezionato= "SOLO_DISTRIBUTORE_SELEZIONATO";
                CK_TUTTI_DISTRIB.ForeColor = System.Drawing.Color.Red;
                CK_TUTTI_DISTRIB.Checked = false;
                CK_RIEPILOGO.Checked = false;
                CK_RIEPILOGO.ForeColor = System.Drawing.Color.Red;
                // Choosing a distributor type shows the definitive option and resets it to NO each
                // time.
                panel_OpzioneStempa.Visible = true;
                CK_STAMPA_DEFINITIVA_NO.Checked = true;
                CK_STAMPA_DEFINITIVA_NO.ForeColor = System.Drawing.Color.Green;
                CK_STAMPA_DEFINITIVA_SI.Checked=false;
                CK_STAMPA_DEFINITIVA_SI.ForeColor = System.Drawing.Color.Red;
                _InLoading = false;
            }
        }

        private void CK_TUTTI_DISTRIB_CheckedChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            if (CK_TUTTI_DISTRIB.Checked)
            {
                _InLoading = true;
                CK_TUTTI_DISTRIB.ForeColor = System.Drawing.Color.DarkGreen;
                _TipoStampaSelezionato = "TUTTI_DISTRIBUTORI";
                CK_SOLO_DISTRI_SELEZIONATO.ForeColor = System.Drawing.Color.Red;
                CK_SOLO_DISTRI_SELEZIONATO.Checked = false;
                CK_RIEPILOGO.Checked = false;
                CK_RIEPILOGO.ForeColor = System.Drawing.Color.Red;
                panel_OpzioneStempa.Visible = true;
                CK_STAMPA_DEFINITIVA_NO.Checked = true;
                CK_STAMPA_DEFINITIVA_NO.ForeColor = System.Drawing.Color.Green;
                CK_STAMPA_DEFINITIVA_SI.Checked =false;
                CK_STAMPA_DEFINITIVA_SI.ForeColor = System.Drawing.Color.Red;
                _InLoading = false;
            }
            else
            {
                // Unchecking only recolours the box; _TipoStampaSelezionato keeps the last type
                // chosen.
                CK_TUTTI_DISTRIB.ForeColor = System.Drawing.Color.Red;
            }
        }

        private void CK_RIEPILOGO_CheckedChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            if (CK_RIEPILOGO.Checked)
            {
                _InLoading = true;
                CK_RIEPILOGO.ForeColor = System.Drawing.Color.DarkGreen;
                _TipoStampaSelezionato = "RIEPILOGO";
                CK_SOLO_DISTRI_SELEZIONATO.Checked = false;
                CK_SOLO_DISTRI_SELEZIONATO.ForeColor = System.Drawing.Color.Red;
                CK_TUTTI_DISTRIB.ForeColor = System.Drawing.Color.Red;
                CK_TUTTI_DISTRIB.Checked = false;
                // A summary print has no definitive option, so its panel is hidden.
                panel_OpzioneStempa.Visible=false;
                _InLoading = false;
            }
            else
            {
                CK_RIEPILOGO.ForeColor=System.Drawing.Color.Red;
            }
        }

        private void CK_STAMPA_DEFINITIVA_NO_CheckedChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            if (CK_STAMPA_DEFINITIVA_NO.Checked)
            {
                // SI and NO form their own two-box radio group, guarded the same way as the type
                // boxes.
                _InLoading = true;
                CK_STAMPA_DEFINITIVA_NO.ForeColor = System.Drawing.Color.DarkGreen;
                CK_STAMPA_DEFINITIVA_SI.Checked = false;
                CK_STAMPA_DEFINITIVA_SI.ForeColor = System.Drawing.Color.Red;
                _InLoading = false;
            }
            else
            {
                // Reached when the user clears NO directly, which leaves both boxes unchecked.
                CK_STAMPA_DEFINITIVA_NO.ForeColor = System.Drawing.Color.Red;
            }
        }

        private void CK_STAMPA_DEFINITIVA_SI_CheckedChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            if (CK_STAMPA_DEFINITIVA_SI.Checked)
            {
                _InLoading = true;
                CK_STAMPA_DEFINITIVA_SI.ForeColor = System.Drawing.Color.DarkGreen;
                // Unchecking NO here would otherwise fire its handler; the raised flag makes it
                // return early, so its colour is set explicitly on the next line.
                CK_STAMPA_DEFINITIVA_NO.Checked = false;
                CK_STAMPA_DEFINITIVA_NO.ForeColor = System.Drawing.Color.Red;
                _InLoading = false;
            }
            else
            {
                CK_STAMPA_DEFINITIVA_SI.ForeColor = System.Drawing.Color.Red;
            }
        }
    }
}
