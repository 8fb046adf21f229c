/*
 * Declares a DevExpress XtraReport and its controls: a detail band, three group header and footer
 * band pairs, report and page header and footer bands, margin bands, many labels, two page-info
 * controls, a subreport, a picture box, a line and two calculated fields. The constructor's only
 * step is calling InitializeComponent. Dispose releases the optional components container and then
 * hands off to the XtraReport base class.
 */
namespace CALRIRIA.STAMPE.ORDINI.REPORT.SEDI_SCOLASTICHE {
    using System.ComponentModel;
    using System.Windows.Forms;
    using DevExpress.XtraReports.UI;
    
    public partial class Rpt_SediScolastiche_FoglioScuola_Disciplina_XTRA : DevExpress.XtraReports.UI.XtraReport {
        /// <summary>
        /// The detail band is printed by DevExpress once for each row of the report's data source,
        /// so anything placed in it repeats per record.
        /// </summary>
        private DevExpress.XtraReports.UI.DetailBand Area3;
        
        /// <summary>
        /// Labels with a numeric suffix are declared without initializers, so each stays null until
        /// it is created and assigned, and nothing here reads them.
        /// </summary>
        private DevExpress.XtraReports.UI.XRLabel CodSedeScuole1;
        
        private DevExpress.XtraReports.UI.XRLabel CodiceGruppoMaterie1;
        
        private DevExpress.XtraReports.UI.XRLabel Titolo1;
        
        private DevExpress.XtraReports.UI.XRLabel Nome1;
        
        private DevExpress.XtraReports.UI.XRLabel Cognome1;
        
        private DevExpress.XtraReports.UI.XRLabel Denominazione1;
        
        private DevExpress.XtraReports.UI.XRLabel Sesso1;
        
        private DevExpress.XtraReports.UI.XRLabel DataNascita1;
        
        private DevExpress.XtraReports.UI.XRLabel ComuneNascita1;
        
        private DevExpress.XtraReports.UI.XRLabel ProvNascita1;
        
        private DevExpress.XtraReports.UI.XRLabel CodFis1;
        
        private DevExpress.XtraReports.UI.XRLabel Materia1;
        
        private DevExpress.XtraReports.UI.XRLabel CodScuoleScuole1;
        
        private DevExpress.XtraReports.UI.XRLabel Presidenza1;
        
        private DevExpress.XtraReports.UI.XRLabel Indirizzo1;
        
        private DevExpress.XtraReports.UI.XRLabel Comune1;
        
        private DevExpress.XtraReports.UI.XRLabel Prov1;
        
        private DevExpress.XtraReports.UI.XRLabel Cap1;
        
        private DevExpress.XtraReports.UI.XRLabel Telefono11;
        
        private DevExpress.XtraReports.UI.XRLabel TipoTelefono11;
        
        private DevExpress.XtraReports.UI.XRLabel Telefono21;
        
        private DevExpress.XtraReports.UI.XRLabel TipoTelefono21;
        
        private DevExpress.XtraReports.UI.XRLabel Email1;
        
        private DevExpress.XtraReports.UI.XRLabel GiornoLibero1;
        
        private DevExpress.XtraReports.UI.XRLabel ISNote1;
        
        /// <summary>
        /// Used under its own name like the other labels; only its type, XRLabel, is known from
        /// this declaration.
        /// </summary>
        private DevExpress.XtraReports.UI.XRLabel xAlnerel1;
        
        private DevExpress.XtraReports.UI.XRLabel id1;
        
        private DevExpress.XtraReports.UI.XRLabel CodiceDocenti1;
        
        private DevExpress.XtraReports.UI.XRLabel Classe1;
        
        private DevExpress.XtraReports.UI.XRLabel sezione1;
        
        private DevExpress.XtraReports.UI.XRLabel CodiceSperimMappa1;
        
        private DevExpress.XtraReports.UI.XRLabel CodiceSpecializMappa1;
        
        private DevExpress.XtraReports.UI.XRLabel CodMaterie1;
        
        private DevExpress.XtraReports.UI.XRLabel Disciplina1;
        
        private DevExpress.XtraReports.UI.XRLabel Idutente1;
        
        private DevExpress.XtraReports.UI.XRLabel Utente1;
        
        private DevExpress.XtraReports.UI.XRLabel DataIns1;
        
        private DevExpress.XtraReports.UI.XRLabel DataMod1;
        
        private DevExpress.XtraReports.UI.XRLabel OraPomeriggioInizio1;
        
        private DevExpress.XtraReports.UI.XRLabel OraPomeriggioFine1;
        
        private DevExpress.XtraReports.UI.XRLabel OraPomeriggioIntInizio1;
        
        private DevExpress.XtraReports.UI.XRLabel OraPomeriggioIntFine1;
        
        private DevExpress.XtraReports.UI.XRLabel codForteSistema1;
        
        private DevExpress.XtraReports.UI.XRLabel DescTipoIstituto1;
        
        private DevExpress.XtraReports.UI.XRLabel DescCaratteristica1;
        
        private DevExpress.XtraReports.UI.XRLabel CodIstitutoRif1;
        
        /// <summary>
        /// Labels with a TextNN name carry no data name in their identifier, so their content is
        /// known only from where their Text or bindings are set.
        /// </summary>
        private DevExpress.XtraReports.UI.XRLabel Text42;
        
        private DevExpress.XtraReports.UI.XRLabel Text44;
        
        private DevExpress.XtraReports.UI.XRLabel Apice11;
        
        private DevExpress.XtraReports.UI.XRLabel Apice21;
        
        private DevExpress.XtraReports.UI.XRLabel Text45;
        
        private DevExpress.XtraReports.UI.XRLabel Apice31;
        
        /// <summary>
        /// A group header band prints before each group of detail rows and again whenever its group
        /// value changes, so its content appears once per group rather than once per row.
        /// </summary>
        private DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderArea2;
        
        private DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderArea3;
        
        private DevExpress.XtraReports.UI.XRLabel Text62;
        
        private DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderArea1;
        
        private DevExpress.XtraReports.UI.XRLabel TextDenominazione;
        
        /// <summary>
        /// A group footer band prints after the last detail row of its group, which makes it the
        /// place where per-group totals or closing text are shown.
        /// </summary>
        private DevExpress.XtraReports.UI.GroupFooterBand GroupFooterArea1;
        
        private DevExpress.XtraReports.UI.GroupFooterBand GroupFooterArea3;
        
        private DevExpress.XtraReports.UI.GroupFooterBand GroupFooterArea2;
        
        /// <summary>
        /// The report header band prints only once, at the very start of the document, before any
        /// page header content on later pages.
        /// </summary>
        private DevExpress.XtraReports.UI.ReportHeaderBand Area1;
        
        /// <summary>
        /// The page header band repeats at the top of every generated page, so its labels show on
        /// each page rather than only the first.
        /// </summary>
        private DevExpress.XtraReports.UI.PageHeaderBand Area2;
        
        private DevExpress.XtraReports.UI.XRLabel Text2;
        
        private DevExpress.XtraReports.UI.XRLabel Text3;
        
        private DevExpress.XtraReports.UI.XRLabel Text5;
        
        private DevExpress.XtraReports.UI.XRLabel Text6;
        
        private DevExpress.XtraReports.UI.XRLabel Text7;
        
        private DevExpress.XtraReports.UI.XRLabel Text8;
        
        private DevExpress.XtraReports.UI.XRLabel Text9;
        
        private DevExpress.XtraReports.UI.XRLabel Text10;
        
        private DevExpress.XtraReports.UI.XRLabel Text11;
        
        private DevExpress.XtraReports.UI.XRLabel Text12;
        
        private DevExpress.XtraReports.UI.XRLabel Text13;
        
        private DevExpress.XtraReports.UI.XRLabel Text14;
        
        private DevExpress.XtraReports.UI.XRLabel Text15;
        
        private DevExpress.XtraReports.UI.XRLabel Text16;
        
        private DevExpress.XtraReports.UI.XRLabel Text17;
        
        private DevExpress.XtraReports.UI.XRLabel Text18;
        
        private DevExpress.XtraReports.UI.XRLabel Text19;
        
        private DevExpress.XtraReports.UI.XRLabel Text20;
        
        private DevExpress.XtraReports.UI.XRLabel Text21;
        
        private DevExpress.XtraReports.UI.XRLabel Text22;
        
        private DevExpress.XtraReports.UI.XRLabel Text23;
        
        private DevExpress.XtraReports.UI.XRLabel Text24;
        
        private DevExpress.XtraReports.UI.XRLabel Text25;
        
        private DevExpress.XtraReports.UI.XRLabel Text26;
        
        private DevExpress.XtraReports.UI.XRLabel Text28;
        
        private DevExpress.XtraReports.UI.XRLabel Text29;
        
        private DevExpress.XtraReports.UI.XRLabel Text30;
        
        private DevExpress.XtraReports.UI.XRLabel Text31;
        
        private DevExpress.XtraReports.UI.XRLabel Text32;
        
        private DevExpress.XtraReports.UI.XRLabel Text33;
        
        private DevExpress.XtraReports.UI.XRLabel Text34;
        
        private DevExpress.XtraReports.UI.XRLabel Text35;
        
        private DevExpress.XtraReports.UI.XRLabel Text36;
        
        private DevExpress.XtraReports.UI.XRLabel Text37;
        
        private DevExpress.XtraReports.UI.XRLabel Text38;
        
        private DevExpress.XtraReports.UI.XRLabel Text39;
        
        private DevExpress.XtraReports.UI.XRLabel Text40;
        
        private DevExpress.XtraReports.UI.XRLabel Text41;
        
        private DevExpress.XtraReports.UI.XRLabel Text111;
        
        private DevExpress.XtraReports.UI.XRLabel Text112;
        
        private DevExpress.XtraReports.UI.XRLabel Text113;
        
        private DevExpress.XtraReports.UI.XRLabel Text114;
        
        private DevExpress.XtraReports.UI.XRLabel Text115;
        
        private DevExpress.XtraReports.UI.XRLabel Text116;
        
        private DevExpress.XtraReports.UI.XRLabel Text117;
        
        private DevExpress.XtraReports.UI.XRLabel Text118;
        
        /// <summary>
        /// An XRPageInfo shows page or date information chosen by its PageInfo setting instead of
        /// reading a field from the data source.
        /// </summary>
        private DevExpress.XtraReports.UI.XRPageInfo Datadistampa1;
        
        /// <summary>
        /// The report footer band prints once, after the last detail row and the last group footer
        /// of the whole report.
        /// </summary>
        private DevExpress.XtraReports.UI.ReportFooterBand Area4;
        
        /// <summary>
        /// The page footer band repeats at the bottom of every page, below the detail and group
        /// content placed on that page.
        /// </summary>
        private DevExpress.XtraReports.UI.PageFooterBand Area5;
        
        private DevExpress.XtraReports.UI.XRPageInfo PaginaNdiM1;
        
        private DevExpress.XtraReports.UI.XRLabel Text58;
        
        private DevExpress.XtraReports.UI.XRLabel Text59;
        
        private DevExpress.XtraReports.UI.XRLabel Text57;
        
        /// <summary>
        /// A calculated field evaluates an expression for each data row and can be bound to
        /// controls like an ordinary data column.
        /// </summary>
        private DevExpress.XtraReports.UI.CalculatedField xSabatoChiuso;
        
        private DevExpress.XtraReports.UI.CalculatedField xSeggio;
        
        /// <summary>
        /// The margin bands hold content printed inside the page's top and bottom margins, outside
        /// the area used by the other bands.
        /// </summary>
        private DevExpress.XtraReports.UI.TopMarginBand topMarginBand1;
        
        private DevExpress.XtraReports.UI.BottomMarginBand bottomMarginBand1;
        
        private DevExpress.XtraReports.UI.XRLabel Text1;
        
        private DevExpress.XtraReports.UI.XRLabel Text47;
        
        private DevExpress.XtraReports.UI.XRLabel Text49;
        
        private DevExpress.XtraReports.UI.XRLabel Text127;
        
        private DevExpress.XtraReports.UI.XRLabel Text128;
        
        private DevExpress.XtraReports.UI.XRLabel Text130;
        
        private DevExpress.XtraReports.UI.XRLabel Text131;
        
        private DevExpress.XtraReports.UI.XRLabel Text64;
        
        /// <summary>
        /// An XRSubreport renders another report inside this one at its position, repeating
        /// wherever its containing band prints.
        /// </summary>
        private DevExpress.XtraReports.UI.XRSubreport Subreport1;
        
        private DevExpress.XtraReports.UI.XRLabel Text65;
        
        /// <summary>
        /// XRLine draws a straight rule, and XRPictureBox shows an image; neither needs a data row
        /// to render.
        /// </summary>
        private DevExpress.XtraReports.UI.XRLine Line1;
        
        private DevExpress.XtraReports.UI.XRPictureBox Picture1;
        
        private DevExpress.XtraReports.UI.XRLabel Text125;
        
        private DevExpress.XtraReports.UI.XRLabel Text56;
        
        /// <summary>
        /// Holds the designer's non-visual components. It starts as null and stays null unless
        /// something assigns it, which is why Dispose checks it before use.
        /// </summary>
        private IContainer components = null;

        /// <summary>
        /// The fields above have no initializers, so until InitializeComponent runs every band and
        /// control reference is null.
        /// </summary>
        public Rpt_SediScolastiche_FoglioScuola_Disciplina_XTRA() {
            this.InitializeComponent();
        }

        /// <summary>
        /// The components container is disposed only when disposing is true, meaning the call came
        /// from Dispose() and not from a finalizer, and only when the container exists. Its owned
        /// objects are released first. base.Dispose runs in every case, so the XtraReport base
        /// frees its own resources even when components is null.
        /// </summary>
        protected override void Dispose(bool disposing) {
            if (disposing && (this.components != null)) {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
