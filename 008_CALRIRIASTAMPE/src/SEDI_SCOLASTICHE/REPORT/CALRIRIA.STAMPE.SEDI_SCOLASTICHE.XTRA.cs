/*
 * Prints a one-page school sheet with DevExpress XtraReports, filling fixed tables from a
 * Newtonsoft JObject instead of from bound data. The JSON constructor stores the school year and
 * the JObject. The report's BeforePrint handler then reads named sections (Header, Contatti,
 * Dirigenza, Sostegno, several string arrays, Vacanze, Note) and writes markup text into the cells
 * that InitializeComponent laid out. Some raw values are normalized before printing: spaces in the
 * email, a yes/no flag, a market-day letter and a day/month split. The parameterless constructor
 * instead attaches a per-row style handler that reads a "Tipo" column; it leaves the JSON unset,
 * so printing stops after writing a placeholder.
 */
#pragma warning disable 1591

namespace CALRIRIA.STAMPE.SEDI_SCOLASTICHE.REPORT
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Linq;
    using System.Drawing.Printing;
    using DevExpress.XtraReports.UI;
    using CALRIRIA.ENTITA;
    using System.Windows.Forms;
    using Newtonsoft.Json.Linq;

    public class Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA : DevExpress.XtraReports.UI.XtraReport
    {
        /// <summary>
        /// With this constructor _jsonReport stays null, so BeforePrint writes only the placeholder
        /// into h1_2.
        /// </summary>
        public Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA()
        {
            InitializeComponent();
            // Only this constructor attaches the row styling; the JSON constructor does not call
            // it.
            ConfiguraStiliTabellaUnica();
        }

        // Costruttore che accetta il JSON grezzo
        public Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA(string AnnoScolastico, JObject jsonReport)
        {
            // InitializeComponent must run first because it creates every cell that BeforePrint
            // writes into and wires the BeforePrint handler itself.
            InitializeComponent();
            _AnnoScolastico = AnnoScolastico;
            _jsonReport = jsonReport;
        }

        /// <summary>
        /// Runs once before the report is rendered, so every value written here overrides the
        /// designer text set in InitializeComponent.
        /// </summary>
        private void Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA_BeforePrint(object sender, PrintEventArgs e)
        {
            if (_jsonReport == null)
            {
                // Se non c'è il JSON, stampa solo intestazioni predefinite
                h1_2.Text = "JSON NON CARICATO";
                // Returning here leaves all other cells with their designer text.
                return;
            }

            // Abilita AllowMarkupText per tutte le etichette
            h1_2.AllowMarkupText = true;
            // Markup must be enabled or the <b> and <br/> tags built below would print literally
            // instead of as bold text and line breaks.
            h2_1.AllowMarkupText = true;
            h3_1.AllowMarkupText = true;
            h2_4.AllowMarkupText = true;
            h3_3.AllowMarkupText = true;
            h4_3.AllowMarkupText = true;

            // Tutte le etichette delle tabelle
            c1_1.AllowMarkupText = true;
            c1_2.AllowMarkupText = true;
            c1_3.AllowMarkupText = true;
            c2_1.AllowMarkupText = true;
            c2_2.AllowMarkupText = true;
            c2_3.AllowMarkupText = true;
            c2_4.AllowMarkupText = true;
            d1_1.AllowMarkupText = true;
            d1_2.AllowMarkupText = true;
            d1_3.AllowMarkupText = true;
            d2_1.AllowMarkupText = true;
            d2_2.AllowMarkupText = true;
            d2_3.AllowMarkupText = true;
            s1_1.AllowMarkupText = true;
            s1_2.AllowMarkupText = true;
            s1_3.AllowMarkupText = true;
            s1_4.AllowMarkupText = true;
            s1_5.AllowMarkupText = true;
            s2_1.AllowMarkupText = true;
            s2_2.AllowMarkupText = true;
            s2_4.AllowMarkupText = true;
            s2_5.AllowMarkupText = true;
            vacLabel.AllowMarkupText = true;
            vacList.AllowMarkupText = true;

            td_Sezione.AllowMarkupText = true;
            td_Classi.AllowMarkupText = true;
            td_Alunni.AllowMarkupText = true;
            td_ValoreOrario.AllowMarkupText = true;
            td_Mensa.AllowMarkupText = true;
            td_Totali.AllowMarkupText = true;
            td_TotaliClassi.AllowMarkupText = true;
            td_TotaliAlunni.AllowMarkupText = true;
            td_OrarioDx.AllowMarkupText = true;
            td_OrarioDx2.AllowMarkupText = true;
            td_specializzazioni.AllowMarkupText = true;


            // === SEZIONE 1: INTESTAZIONE ===

            LBL_ANNO.Text = $"<b>Anno {_AnnoScolastico}</b><br/>Modulo di proprietà Ente Esempio";
            // An explicit string cast of a missing property yields null, which prints as empty.
            // The "Header" object itself must exist, though, because its indexer is called
            // directly.
            h1_2.Text = (string)_jsonReport["Header"]["Descrizione"];
            h2_1.Text = (string)_jsonReport["Header"]["Ragione_sociale"];
            // Gestione indirizzo su riga multipla con <br> dentro la tabella

            string indirizzoCombinato =
                  (string)_jsonReport["Header"]["Indirizzo"] + "<br/>" +
                  (string)_jsonReport["Header"]["CAP"] + " " +
                  (string)_jsonReport["Header"]["Città"] + " (" +
                  (string)_jsonReport["Header"]["Provincia"] + ")";
            // h3_1 was set to AllowMarkupText above, so the <br/> puts the street on one line and
            // "CAP City (Province)" on the next.
            h3_1.Text = indirizzoCombinato;
            h2_3.Text = (string)_jsonReport["Header"]["Codice_ministeriale"];
            h2_4.Text = (string)_jsonReport["Header"]["Istituto_di_riferimento"];
            // When Partita_IVA is missing, the concatenation leaves just the prefix.
            h3_3.Text = "Partita IVA: " + (string)_jsonReport["Header"]["Partita_IVA"];
            h4_3.Text = (string)_jsonReport["Header"]["Raccolto_da"];

            // === SEZIONE 2: CONTATTI ===
            string mail = (string)_jsonReport["Contatti"]["Email"];

            // Null becomes empty so the Contains call below cannot fail and the cell prints
            // nothing.
            if (mail == null) mail = "";

            // spazi in eccesso nella email
            if (mail != null)
            {
                // Runs of spaces are collapsed: splitting on ' ' yields empty pieces between
                // consecutive spaces, and those are dropped. Each kept piece is followed by one
                // space, so "a  b" becomes "a b ". A value without spaces is left as it is.
                if (mail.Contains(" "))
                {
                    string[] arrEmail = mail.Split(' ');
                    mail = "";
                    for (int pos = 0; pos <= arrEmail.Length - 1; pos++)
                    {
                        if (!string.IsNullOrEmpty(arrEmail[pos]))
                        {
                            mail = mail + arrEmail[pos] + " ";
                        }
                    }

                }
            }


            // Each contact cell shows a fixed caption on the first line and the bold value below
            // it.
            c1_1.Text = $"Dominio email istituzionale<br><b>{(string)_jsonReport["Contatti"]["Dominio_email_istituzionale"]}</b>";
            c1_2.Text = $"Indirizzo di Posta Elettronica<br><b>{mail}</b>";
            c1_3.Text = $"Pagina Web<br><b>{(string)_jsonReport["Contatti"]["Sito_web"]}</b>";
            // Phone cells take both caption and number from the JSON, pairing Telefono_tipo_N with
            // Telefono_numero_N for N from 1 to 4.
            c2_1.Text = $"{(string)_jsonReport["Contatti"]["Telefono_tipo_1"]}<br><b>{(string)_jsonReport["Contatti"]["Telefono_numero_1"]}</b>";
            c2_2.Text = $"{(string)_jsonReport["Contatti"]["Telefono_tipo_2"]}<br><b>{(string)_jsonReport["Contatti"]["Telefono_numero_2"]}</b>";
            c2_3.Text = $"{(string)_jsonReport["Contatti"]["Telefono_tipo_3"]}<br><b>{(string)_jsonReport["Contatti"]["Telefono_numero_3"]}</b>";
            c2_4.Text = $"{(string)_jsonReport["Contatti"]["Telefono_tipo_4"]}<br><b>{(string)_jsonReport["Contatti"]["Telefono_numero_4"]}</b>";



            // === SEZIONE 3: DIRIGENZA ===
            d1_1.Text = $"Dirigente scolastico<br><b>{(string)_jsonReport["Dirigenza"]["Dirigente_scolastico"]}</b>";
            d1_2.Text = $"Segreteria<br><b>{(string)_jsonReport["Dirigenza"]["Segreteria"]}</b>";
            d1_3.Text = $"Dir. amministrativo<br><b>{(string)_jsonReport["Dirigenza"]["Direttore_amministrativo"]}</b>";
            d2_1.Text = $"Vice<br><b>{(string)_jsonReport["Dirigenza"]["Vice"]}</b>";
            d2_2.Text = $"Segretria didattica<br><b>{(string)_jsonReport["Dirigenza"]["Segreteria_didattica"]}</b>";
            d2_3.Text = $"Resp. biblioteca<br><b>{(string)_jsonReport["Dirigenza"]["Responsabile_biblioteca"]}</b>";

            // === SEZIONE 4: SOSTEGNO ===
            s1_1.Text = $"Coordinatore del Sostegno<br><b>{(string)_jsonReport["Sostegno"]["Coordinatore"]}</b>";
            // These Sostegno values are read raw and normalized below before any cell is written.
            string passaggio = (string)_jsonReport["Sostegno"]["Passaggio"];
            string comodato = (string)_jsonReport["Sostegno"]["Comodato"];
            string giorno_mercato = (string)_jsonReport["Sostegno"]["Giorno_mercato"];
            string patrono = (string)_jsonReport["Sostegno"]["Patrono"];
            string limitazioni_traffico = (string)_jsonReport["Sostegno"]["Limitazioni_traffico"];
            string seggio = (string)_jsonReport["Sostegno"]["Seggio"];

            // The seat flag becomes "NO" when empty or when it trims to "0", and "SI" for anything
            // else. So " 0 " gives NO and "3" gives SI.
            if (string.IsNullOrEmpty(seggio))
            {
                seggio = "NO";
            }
            else
            {
                if (seggio.Trim() == "0")
                {
                    seggio = "NO";
                }
                else
                {
                    seggio = "SI";
                }

            }

            // An empty traffic value prints as "NO"; any other text prints unchanged.
            if (string.IsNullOrEmpty(limitazioni_traffico))
            {
                limitazioni_traffico = "NO";
            }

            // The patron value is split on the two-character separator "//". Only a value with
            // exactly three parts is kept, printed as third/second: "x//y//z" becomes "z/y". Any
            // other shape prints blank.
            if (!string.IsNullOrEmpty(patrono))
            {
                string[] dataSplit = patrono.Split(new string[] { "//" }, StringSplitOptions.None);
                patrono = "";

                if (dataSplit.Length == 3)
                {
                    patrono = dataSplit[2] + "/" + dataSplit[1];
                }

            }

            // GIORNO MERCATO 

            if (string.IsNullOrEmpty(giorno_mercato))
            {
                // Replacing null here keeps ToUpper below from failing.
                giorno_mercato = "";
            }

            // Matching is case-insensitive through ToUpper and only single letters match. "N" maps
            // to Mercoledi while "M" is Martedi, and any other text, including a full day name,
            // prints blank.
            switch (giorno_mercato.ToUpper())
            {
                case "L":
                    giorno_mercato = "Lunedi";
                    break;
                case "M":
                    giorno_mercato = "Martedi";
                    break;
                case "N":
                    giorno_mercato = "Mercoledi";
                    break;
                case "G":
                    giorno_mercato = "Giovedi";
                    break;
                case "V":
                    giorno_mercato = "Venerdi";
                    break;
                case "S":
                    giorno_mercato = "Sabato";
                    break;
                case "D":
                    giorno_mercato = "Domenica";
                    break;
                default:
                    giorno_mercato = "";
                    break;

            }

            // A passage value starting with "1970" is printed as blank; any other value, null
            // included, passes through.
            if (passaggio != null && passaggio.StartsWith("1970")) { passaggio = ""; }
            // An empty comodato value prints as "NO".
            if (string.IsNullOrEmpty(comodato)) { comodato = "NO"; }

            s1_2.Text = $"Passaggio<br><b>{passaggio}</b>";
            s1_3.Text = $"Giorno mercato<br><b>{giorno_mercato}</b>";
            s1_4.Text = $"Seggio<br><b>{seggio}</b>";
            s1_5.Text = $"Chiusure<br><b>{(string)_jsonReport["Sostegno"]["Chiusure"]}</b>";
            s2_1.Text = $"Festa patrono<br><b>{patrono}</b>";
            s2_2.Text = $"Limitazioni di traffico<br><b>{limitazioni_traffico}</b>";
            s2_4.Text = $"Com. d'uso<br><b>{comodato}</b>";
            s2_5.Text = $"Registro elettronico<br><b>{(string)_jsonReport["Sostegno"]["Registro_elettronico"]}</b>";

            // === SEZIONE 5: TABELLA UNICA ===
            // Sezioni, Classi, Alunni, Mensa: array su più righe (multiplerowarray)
            // Totali Classi, Totali Alunni: valore singolo

            var sezioni = string.Join("<br/>", _jsonReport["Sezioni"].ToObject<string[]>());
            // Each array element goes on its own line: ["1A","1B"] becomes "1A<br/>1B". The key
            // must exist and hold an array of strings, since ToObject is called on the indexer
            // result without a null check.
            td_Sezione.Text = $"Sezioni<br><b>{sezioni}</b><br><br>"; 

            // Classi and Alunni are joined the same way; the two cells sit side by side, so
            // element i of each array lines up on the same printed line.
            var classi = string.Join("<br/>", _jsonReport["Classi"].ToObject<string[]>());
            td_Classi.Text = $"Classi<br><b>{classi}</b>";

            var alunni = string.Join("<br/>", _jsonReport["Alunni"].ToObject<string[]>());
            td_Alunni.Text = $"Alunni<br><b>{alunni}</b>";

            // Totali - forzando il tipo come stringa (non è un array, è un valore singolo)
            td_TotaliClassi.Text = $"<b>{(string)_jsonReport["Totali"]["TotaliClassi"]}</b>";
            td_TotaliAlunni.Text = $"<b>{(string)_jsonReport["Totali"]["TotaliAlunni"]}</b>";


            // Intervalli/Orario - array su più righe (multiplerowarray)
            var orario = string.Join("<br/>", _jsonReport["Intervalli"].ToObject<string[]>());
            // td_ValoreOrario spans two rows (RowSpan = 2), so this multi-line text also fills the
            // height of the totals row below it.
            td_ValoreOrario.Text = $"Orario<br>{orario}";

            var mensa = string.Join("<br/>", _jsonReport["Mensa"].ToObject<string[]>());
            // Unlike its neighbours, the canteen cell gets no caption line, only the joined
            // values.
            td_Mensa.Text = mensa;

            // Orari destra - array su più righe
            var OrarioD1 = string.Join("<br/>", _jsonReport["InizioLezioni_1_6"].ToObject<string[]>());
            // The leading <br/> shifts this block down one line, level with the first value line
            // of the captioned cells beside it. This cell also spans two rows.
            td_OrarioDx.Text = $"<br/>{OrarioD1}";

            var OrarioD2 = string.Join("<br/>", _jsonReport["InizioLezioni_7_10"].ToObject<string[]>());
            td_OrarioDx2.Text = OrarioD2;

            // Specializzazioni is an object whose inner key has the same name, read as a single
            // string.
            td_specializzazioni.Text = $"Specializzazioni<br><b>{(string)_jsonReport["Specializzazioni"]["Specializzazioni"]}</b>";

            // === SEZIONE 6: FOOTER ===

            var vacanzeOut = string.Join("<br/>", _jsonReport["Vacanze"].ToObject<string[]>());
            // vacList gets a "Vacanze" caption above the list, and vacLabel below gets the Note
            // text, replacing its designer caption.
            vacList.Text = $"Vacanze<br><b>{vacanzeOut}</b>";

            // Note is read as a top-level string, so a missing key prints just the caption.
            vacLabel.Text = $"Note<br>{(string)_jsonReport["Note"]}";

        }

        /// <summary>
        /// Styles the first row of tblDinamica each time it prints, based on the "Tipo" value of
        /// the current data row.
        /// </summary>
        private void ConfiguraStiliTabellaUnica()
        {
            tblDinamicaRow.BeforePrint += (s, e) =>
            {
                // GetCurrentColumnValue returns null when there is no current row or column, and
                // the null-conditional keeps tipo null. A null tipo matches no branch and the base
                // style is kept.
                string tipo = GetCurrentColumnValue("Tipo")?.ToString();

                // Stile base per questa riga
                foreach (XRTableCell cell in tblDinamicaRow.Cells)
                {
                    // The row object is reused for every data row, so all cells are reset first.
                    // Without the reset, a bold or coloured style set for one row would carry over
                    // to the next.
                    cell.Font = new Font("Arial", 9f, FontStyle.Regular);
                    cell.ForeColor = Color.Black;
                    cell.BackColor = Color.Transparent;
                    cell.Borders = DevExpress.XtraPrinting.BorderSide.All;
                    cell.BorderWidth = 1.5f;
                }

                // Distinguo Orario | Intervallo | specializzazione da totale campi
                if (tipo == "Orario")
                {
                    // Orario rows keep the base font and borders and only change text colour.
                    foreach (XRTableCell cell in tblDinamicaRow.Cells)
                        cell.ForeColor = Color.DarkBlue;
                }
                else if (tipo == "Intervallo")
                {
                    foreach (XRTableCell cell in tblDinamicaRow.Cells)
                        cell.Font = new Font("Arial", 9f, FontStyle.Italic);
                }
                else if (tipo == "Specializzazione")
                {
                    // Specializzazione rows drop the bottom border so that row runs visually into
                    // the one below.
                    foreach (XRTableCell cell in tblDinamicaRow.Cells)
                        cell.Borders = DevExpress.XtraPrinting.BorderSide.Left |
                                       DevExpress.XtraPrinting.BorderSide.Top |
                                       DevExpress.XtraPrinting.BorderSide.Right;
                }
                else if (tipo == "Totale")
                {
                    // Totale rows get a bold font and a grey fill; string comparison is exact and
                    // case-sensitive.
                    foreach (XRTableCell cell in tblDinamicaRow.Cells)
                    {
                        cell.Font = new Font("Arial", 9f, FontStyle.Bold);
                        cell.BackColor = Color.LightGray;
                    }
                }
            };
        }



        /// <summary>
        /// Builds the bands and controls: ReportHeader holds the header labels and four tables,
        /// ReportFooter holds the holiday table and footer label, and drTabellaUnica is a detail
        /// band bound to the "TabellaUnica" member. Inside each table row, cell widths are relative
        /// Weight values rather than absolute sizes. The BeforePrint handler is wired near the end,
        /// so a report built by either constructor fills its cells at print time.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA));
            this.TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
            this.LBL_ANNO = new DevExpress.XtraReports.UI.XRLabel();
            this.BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
            this.Detail = new DevExpress.XtraReports.UI.DetailBand();
            this.ReportHeader = new DevExpress.XtraReports.UI.ReportHeaderBand();
            this.tblContatti = new DevExpress.XtraReports.UI.XRTable();
            this.tblContattiRow1 = new DevExpress.XtraReports.UI.XRTableRow();
            this.c1_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.c1_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.c1_3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.tblContattiRow2 = new DevExpress.XtraReports.UI.XRTableRow();
            this.c2_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.c2_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.c2_3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.c2_4 = new DevExpress.XtraReports.UI.XRTableCell();
            this.tblDirigenza = new DevExpress.XtraReports.UI.XRTable();
            this.tblDirigenzaRow1 = new DevExpress.XtraReports.UI.XRTableRow();
            this.d1_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.d1_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.d1_3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.tblDirigenzaRow2 = new DevExpress.XtraReports.UI.XRTableRow();
            this.d2_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.d2_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.d2_3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.tblSostegno = new DevExpress.XtraReports.UI.XRTable();
            this.tblSostegnoRow1 = new DevExpress.XtraReports.UI.XRTableRow();
            this.s1_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s1_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s1_3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s1_4 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s1_5 = new DevExpress.XtraReports.UI.XRTableCell();
            this.tblSostegnoRow2 = new DevExpress.XtraReports.UI.XRTableRow();
            this.s2_1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s2_2 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s2_4 = new DevExpress.XtraReports.UI.XRTableCell();
            this.s2_5 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            this.h1_2 = new DevExpress.XtraReports.UI.XRLabel();
            this.h1_3 = new DevExpress.XtraReports.UI.XRLabel();
            this.h1_4 = new DevExpress.XtraReports.UI.XRLabel();
            this.h2_1 = new DevExpress.XtraReports.UI.XRLabel();
            this.h2_3 = new DevExpress.XtraReports.UI.XRLabel();
            this.h2_4 = new DevExpress.XtraReports.UI.XRLabel();
            this.h3_1 = new DevExpress.XtraReports.UI.XRLabel();
            this.h3_3 = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel11 = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel12 = new DevExpress.XtraReports.UI.XRLabel();
            this.h4_3 = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel14 = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel15 = new DevExpress.XtraReports.UI.XRLabel();
            this.ReportFooter = new DevExpress.XtraReports.UI.ReportFooterBand();
            this.tblVacanze = new DevExpress.XtraReports.UI.XRTable();
            this.tblVacanzeRow = new DevExpress.XtraReports.UI.XRTableRow();
            this.vacLabel = new DevExpress.XtraReports.UI.XRTableCell();
            this.vacList = new DevExpress.XtraReports.UI.XRTableCell();
            this.lblFooter = new DevExpress.XtraReports.UI.XRLabel();
            this.drTabellaUnica = new DevExpress.XtraReports.UI.DetailReportBand();
            this.drTabellaUnicaDetail = new DevExpress.XtraReports.UI.DetailBand();
            this.tblDinamica = new DevExpress.XtraReports.UI.XRTable();
            this.tblDinamicaRow = new DevExpress.XtraReports.UI.XRTableRow();
            this.td_Sezione = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_Classi = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_Alunni = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_ValoreOrario = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow1 = new DevExpress.XtraReports.UI.XRTableRow();
            this.td_Totali = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_TotaliClassi = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_TotaliAlunni = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableCell5 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow2 = new DevExpress.XtraReports.UI.XRTableRow();
            this.td_specializzazioni = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_Mensa = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_OrarioDx = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableCell4 = new DevExpress.XtraReports.UI.XRTableCell();
            this.td_OrarioDx2 = new DevExpress.XtraReports.UI.XRTableCell();
            ((System.ComponentModel.ISupportInitialize)(this.tblContatti)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblDirigenza)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblSostegno)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblVacanze)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblDinamica)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // TopMargin
            // 
            this.TopMargin.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.LBL_ANNO});
            this.TopMargin.HeightF = 45F;
            this.TopMargin.Name = "TopMargin";
            // 
            // LBL_ANNO
            // 
            this.LBL_ANNO.AllowMarkupText = true;
            this.LBL_ANNO.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.LBL_ANNO.LocationFloat = new DevExpress.Utils.PointFloat(0F, 13.50394F);
            this.LBL_ANNO.Multiline = true;
            this.LBL_ANNO.Name = "LBL_ANNO";
            this.LBL_ANNO.SizeF = new System.Drawing.SizeF(787F, 31.49606F);
            this.LBL_ANNO.StylePriority.UseTextAlignment = false;
            this.LBL_ANNO.Text = resources.GetString("LBL_ANNO.Text");
            this.LBL_ANNO.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // BottomMargin
            // 
            this.BottomMargin.HeightF = 20F;
            this.BottomMargin.Name = "BottomMargin";
            // 
            // Detail
            // 
            this.Detail.HeightF = 19.68504F;
            this.Detail.HierarchyPrintOptions.Indent = 7.874016F;
            this.Detail.Name = "Detail";
            // 
            // ReportHeader
            // 
            this.ReportHeader.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.tblDinamica,
            this.tblContatti,
            this.tblDirigenza,
            this.tblSostegno,
            this.xrLabel1,
            this.h1_2,
            this.h1_3,
            this.h1_4,
            this.h2_1,
            this.h2_3,
            this.h2_4,
            this.h3_1,
            this.h3_3,
            this.xrLabel11,
            this.xrLabel12,
            this.h4_3,
            this.xrLabel14,
            this.xrLabel15});
            this.ReportHeader.HeightF = 447.8661F;
            this.ReportHeader.Name = "ReportHeader";
            // 
            // tblContatti
            // 
            this.tblContatti.Borders = DevExpress.XtraPrinting.BorderSide.All;
            this.tblContatti.BorderWidth = 2F;
            this.tblContatti.Font = new System.Drawing.Font("Arial", 9F);
            this.tblContatti.LocationFloat = new DevExpress.Utils.PointFloat(0F, 165.3543F);
            this.tblContatti.Name = "tblContatti";
            this.tblContatti.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.tblContattiRow1,
            this.tblContattiRow2});
            this.tblContatti.SizeF = new System.Drawing.SizeF(787.4016F, 59.05513F);
            // 
            // tblContattiRow1
            // 
            this.tblContattiRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.c1_1,
            this.c1_2,
            this.c1_3});
            this.tblContattiRow1.Name = "tblContattiRow1";
            this.tblContattiRow1.Weight = 0.22115384615384615D;
            // 
            // c1_1
            // 
            this.c1_1.Font = new System.Drawing.Font("Arial", 8F);
            this.c1_1.Name = "c1_1";
            this.c1_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c1_1.StylePriority.UseFont = false;
            this.c1_1.StylePriority.UsePadding = false;
            this.c1_1.Text = "Dominio email istituzionale";
            this.c1_1.Weight = 0.058823529411764705D;
            // 
            // c1_2
            // 
            this.c1_2.AllowMarkupText = true;
            this.c1_2.Font = new System.Drawing.Font("Arial", 8F);
            this.c1_2.Multiline = true;
            this.c1_2.Name = "c1_2";
            this.c1_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c1_2.StylePriority.UseFont = false;
            this.c1_2.StylePriority.UsePadding = false;
            this.c1_2.Weight = 0.058823529411764705D;
            // 
            // c1_3
            // 
            this.c1_3.Font = new System.Drawing.Font("Arial", 8F);
            this.c1_3.Multiline = true;
            this.c1_3.Name = "c1_3";
            this.c1_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c1_3.StylePriority.UseFont = false;
            this.c1_3.StylePriority.UsePadding = false;
            this.c1_3.Weight = 0.11764705882352941D;
            // 
            // tblContattiRow2
            // 
            this.tblContattiRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.c2_1,
            this.c2_2,
            this.c2_3,
            this.c2_4});
            this.tblContattiRow2.Name = "tblContattiRow2";
            this.tblContattiRow2.Weight = 0.22115384615384615D;
            // 
            // c2_1
            // 
            this.c2_1.AllowMarkupText = true;
            this.c2_1.Font = new System.Drawing.Font("Arial", 8F);
            this.c2_1.Multiline = true;
            this.c2_1.Name = "c2_1";
            this.c2_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c2_1.StylePriority.UseFont = false;
            this.c2_1.StylePriority.UsePadding = false;
            this.c2_1.Weight = 0.058823529411764705D;
            // 
            // c2_2
            // 
            this.c2_2.AllowMarkupText = true;
            this.c2_2.Font = new System.Drawing.Font("Arial", 8F);
            this.c2_2.Multiline = true;
            this.c2_2.Name = "c2_2";
            this.c2_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c2_2.StylePriority.UseFont = false;
            this.c2_2.StylePriority.UsePadding = false;
            this.c2_2.Weight = 0.058823529411764705D;
            // 
            // c2_3
            // 
            this.c2_3.AllowMarkupText = true;
            this.c2_3.Font = new System.Drawing.Font("Arial", 8F);
            this.c2_3.Multiline = true;
            this.c2_3.Name = "c2_3";
            this.c2_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c2_3.StylePriority.UseFont = false;
            this.c2_3.StylePriority.UsePadding = false;
            this.c2_3.Weight = 0.058823529411764705D;
            // 
            // c2_4
            // 
            this.c2_4.AllowMarkupText = true;
            this.c2_4.Font = new System.Drawing.Font("Arial", 8F);
            this.c2_4.Multiline = true;
            this.c2_4.Name = "c2_4";
            this.c2_4.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.c2_4.StylePriority.UseFont = false;
            this.c2_4.StylePriority.UsePadding = false;
            this.c2_4.Weight = 0.058823529411764705D;
            // 
            // tblDirigenza
            // 
            this.tblDirigenza.Borders = DevExpress.XtraPrinting.BorderSide.All;
            this.tblDirigenza.BorderWidth = 2F;
            this.tblDirigenza.Font = new System.Drawing.Font("Arial", 9F);
            this.tblDirigenza.LocationFloat = new DevExpress.Utils.PointFloat(0F, 236.2205F);
            this.tblDirigenza.Name = "tblDirigenza";
            this.tblDirigenza.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.tblDirigenzaRow1,
            this.tblDirigenzaRow2});
            this.tblDirigenza.SizeF = new System.Drawing.SizeF(787.4016F, 59.05513F);
            // 
            // tblDirigenzaRow1
            // 
            this.tblDirigenzaRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.d1_1,
            this.d1_2,
            this.d1_3});
            this.tblDirigenzaRow1.Name = "tblDirigenzaRow1";
            this.tblDirigenzaRow1.Weight = 0.22115384615384615D;
            // 
            // d1_1
            // 
            this.d1_1.Font = new System.Drawing.Font("Arial", 8F);
            this.d1_1.Multiline = true;
            this.d1_1.Name = "d1_1";
            this.d1_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d1_1.StylePriority.UseFont = false;
            this.d1_1.StylePriority.UsePadding = false;
            this.d1_1.Weight = 0.058823529411764705D;
            // 
            // d1_2
            // 
            this.d1_2.Font = new System.Drawing.Font("Arial", 8F);
            this.d1_2.Multiline = true;
            this.d1_2.Name = "d1_2";
            this.d1_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d1_2.StylePriority.UseFont = false;
            this.d1_2.StylePriority.UsePadding = false;
            this.d1_2.Weight = 0.058823529411764705D;
            // 
            // d1_3
            // 
            this.d1_3.Font = new System.Drawing.Font("Arial", 8F);
            this.d1_3.Multiline = true;
            this.d1_3.Name = "d1_3";
            this.d1_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d1_3.StylePriority.UseFont = false;
            this.d1_3.StylePriority.UsePadding = false;
            this.d1_3.Weight = 0.058823529411764705D;
            // 
            // tblDirigenzaRow2
            // 
            this.tblDirigenzaRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.d2_1,
            this.d2_2,
            this.d2_3});
            this.tblDirigenzaRow2.Name = "tblDirigenzaRow2";
            this.tblDirigenzaRow2.Weight = 0.22115384615384615D;
            // 
            // d2_1
            // 
            this.d2_1.Font = new System.Drawing.Font("Arial", 8F);
            this.d2_1.Multiline = true;
            this.d2_1.Name = "d2_1";
            this.d2_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d2_1.StylePriority.UseFont = false;
            this.d2_1.StylePriority.UsePadding = false;
            this.d2_1.Weight = 0.058823529411764705D;
            // 
            // d2_2
            // 
            this.d2_2.Font = new System.Drawing.Font("Arial", 8F);
            this.d2_2.Multiline = true;
            this.d2_2.Name = "d2_2";
            this.d2_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d2_2.StylePriority.UseFont = false;
            this.d2_2.StylePriority.UsePadding = false;
            this.d2_2.Weight = 0.058823529411764705D;
            // 
            // d2_3
            // 
            this.d2_3.Font = new System.Drawing.Font("Arial", 8F);
            this.d2_3.Multiline = true;
            this.d2_3.Name = "d2_3";
            this.d2_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.d2_3.StylePriority.UseFont = false;
            this.d2_3.StylePriority.UsePadding = false;
            this.d2_3.Weight = 0.058823529411764705D;
            // 
            // tblSostegno
            // 
            this.tblSostegno.Borders = DevExpress.XtraPrinting.BorderSide.All;
            this.tblSostegno.BorderWidth = 2F;
            this.tblSostegno.Font = new System.Drawing.Font("Arial", 9F);
            this.tblSostegno.LocationFloat = new DevExpress.Utils.PointFloat(0F, 307.0866F);
            this.tblSostegno.Name = "tblSostegno";
            this.tblSostegno.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.tblSostegnoRow1,
            this.tblSostegnoRow2});
            this.tblSostegno.SizeF = new System.Drawing.SizeF(787.4016F, 59.05511F);
            // 
            // tblSostegnoRow1
            // 
            this.tblSostegnoRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.s1_1,
            this.s1_2,
            this.s1_3,
            this.s1_4,
            this.s1_5});
            this.tblSostegnoRow1.Name = "tblSostegnoRow1";
            this.tblSostegnoRow1.Weight = 0.22115384615384615D;
            // 
            // s1_1
            // 
            this.s1_1.AllowMarkupText = true;
            this.s1_1.Font = new System.Drawing.Font("Arial", 8F);
            this.s1_1.Name = "s1_1";
            this.s1_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s1_1.StylePriority.UseFont = false;
            this.s1_1.StylePriority.UsePadding = false;
            this.s1_1.Weight = 0.083333335917154831D;
            // 
            // s1_2
            // 
            this.s1_2.AllowMarkupText = true;
            this.s1_2.Font = new System.Drawing.Font("Arial", 8F);
            this.s1_2.Name = "s1_2";
            this.s1_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s1_2.StylePriority.UseFont = false;
            this.s1_2.StylePriority.UsePadding = false;
            this.s1_2.Weight = 0.083333332687377977D;
            // 
            // s1_3
            // 
            this.s1_3.AllowMarkupText = true;
            this.s1_3.Font = new System.Drawing.Font("Arial", 8F);
            this.s1_3.Name = "s1_3";
            this.s1_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s1_3.StylePriority.UseFont = false;
            this.s1_3.StylePriority.UsePadding = false;
            this.s1_3.Weight = 0.066494464653373621D;
            // 
            // s1_4
            // 
            this.s1_4.AllowMarkupText = true;
            this.s1_4.Font = new System.Drawing.Font("Arial", 8F);
            this.s1_4.Name = "s1_4";
            this.s1_4.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s1_4.StylePriority.UseFont = false;
            this.s1_4.StylePriority.UsePadding = false;
            this.s1_4.Weight = 0.033505533408760253D;
            // 
            // s1_5
            // 
            this.s1_5.AllowMarkupText = true;
            this.s1_5.Font = new System.Drawing.Font("Arial", 8F);
            this.s1_5.Name = "s1_5";
            this.s1_5.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s1_5.StylePriority.UseFont = false;
            this.s1_5.StylePriority.UsePadding = false;
            this.s1_5.Text = "Chiusure";
            this.s1_5.Weight = 0.066666666666666666D;
            // 
            // tblSostegnoRow2
            // 
            this.tblSostegnoRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.s2_1,
            this.s2_2,
            this.s2_4,
            this.s2_5});
            this.tblSostegnoRow2.Name = "tblSostegnoRow2";
            this.tblSostegnoRow2.Weight = 0.22115384615384615D;
            // 
            // s2_1
            // 
            this.s2_1.AllowMarkupText = true;
            this.s2_1.Font = new System.Drawing.Font("Arial", 8F);
            this.s2_1.Name = "s2_1";
            this.s2_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s2_1.StylePriority.UseFont = false;
            this.s2_1.StylePriority.UsePadding = false;
            this.s2_1.Weight = 0.083333335917154831D;
            // 
            // s2_2
            // 
            this.s2_2.AllowMarkupText = true;
            this.s2_2.Font = new System.Drawing.Font("Arial", 8F);
            this.s2_2.Name = "s2_2";
            this.s2_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s2_2.StylePriority.UseFont = false;
            this.s2_2.StylePriority.UsePadding = false;
            this.s2_2.Weight = 0.14982779734075158D;
            // 
            // s2_4
            // 
            this.s2_4.AllowMarkupText = true;
            this.s2_4.Font = new System.Drawing.Font("Arial", 8F);
            this.s2_4.Name = "s2_4";
            this.s2_4.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s2_4.StylePriority.UseFont = false;
            this.s2_4.StylePriority.UsePadding = false;
            this.s2_4.Weight = 0.033505533408760253D;
            // 
            // s2_5
            // 
            this.s2_5.AllowMarkupText = true;
            this.s2_5.Font = new System.Drawing.Font("Arial", 8F);
            this.s2_5.Name = "s2_5";
            this.s2_5.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.s2_5.StylePriority.UseFont = false;
            this.s2_5.StylePriority.UsePadding = false;
            this.s2_5.Weight = 0.066666666666666666D;
            // 
            // xrLabel1
            // 
            this.xrLabel1.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Top)));
            this.xrLabel1.BorderWidth = 2F;
            this.xrLabel1.CanGrow = false;
            this.xrLabel1.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.xrLabel1.Name = "xrLabel1";
            this.xrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 8, 0, 100F);
            this.xrLabel1.SizeF = new System.Drawing.SizeF(112.486F, 22.49719F);
            this.xrLabel1.StylePriority.UseBorders = false;
            this.xrLabel1.StylePriority.UseBorderWidth = false;
            this.xrLabel1.StylePriority.UseFont = false;
            this.xrLabel1.StylePriority.UsePadding = false;
            this.xrLabel1.Text = "Scuola";
            this.xrLabel1.WordWrap = false;
            // 
            // h1_2
            // 
            this.h1_2.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Top | DevExpress.XtraPrinting.BorderSide.Right)));
            this.h1_2.BorderWidth = 2F;
            this.h1_2.CanGrow = false;
            this.h1_2.Font = new System.Drawing.Font("Arial", 9F);
            this.h1_2.LocationFloat = new DevExpress.Utils.PointFloat(112.486F, 0F);
            this.h1_2.Name = "h1_2";
            this.h1_2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 5, 8, 10, 100F);
            this.h1_2.SizeF = new System.Drawing.SizeF(281.2148F, 22.49719F);
            this.h1_2.StylePriority.UseBorders = false;
            this.h1_2.StylePriority.UseBorderWidth = false;
            this.h1_2.StylePriority.UseFont = false;
            this.h1_2.StylePriority.UsePadding = false;
            this.h1_2.StylePriority.UseTextAlignment = false;
            this.h1_2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.h1_2.WordWrap = false;
            // 
            // h1_3
            // 
            this.h1_3.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.h1_3.BorderWidth = 2F;
            this.h1_3.CanGrow = false;
            this.h1_3.Font = new System.Drawing.Font("Arial", 8F);
            this.h1_3.LocationFloat = new DevExpress.Utils.PointFloat(393.7008F, 0F);
            this.h1_3.Name = "h1_3";
            this.h1_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 8, 10, 100F);
            this.h1_3.SizeF = new System.Drawing.SizeF(196.8504F, 22.49719F);
            this.h1_3.StylePriority.UseBorders = false;
            this.h1_3.StylePriority.UseBorderWidth = false;
            this.h1_3.StylePriority.UseFont = false;
            this.h1_3.StylePriority.UsePadding = false;
            this.h1_3.Text = "Codice Ministriale";
            this.h1_3.WordWrap = false;
            // 
            // h1_4
            // 
            this.h1_4.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Top | DevExpress.XtraPrinting.BorderSide.Right)));
            this.h1_4.BorderWidth = 2F;
            this.h1_4.CanGrow = false;
            this.h1_4.Font = new System.Drawing.Font("Arial", 8F);
            this.h1_4.LocationFloat = new DevExpress.Utils.PointFloat(590.5511F, 0F);
            this.h1_4.Name = "h1_4";
            this.h1_4.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 8, 10, 100F);
            this.h1_4.SizeF = new System.Drawing.SizeF(196.8504F, 22.49719F);
            this.h1_4.StylePriority.UseBorders = false;
            this.h1_4.StylePriority.UseBorderWidth = false;
            this.h1_4.StylePriority.UseFont = false;
            this.h1_4.StylePriority.UsePadding = false;
            this.h1_4.Text = "Istituto di Riferimento";
            this.h1_4.WordWrap = false;
            // 
            // h2_1
            // 
            this.h2_1.AllowMarkupText = true;
            this.h2_1.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Right)));
            this.h2_1.BorderWidth = 2F;
            this.h2_1.CanGrow = false;
            this.h2_1.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.h2_1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 22.49719F);
            this.h2_1.Name = "h2_1";
            this.h2_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 2, 10, 100F);
            this.h2_1.SizeF = new System.Drawing.SizeF(393.7008F, 22.49719F);
            this.h2_1.StylePriority.UseBorders = false;
            this.h2_1.StylePriority.UseBorderWidth = false;
            this.h2_1.StylePriority.UseFont = false;
            this.h2_1.StylePriority.UsePadding = false;
            this.h2_1.WordWrap = false;
            // 
            // h2_3
            // 
            this.h2_3.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
            this.h2_3.BorderWidth = 2F;
            this.h2_3.CanGrow = false;
            this.h2_3.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.h2_3.LocationFloat = new DevExpress.Utils.PointFloat(393.7008F, 22.4972F);
            this.h2_3.Name = "h2_3";
            this.h2_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 2, 10, 100F);
            this.h2_3.SizeF = new System.Drawing.SizeF(196.8504F, 22.49719F);
            this.h2_3.StylePriority.UseBorders = false;
            this.h2_3.StylePriority.UseBorderWidth = false;
            this.h2_3.StylePriority.UseFont = false;
            this.h2_3.StylePriority.UsePadding = false;
            this.h2_3.WordWrap = false;
            // 
            // h2_4
            // 
            this.h2_4.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Right | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.h2_4.BorderWidth = 2F;
            this.h2_4.CanGrow = false;
            this.h2_4.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.h2_4.LocationFloat = new DevExpress.Utils.PointFloat(590.5511F, 22.49719F);
            this.h2_4.Name = "h2_4";
            this.h2_4.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 2, 10, 100F);
            this.h2_4.SizeF = new System.Drawing.SizeF(196.8504F, 22.49719F);
            this.h2_4.StylePriority.UseBorders = false;
            this.h2_4.StylePriority.UseBorderWidth = false;
            this.h2_4.StylePriority.UseFont = false;
            this.h2_4.StylePriority.UsePadding = false;
            this.h2_4.WordWrap = false;
            // 
            // h3_1
            // 
            this.h3_1.AllowMarkupText = true;
            this.h3_1.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Right)));
            this.h3_1.BorderWidth = 2F;
            this.h3_1.CanGrow = false;
            this.h3_1.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.h3_1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 44.99438F);
            this.h3_1.Name = "h3_1";
            this.h3_1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 10, 10, 100F);
            this.h3_1.SizeF = new System.Drawing.SizeF(393.7008F, 44.99438F);
            this.h3_1.StylePriority.UseBorders = false;
            this.h3_1.StylePriority.UseBorderWidth = false;
            this.h3_1.StylePriority.UseFont = false;
            this.h3_1.StylePriority.UsePadding = false;
            this.h3_1.WordWrap = false;
            // 
            // h3_3
            // 
            this.h3_3.AllowMarkupText = true;
            this.h3_3.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Right | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.h3_3.BorderWidth = 2F;
            this.h3_3.CanGrow = false;
            this.h3_3.Font = new System.Drawing.Font("Arial", 9F);
            this.h3_3.LocationFloat = new DevExpress.Utils.PointFloat(393.7008F, 44.99438F);
            this.h3_3.Name = "h3_3";
            this.h3_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 5, 5, 100F);
            this.h3_3.SizeF = new System.Drawing.SizeF(393.7008F, 22.49719F);
            this.h3_3.StylePriority.UseBorders = false;
            this.h3_3.StylePriority.UseBorderWidth = false;
            this.h3_3.StylePriority.UseFont = false;
            this.h3_3.StylePriority.UsePadding = false;
            this.h3_3.WordWrap = false;
            // 
            // xrLabel11
            // 
            this.xrLabel11.Borders = DevExpress.XtraPrinting.BorderSide.Right;
            this.xrLabel11.BorderWidth = 2F;
            this.xrLabel11.CanGrow = false;
            this.xrLabel11.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(393.7008F, 67.49156F);
            this.xrLabel11.Multiline = true;
            this.xrLabel11.Name = "xrLabel11";
            this.xrLabel11.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 8, 10, 100F);
            this.xrLabel11.SizeF = new System.Drawing.SizeF(393.7008F, 22.49719F);
            this.xrLabel11.StylePriority.UseBorders = false;
            this.xrLabel11.StylePriority.UseBorderWidth = false;
            this.xrLabel11.StylePriority.UseFont = false;
            this.xrLabel11.StylePriority.UsePadding = false;
            this.xrLabel11.Text = "Raccolto da";
            this.xrLabel11.WordWrap = false;
            // 
            // xrLabel12
            // 
            this.xrLabel12.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Top)
                        | DevExpress.XtraPrinting.BorderSide.Right)));
            this.xrLabel12.BorderWidth = 2F;
            this.xrLabel12.CanGrow = false;
            this.xrLabel12.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(0F, 89.98875F);
            this.xrLabel12.Name = "xrLabel12";
            this.xrLabel12.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.xrLabel12.SizeF = new System.Drawing.SizeF(393.7008F, 22.49719F);
            this.xrLabel12.StylePriority.UseBorders = false;
            this.xrLabel12.StylePriority.UseBorderWidth = false;
            this.xrLabel12.StylePriority.UseFont = false;
            this.xrLabel12.StylePriority.UsePadding = false;
            this.xrLabel12.Text = "Sede centrale";
            this.xrLabel12.WordWrap = false;
            // 
            // h4_3
            // 
            this.h4_3.Borders = ((DevExpress.XtraPrinting.BorderSide)((DevExpress.XtraPrinting.BorderSide.Top | DevExpress.XtraPrinting.BorderSide.Right)));
            this.h4_3.BorderWidth = 2F;
            this.h4_3.CanGrow = false;
            this.h4_3.Font = new System.Drawing.Font("Arial", 9F);
            this.h4_3.LocationFloat = new DevExpress.Utils.PointFloat(393.7008F, 89.98876F);
            this.h4_3.Name = "h4_3";
            this.h4_3.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 2, 10, 100F);
            this.h4_3.SizeF = new System.Drawing.SizeF(393.7008F, 22.49719F);
            this.h4_3.StylePriority.UseBorders = false;
            this.h4_3.StylePriority.UseBorderWidth = false;
            this.h4_3.StylePriority.UseFont = false;
            this.h4_3.StylePriority.UsePadding = false;
            this.h4_3.WordWrap = false;
            // 
            // xrLabel14
            // 
            this.xrLabel14.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Top)
                        | DevExpress.XtraPrinting.BorderSide.Right)));
            this.xrLabel14.BorderWidth = 2F;
            this.xrLabel14.CanGrow = false;
            this.xrLabel14.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel14.LocationFloat = new DevExpress.Utils.PointFloat(0F, 112.4859F);
            this.xrLabel14.Name = "xrLabel14";
            this.xrLabel14.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.xrLabel14.SizeF = new System.Drawing.SizeF(787.4016F, 22.49719F);
            this.xrLabel14.StylePriority.UseBorders = false;
            this.xrLabel14.StylePriority.UseBorderWidth = false;
            this.xrLabel14.StylePriority.UseFont = false;
            this.xrLabel14.StylePriority.UsePadding = false;
            this.xrLabel14.Text = "Dipendenze";
            this.xrLabel14.WordWrap = false;
            // 
            // xrLabel15
            // 
            this.xrLabel15.Borders = DevExpress.XtraPrinting.BorderSide.All;
            this.xrLabel15.BorderWidth = 2F;
            this.xrLabel15.CanGrow = false;
            this.xrLabel15.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel15.LocationFloat = new DevExpress.Utils.PointFloat(0F, 134.9831F);
            this.xrLabel15.Name = "xrLabel15";
            this.xrLabel15.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.xrLabel15.SizeF = new System.Drawing.SizeF(787.4016F, 22.49718F);
            this.xrLabel15.StylePriority.UseBorders = false;
            this.xrLabel15.StylePriority.UseBorderWidth = false;
            this.xrLabel15.StylePriority.UseFont = false;
            this.xrLabel15.StylePriority.UsePadding = false;
            this.xrLabel15.Text = "Plessi";
            this.xrLabel15.WordWrap = false;
            // 
            // ReportFooter
            // 
            this.ReportFooter.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.tblVacanze,
            this.lblFooter});
            this.ReportFooter.HeightF = 133.5828F;
            this.ReportFooter.Name = "ReportFooter";
            // 
            // tblVacanze
            // 
            this.tblVacanze.Borders = DevExpress.XtraPrinting.BorderSide.All;
            this.tblVacanze.BorderWidth = 2F;
            this.tblVacanze.Font = new System.Drawing.Font("Arial", 9F);
            this.tblVacanze.LocationFloat = new DevExpress.Utils.PointFloat(0F, 12.61417F);
            this.tblVacanze.Name = "tblVacanze";
            this.tblVacanze.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.tblVacanzeRow});
            this.tblVacanze.SizeF = new System.Drawing.SizeF(787.4016F, 78.74015F);
            // 
            // tblVacanzeRow
            // 
            this.tblVacanzeRow.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.vacLabel,
            this.vacList});
            this.tblVacanzeRow.Name = "tblVacanzeRow";
            this.tblVacanzeRow.Weight = 0.12994350282485875D;
            // 
            // vacLabel
            // 
            this.vacLabel.Font = new System.Drawing.Font("Arial", 9F);
            this.vacLabel.Name = "vacLabel";
            this.vacLabel.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.vacLabel.StylePriority.UseFont = false;
            this.vacLabel.StylePriority.UsePadding = false;
            this.vacLabel.Text = "Vacanze scolastiche";
            this.vacLabel.Weight = 0.055555555555555552D;
            // 
            // vacList
            // 
            this.vacList.Multiline = true;
            this.vacList.Name = "vacList";
            this.vacList.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.vacList.StylePriority.UsePadding = false;
            this.vacList.Weight = 0.055555555555555552D;
            // 
            // lblFooter
            // 
            this.lblFooter.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.lblFooter.LocationFloat = new DevExpress.Utils.PointFloat(0F, 93.16541F);
            this.lblFooter.Multiline = true;
            this.lblFooter.Name = "lblFooter";
            this.lblFooter.SizeF = new System.Drawing.SizeF(787F, 31.49606F);
            this.lblFooter.StylePriority.UseFont = false;
            this.lblFooter.StylePriority.UseTextAlignment = false;
            this.lblFooter.Text = resources.GetString("lblFooter.Text");
            this.lblFooter.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // drTabellaUnica
            // 
            this.drTabellaUnica.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.drTabellaUnicaDetail});
            this.drTabellaUnica.DataMember = "TabellaUnica";
            this.drTabellaUnica.DataSource = this.DataSource;
            this.drTabellaUnica.Level = 0;
            this.drTabellaUnica.Name = "drTabellaUnica";
            // 
            // drTabellaUnicaDetail
            // 
            this.drTabellaUnicaDetail.HeightF = 23.62205F;
            this.drTabellaUnicaDetail.HierarchyPrintOptions.Indent = 7.874016F;
            this.drTabellaUnicaDetail.Name = "drTabellaUnicaDetail";
            // 
            // tblDinamica
            // 
            this.tblDinamica.Borders = ((DevExpress.XtraPrinting.BorderSide)(DevExpress.XtraPrinting.BorderSide.All));
            this.tblDinamica.BorderWidth = 1.5F;
            this.tblDinamica.Font = new System.Drawing.Font("Arial", 9F);
            this.tblDinamica.LocationFloat = new DevExpress.Utils.PointFloat(0F, 377F);
            this.tblDinamica.Name = "tblDinamica";
            this.tblDinamica.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.tblDinamicaRow,
            this.xrTableRow1,
            this.xrTableRow2});
            this.tblDinamica.SizeF = new System.Drawing.SizeF(787F, 70.86612F);
            // 
            // tblDinamicaRow
            // 
            this.tblDinamicaRow.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.td_Sezione,
            this.td_Classi,
            this.td_Alunni,
            this.td_ValoreOrario,
            this.td_OrarioDx});
            this.tblDinamicaRow.Name = "tblDinamicaRow";
            this.tblDinamicaRow.Weight = 0.62162162162162171D;
            // 
            // td_Sezione
            // 
            this.td_Sezione.Multiline = true;
            this.td_Sezione.Name = "td_Sezione";
            this.td_Sezione.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_Sezione.StylePriority.UsePadding = false;
            this.td_Sezione.Weight = 0.23274815887919449D;
            // 
            // td_Classi
            // 
            this.td_Classi.Font = new System.Drawing.Font("Arial", 8F);
            this.td_Classi.Multiline = true;
            this.td_Classi.Name = "td_Classi";
            this.td_Classi.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_Classi.StylePriority.UseFont = false;
            this.td_Classi.StylePriority.UsePadding = false;
            this.td_Classi.Text = "Classi";
            this.td_Classi.Weight = 0.041034663974576426D;
            // 
            // td_Alunni
            // 
            this.td_Alunni.Font = new System.Drawing.Font("Arial", 8F);
            this.td_Alunni.Multiline = true;
            this.td_Alunni.Name = "td_Alunni";
            this.td_Alunni.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_Alunni.StylePriority.UseFont = false;
            this.td_Alunni.StylePriority.UsePadding = false;
            this.td_Alunni.Text = "Alunni";
            this.td_Alunni.Weight = 0.052769351242876926D;
            // 
            // td_ValoreOrario
            // 
            this.td_ValoreOrario.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Top)
                        | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.td_ValoreOrario.CanShrink = true;
            this.td_ValoreOrario.Multiline = true;
            this.td_ValoreOrario.Name = "td_ValoreOrario";
            this.td_ValoreOrario.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_ValoreOrario.RowSpan = 2;
            this.td_ValoreOrario.StylePriority.UseBorders = false;
            this.td_ValoreOrario.StylePriority.UsePadding = false;
            this.td_ValoreOrario.StylePriority.UseTextAlignment = false;
            this.td_ValoreOrario.Text = "Orario";
            this.td_ValoreOrario.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.td_ValoreOrario.Weight = 0.13174036755126312D;
            // 
            // xrTableRow1
            // 
            this.xrTableRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.td_Totali,
            this.td_TotaliClassi,
            this.td_TotaliAlunni,
            this.xrTableCell5,
            this.xrTableCell4});
            this.xrTableRow1.Name = "xrTableRow1";
            this.xrTableRow1.Weight = 0.62162162162162171D;
            // 
            // td_Totali
            // 
            this.td_Totali.Font = new System.Drawing.Font("Arial", 8F);
            this.td_Totali.Multiline = true;
            this.td_Totali.Name = "td_Totali";
            this.td_Totali.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_Totali.StylePriority.UseFont = false;
            this.td_Totali.StylePriority.UsePadding = false;
            this.td_Totali.Text = "Totali";
            this.td_Totali.Weight = 0.23274817233551734D;
            // 
            // td_TotaliClassi
            // 
            this.td_TotaliClassi.Multiline = true;
            this.td_TotaliClassi.Name = "td_TotaliClassi";
            this.td_TotaliClassi.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_TotaliClassi.StylePriority.UsePadding = false;
            this.td_TotaliClassi.Weight = 0.041034665164685444D;
            // 
            // td_TotaliAlunni
            // 
            this.td_TotaliAlunni.Multiline = true;
            this.td_TotaliAlunni.Name = "td_TotaliAlunni";
            this.td_TotaliAlunni.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_TotaliAlunni.StylePriority.UsePadding = false;
            this.td_TotaliAlunni.Weight = 0.05276933644862848D;
            // 
            // xrTableCell5
            // 
            this.xrTableCell5.CanShrink = true;
            this.xrTableCell5.Multiline = true;
            this.xrTableCell5.Name = "xrTableCell5";
            this.xrTableCell5.Weight = 0.1317403682221048D;
            // 
            // xrTableRow2
            // 
            this.xrTableRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.td_specializzazioni,
            this.td_Mensa,
            this.td_OrarioDx2});
            this.xrTableRow2.Name = "xrTableRow2";
            this.xrTableRow2.Weight = 0.62162162162162171D;
            // 
            // td_specializzazioni
            // 
            this.td_specializzazioni.Font = new System.Drawing.Font("Arial", 8F);
            this.td_specializzazioni.Multiline = true;
            this.td_specializzazioni.Name = "td_specializzazioni";
            this.td_specializzazioni.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_specializzazioni.StylePriority.UseFont = false;
            this.td_specializzazioni.StylePriority.UsePadding = false;
            this.td_specializzazioni.Text = "td_specializzazioni";
            this.td_specializzazioni.Weight = 0.32655216284746014D;
            // 
            // td_Mensa
            // 
            this.td_Mensa.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Left | DevExpress.XtraPrinting.BorderSide.Top)
                        | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.td_Mensa.Multiline = true;
            this.td_Mensa.Name = "td_Mensa";
            this.td_Mensa.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_Mensa.StylePriority.UseBorders = false;
            this.td_Mensa.StylePriority.UsePadding = false;
            this.td_Mensa.StylePriority.UseTextAlignment = false;
            this.td_Mensa.Text = "Mensa";
            this.td_Mensa.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.td_Mensa.Weight = 0.1317403682221048D;
            // 
            // td_OrarioDx
            // 
            this.td_OrarioDx.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Top | DevExpress.XtraPrinting.BorderSide.Right)
                        | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.td_OrarioDx.Multiline = true;
            this.td_OrarioDx.Name = "td_OrarioDx";
            this.td_OrarioDx.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_OrarioDx.RowSpan = 2;
            this.td_OrarioDx.StylePriority.UseBorders = false;
            this.td_OrarioDx.StylePriority.UsePadding = false;
            this.td_OrarioDx.StylePriority.UseTextAlignment = false;
            this.td_OrarioDx.Text = "Orario Dx";
            this.td_OrarioDx.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.td_OrarioDx.Weight = 0.11428099739320792D;
            // 
            // xrTableCell4
            // 
            this.xrTableCell4.Multiline = true;
            this.xrTableCell4.Name = "xrTableCell4";
            this.xrTableCell4.Text = "xrTableCell4";
            this.xrTableCell4.Weight = 0.11428100880159842D;
            // 
            // td_OrarioDx2
            // 
            this.td_OrarioDx2.Borders = ((DevExpress.XtraPrinting.BorderSide)(((DevExpress.XtraPrinting.BorderSide.Top | DevExpress.XtraPrinting.BorderSide.Right)
                        | DevExpress.XtraPrinting.BorderSide.Bottom)));
            this.td_OrarioDx2.Multiline = true;
            this.td_OrarioDx2.Name = "td_OrarioDx2";
            this.td_OrarioDx2.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 10, 100F);
            this.td_OrarioDx2.StylePriority.UseBorders = false;
            this.td_OrarioDx2.StylePriority.UsePadding = false;
            this.td_OrarioDx2.StylePriority.UseTextAlignment = false;
            this.td_OrarioDx2.Text = "Orario Dx 2";
            this.td_OrarioDx2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.td_OrarioDx2.Weight = 0.11428101990296949D;
            // 
            // Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA
            // 
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.TopMargin,
            this.BottomMargin,
            this.ReportHeader,
            this.Detail,
            this.ReportFooter,
            this.drTabellaUnica});
            this.Margins = new System.Drawing.Printing.Margins(35, 28, 45, 20);
            this.Version = "22.1";
            this.BeforePrint += new System.Drawing.Printing.PrintEventHandler(this.Rpt_SediScolastiche_FoglioScuola_Toscana_XTRA_BeforePrint);

            ((System.ComponentModel.ISupportInitialize)(this.tblContatti)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblDirigenza)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblSostegno)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblVacanze)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tblDinamica)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();

        }

        /// <summary>
        /// Stays null unless the JSON constructor supplies it; BeforePrint checks it before reading
        /// any section.
        /// </summary>
        private JObject _jsonReport;
        private TopMarginBand TopMargin;
        private BottomMarginBand BottomMargin;
        private DetailBand Detail;
        private ReportHeaderBand ReportHeader;
        private ReportFooterBand ReportFooter;
        /// <summary>
        /// Interpolated into LBL_ANNO; it stays empty when the parameterless constructor is used.
        /// </summary>
        private string _AnnoScolastico = "";
        private XRTable tblContatti;
        private XRTableRow tblContattiRow1;
        private XRTableRow tblContattiRow2;
        private XRTableCell c1_1;
        private XRTableCell c1_2;
        private XRTableCell c1_3;
        private XRTableCell c2_1;
        private XRTableCell c2_2;
        private XRTableCell c2_3;
        private XRTable tblDirigenza;
        private XRTableRow tblDirigenzaRow1;
        private XRTableRow tblDirigenzaRow2;
        private XRTableCell d1_1;
        private XRTableCell d1_2;
        private XRTableCell d1_3;
        private XRTableCell d2_1;
        private XRTableCell d2_2;
        private XRTableCell d2_3;
        private XRTable tblSostegno;
        private XRTableRow tblSostegnoRow1;
        private XRTableRow tblSostegnoRow2;
        private XRTableCell s1_1;
        private XRTableCell s1_2;
        private XRTableCell s1_3;
        private XRTableCell s1_4;
        private XRTableCell s1_5;
        private XRTableCell s2_1;
        private XRTableCell s2_2;
        private XRTableCell s2_4;
        private XRTableCell s2_5;
        /// <summary>
        /// Its DataSource is copied from the report's DataSource while InitializeComponent runs, so
        /// any later change to the report's DataSource does not reach it through this assignment.
        /// </summary>
        private DetailReportBand drTabellaUnica;
        private DetailBand drTabellaUnicaDetail;
        private XRTable tblVacanze;
        private XRTableRow tblVacanzeRow;
        private XRTableCell vacLabel;
        private XRTableCell vacList;

        private XRLabel lblFooter;
        private TopMarginBand topMarginBand1;
        private DetailBand detailBand1;
        private BottomMarginBand bottomMarginBand1;
        private XRLabel LBL_ANNO;
        private XRTableCell c2_4;
        private XRLabel xrLabel1;
        private XRLabel h1_2;
        private XRLabel h1_3;
        private XRLabel h1_4;
        private XRLabel h2_1;
        private XRLabel h2_3;
        private XRLabel h2_4;
        private XRLabel h3_1;
        private XRLabel h3_3;
        private XRLabel xrLabel11;
        private XRLabel xrLabel12;
        private XRLabel h4_3;
        private XRLabel xrLabel14;
        private XRLabel xrLabel15;
        private XRTable tblDinamica;
        private XRTableRow tblDinamicaRow;
        private XRTableCell td_Sezione;
        private XRTableCell td_Classi;
        private XRTableCell td_Alunni;
        private XRTableCell td_ValoreOrario;
        private XRTableRow xrTableRow1;
        private XRTableCell td_Totali;
        private XRTableCell td_TotaliClassi;
        private XRTableCell td_TotaliAlunni;
        private XRTableCell xrTableCell5;
        private XRTableCell td_OrarioDx;
        private XRTableCell xrTableCell4;
        private XRTableRow xrTableRow2;
        private XRTableCell td_specializzazioni;
        private XRTableCell td_Mensa;
        private XRTableCell td_OrarioDx2;

        private IContainer components = null;
        /// <summary>
        /// Disposes components only when called from Dispose() and the container exists, then lets
        /// XtraReport release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
#pragma warning restore 1591
