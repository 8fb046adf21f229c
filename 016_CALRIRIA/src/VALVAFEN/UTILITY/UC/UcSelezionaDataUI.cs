/*
 * A DevExpress user control for picking a time range with five toggles: today, yesterday, last
 * seven days, a month of the current year, or a from/to pair of date editors. Each toggle's
 * CheckedChanged handler unchecks the other four and shows either the month panel or the date
 * panel by resizing the table columns. It then recomputes the range into shared fields, in
 * yyyyMMdd and dd/MM/yyyy forms, with an end bound one day past the last day included. Last, it
 * raises RequestCommand with Eventi.GetSelezioneTemporale so the host can read the range through
 * the Get properties. Hosts can also pick a mode in code through SetTipoSelezioneTemporale, which
 * goes through the same handlers.
 */
using CALRIRIA.COSTANTI.Interfacce;
using System;
using System.Drawing;
using System.Windows.Forms;
using CALRIRIA.COSTANTI.Interfacce.UI_Date;

namespace VALVAFEN.UTILITY.UC
{
    public class UcSelezionaDataUI : DevExpress.XtraEditors.XtraUserControl
    {
        #region Attributi 
        /// <summary>
        /// The control only ever passes Eventi.GetSelezioneTemporale as sCommand, with an empty
        /// EventArgs.
        /// </summary>
        public delegate void RequestCommandHandler(object sender, Eventi sCommand, EventArgs e);
        /// <summary>
        /// Raised after every recompute of the range. Every raise sits in an empty catch, so a host
        /// with no subscriber, or a subscriber that throws, leaves the control's state as already
        /// set.
        /// </summary>
        public event RequestCommandHandler RequestCommand;

        /// <summary>
        /// Mode code of the active toggle: OGGI, IERI, ULTSETT, MESEDI or DADATA_ADATA. The else
        /// branches of the handlers never reset it, so it keeps the last checked mode.
        /// </summary>
        string _TipoStatisticaTemporale;
        /// <summary>
        /// Start bound as yyyyMMdd, included in the range; _DataA is the end bound in the same
        /// form, one day past the last day wanted.
        /// </summary>
        string _DataDA;
        string _DataA;
        /// <summary>
        /// The same two bounds as dd/MM/yyyy text, parsed back into DateTime by GetDataDA_dateTime
        /// and GetDataA_datetime.
        /// </summary>
        string _DataDA_DataFormat;
        string _DataA_DataFormat;
        /// <summary>
        /// True while the from/to handler writes default dates, so the editors' TextChanged
        /// handlers return at once and don't raise the event mid-update.
        /// </summary>
        bool _inLoading;

        private System.ComponentModel.IContainer components = null;
        private DevExpress.XtraEditors.CheckEdit ck_DataDA_DataA;
        private DevExpress.XtraEditors.CheckEdit ck_MeseDi;
        private DevExpress.XtraEditors.CheckEdit ck_ultimaSett;
        private DevExpress.XtraEditors.CheckEdit ck_oggi;
        private DevExpress.XtraEditors.PanelControl panelMese;
        private DevExpress.XtraEditors.ComboBoxEdit comboPeriodo;
        private DevExpress.XtraEditors.LabelControl lbl_Mese;
        /// <summary>
        /// Three columns: the toggles at a fixed 314 width, then the month panel, then the date
        /// panel; the handlers give one of the last two all the space and the other zero width.
        /// </summary>
        private System.Windows.Forms.TableLayoutPanel tableForm;
        private DevExpress.XtraEditors.PanelControl PanelCheck_Date;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.PanelControl panelData;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.DateEdit dDaData;
        private DevExpress.XtraEditors.DateEdit dDataA;
        private DevExpress.XtraEditors.CheckEdit ck_ieri;
        #endregion
        #region Proprietà 


        public string GetTipoSelezioneTemporale => _TipoStatisticaTemporale;
        /// <summary>
        /// Checking a toggle fires its CheckedChanged only if the state changes, so the handler is
        /// also called directly to refresh the dates when that toggle was already on; if both run,
        /// RequestCommand is raised twice. MESEDI only sets Checked, so an already checked month
        /// toggle keeps its current month. Any other string is stored but changes no toggle or
        /// date.
        /// </summary>
        public string SetTipoSelezioneTemporale
        {
            set
            {
                _TipoStatisticaTemporale = value;
                switch (_TipoStatisticaTemporale)
                {
                    case "OGGI":
                        ck_oggi.Checked = true;
                        ck_oggi_CheckedChanged(ck_oggi, new EventArgs());
                        break;
                    case "IERI":
                        ck_ieri.Checked = true;
                        ck_ieri_CheckedChanged(ck_ieri, new EventArgs());
                        break;
                    case "ULTSETT":
                        ck_ultimaSett.Checked = true;
                        ck_ultimaSett_CheckedChanged(ck_ultimaSett, new EventArgs());
                        break;
                    case "MESEDI":
                        ck_MeseDi.Checked = true;
                        break;
                    case "DADATA_ADATA":
                        ck_DataDA_DataA.Checked = true;
                        ck_DataDA_DataA_CheckedChanged(ck_DataDA_DataA, new EventArgs());

                        break;

                }
            }
        }
        public string GetDataDA => _DataDA;
        public string GetDataA => _DataA;
        /// <summary>
        /// Convert.ToDateTime parses the dd/MM/yyyy text with the current culture, so the result
        /// depends on that culture reading day before month.
        /// </summary>
        public DateTime GetDataDA_dateTime => Convert.ToDateTime(_DataDA_DataFormat);
        public DateTime GetDataA_datetime => Convert.ToDateTime(_DataA_DataFormat);

        #endregion
        #region Form_Events
        /// <summary>
        /// Defaults match the OGGI mode, because ck_oggi starts checked in InitializeComponent
        /// before its CheckedChanged handler is wired, so that handler does not run at startup. The
        /// fields are set before InitializeComponent, so the getters hold a range even if no toggle
        /// ever changes.
        /// </summary>
        public UcSelezionaDataUI()
        {
            _TipoStatisticaTemporale = "OGGI";
            _DataDA = DateTime.Now.ToString("yyyyMMdd");
            _DataA = DateTime.Now.AddDays(1).ToString("yyyyMMdd");
            _DataDA_DataFormat = DateTime.Now.ToString("dd/MM/yyyy");
            _DataA_DataFormat = DateTime.Now.AddDays(1).ToString("dd/MM/yyyy");
            _inLoading = false;
            InitializeComponent();

        }
        #endregion
        #region Events
        /// <summary>
        /// Unchecking the other toggles fires their handlers with Checked false, which only
        /// recolour them red and, for the month and from/to modes, clear their editors.
        /// </summary>
        private void ck_oggi_CheckedChanged(object sender, EventArgs e)
        {
            if (ck_oggi.Checked)
            {
                _TipoStatisticaTemporale = "OGGI";
                // Column 1 takes all the free width and column 2 collapses, so lbl_Mese fills its
                // panel and shows the single day.
                tableForm.ColumnStyles[1].SizeType = SizeType.Percent;
                tableForm.ColumnStyles[1].Width = 100f;
                tableForm.ColumnStyles[2].SizeType = SizeType.Absolute;
                tableForm.ColumnStyles[2].Width = 0;



                lbl_Mese.Text = DateTime.Now.ToString("dd/MM/yyyy");
                lbl_Mese.Dock = DockStyle.Fill;
                ck_oggi.ForeColor = Color.Green;
                ck_MeseDi.Checked = false;
                ck_DataDA_DataA.Checked = false;
                ck_ultimaSett.Checked = false;
                ck_ieri.Checked = false;
                comboPeriodo.Text = "";
                comboPeriodo.Enabled = false;
                dDaData.EditValue = null;
                dDataA.EditValue = null;
                dDataA.Enabled = false;
                dDaData.Enabled = false;




                // A day D becomes D to D+1, so the exclusive end covers the whole of today.
                _DataDA = DateTime.Now.ToString("yyyyMMdd");
                _DataA = DateTime.Now.AddDays(1).ToString("yyyyMMdd");
                _DataDA_DataFormat = DateTime.Now.ToString("dd/MM/yyyy");
                _DataA_DataFormat = DateTime.Now.AddDays(1).ToString("dd/MM/yyyy");
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }
            }
            else
            {
                ck_oggi.ForeColor = Color.Red;
            }
        }
        private void ck_ieri_CheckedChanged(object sender, EventArgs e)
        {
            if (ck_ieri.Checked)
            {
                // Yesterday runs from D-1 to D, with today as the exclusive end.
                _TipoStatisticaTemporale = "IERI";

                tableForm.ColumnStyles[1].SizeType = SizeType.Percent;
                tableForm.ColumnStyles[1].Width = 100f;
                tableForm.ColumnStyles[2].SizeType = SizeType.Absolute;
                tableForm.ColumnStyles[2].Width = 0;
                lbl_Mese.Text = DateTime.Now.AddDays(-1).ToString("dd/MM/yyyy");
                lbl_Mese.Dock = DockStyle.Fill;
                ck_ieri.ForeColor = Color.Green;
                ck_MeseDi.Checked = false;
                ck_DataDA_DataA.Checked = false;
                ck_ultimaSett.Checked = false;
                ck_oggi.Checked = false;
                comboPeriodo.Text = "";
                comboPeriodo.Enabled = false;
                dDaData.EditValue = null;
                dDataA.EditValue = null;
                dDataA.Enabled = false;
                dDaData.Enabled = false;


                _DataDA = DateTime.Now.AddDays(-1).ToString("yyyyMMdd");
                _DataA = DateTime.Now.ToString("yyyyMMdd");
                _DataDA_DataFormat = DateTime.Now.AddDays(-1).ToString("dd/MM/yyyy");
                _DataA_DataFormat = DateTime.Now.ToString("dd/MM/yyyy");
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }
            }
            else
            {
                ck_ieri.ForeColor = Color.Red;
            }
        }
        private void ck_ultimaSett_CheckedChanged(object sender, EventArgs e)
        {
            if (ck_ultimaSett.Checked)
            {
                _TipoStatisticaTemporale = "ULTSETT";
                tableForm.ColumnStyles[1].SizeType = SizeType.Percent;
                tableForm.ColumnStyles[1].Width = 100f;
                tableForm.ColumnStyles[2].SizeType = SizeType.Absolute;
                tableForm.ColumnStyles[2].Width = 0;

                // The label names the last included day, today, while _DataA below is tomorrow
                // because the end bound is exclusive.
                lbl_Mese.Text = DateTime.Now.AddDays(-7).ToString("dd/MM/yyyy") + " -" + DateTime.Now.ToString("dd/MM/yyyy");
                lbl_Mese.Dock = DockStyle.Fill;
                ck_ultimaSett.ForeColor = Color.Green;
                ck_MeseDi.Checked = false;
                ck_DataDA_DataA.Checked = false;
                ck_oggi.Checked = false;
                ck_ieri.Checked = false;
                comboPeriodo.Text = "";
                comboPeriodo.Enabled = false;
                dDaData.EditValue = null;
                dDataA.EditValue = null;
                dDataA.Enabled = false;
                dDaData.Enabled = false;
                // Only this mode and the from/to mode disable the month panel; today and yesterday
                // leave it enabled.
                panelMese.Enabled = false;

                // From seven days back to tomorrow: eight calendar days, today included.
                _DataDA = DateTime.Now.AddDays(-7).ToString("yyyyMMdd");
                _DataA = DateTime.Now.AddDays(1).ToString("yyyyMMdd");
                _DataDA_DataFormat = DateTime.Now.AddDays(-7).ToString("dd/MM/yyyy");
                _DataA_DataFormat = DateTime.Now.AddDays(1).ToString("dd/MM/yyyy");

                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }

            }
            else
            {
                ck_ultimaSett.ForeColor = Color.Red;
            }
        }
        private void ck_MeseDi_CheckedChanged(object sender, EventArgs e)
        {

            if (ck_MeseDi.Checked)
            {
                _TipoStatisticaTemporale = "MESEDI";
                // Column 2 is set to zero before column 1 grows; column 1 is then the only percent
                // column and takes all the remaining width whatever its value.
                tableForm.ColumnStyles[2].SizeType = SizeType.Absolute;
                tableForm.ColumnStyles[2].Width = 0;

                tableForm.ColumnStyles[1].SizeType = SizeType.Percent;
                tableForm.ColumnStyles[1].Width = 150;

                lbl_Mese.Text = "Selezione Del Mese";
                lbl_Mese.Dock = DockStyle.Top;
                panelMese.Enabled = true;
                panelMese.Visible = true;
                ck_MeseDi.ForeColor = Color.Green;
                ck_DataDA_DataA.Checked = false;
                ck_oggi.Checked = false;
                ck_ultimaSett.Checked = false;
                ck_ieri.Checked = false;
                // Preselects the current month: month 3 gives index 2.
                comboPeriodo.SelectedIndex = DateTime.Now.Month - 1;
                comboPeriodo.Enabled = true;
                // The year is always the current one, so a later month gives a future range. Index
                // 2 (Marzo) gives "yyyy0301".
                _DataDA = DateTime.Now.Year.ToString() + (comboPeriodo.SelectedIndex + 1).ToString().PadLeft(2, '0') + "01";
                _DataDA_DataFormat = Convert.ToDateTime("01/" + (comboPeriodo.SelectedIndex + 1).ToString().PadLeft(2, '0') + "/" + DateTime.Now.Year.ToString()).ToString("dd/MM/yyyy");

                //PASSO A DATE DA E DATE A per PERIODI CON FORMATO DIVERSO
                if (comboPeriodo.SelectedIndex == 11)
                {
                    _DataA = (DateTime.Now.Year + 1).ToString() + "0101";
                    _DataA_DataFormat = Convert.ToDateTime("01/01/" + (DateTime.Now.Year + 1).ToString()).ToString("dd/MM/yyyy");
                }
                else
                {
                    _DataA = DateTime.Now.Year.ToString() + (comboPeriodo.SelectedIndex + 2).ToString().PadLeft(2, '0') + "01";
                    _DataA_DataFormat = Convert.ToDateTime("01/" + (comboPeriodo.SelectedIndex + 2).ToString().PadLeft(2, '0') + "/" + DateTime.Now.Year.ToString()).ToString("dd/MM/yyyy");

                }


                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }

            }
            else
            {
                // Clears the combo text, which comboPeriodo_SelectedIndexChanged ignores because
                // of its empty-text guard.
                ck_MeseDi.ForeColor = Color.Red;
                comboPeriodo.Enabled = false;
                comboPeriodo.Text = "";
                dDaData.EditValue = null;
                dDataA.EditValue = null;
                dDataA.Enabled = false;
                dDaData.Enabled = false;
            }
        }

        private void ck_DataDA_DataA_CheckedChanged(object sender, EventArgs e)
        {


            if (ck_DataDA_DataA.Checked)
            {
                _TipoStatisticaTemporale = "DADATA_ADATA";
                ck_DataDA_DataA.ForeColor = Color.Green;
                // Mirrors the month layout: column 1 collapses and column 2, the only percent
                // column, takes the remaining width.
                tableForm.ColumnStyles[1].SizeType = SizeType.Absolute;
                tableForm.ColumnStyles[1].Width = 0;
                tableForm.ColumnStyles[2].SizeType = SizeType.Percent;
                tableForm.ColumnStyles[2].Width = 190;

                panelMese.Enabled = false;
                comboPeriodo.Text = "";
                comboPeriodo.Enabled = false;
                ck_MeseDi.Checked = false;
                ck_oggi.Checked = false;
                ck_ultimaSett.Checked = false;
                ck_ieri.Checked = false;
                dDataA.Enabled = true;
                dDaData.Enabled = true;

                //Evito il doppio evento fornito da datetime
                _inLoading = true;
                // Defaults to yesterday through today; DateTime here carries the time of day,
                // which the yyyyMMdd and dd/MM/yyyy formats drop.
                dDaData.DateTime = DateTime.Now.AddDays(-1);
                dDataA.DateTime = DateTime.Now;
                _inLoading = false;
                _DataDA = dDaData.DateTime.ToString("yyyyMMdd");
                // The editor's A date is inclusive, so one day is added to make the exclusive end:
                // a to-date of D gives D+1.
                _DataA = dDataA.DateTime.AddDays(1).ToString("yyyyMMdd");

                _DataDA_DataFormat = dDaData.DateTime.ToString("dd/MM/yyyy");
                _DataA_DataFormat = dDataA.DateTime.AddDays(1).ToString("dd/MM/yyyy");
                // Processes pending window messages before the event is raised.
                Application.DoEvents();
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }
            }
            else
            {
                ck_DataDA_DataA.ForeColor = Color.Red;
                dDaData.EditValue = null;
                dDataA.EditValue = null;
                dDataA.Enabled = false;
                dDaData.Enabled = false;
            }


        }

        /// <summary>
        /// Recomputes the month bounds the same way as ck_MeseDi_CheckedChanged when the user picks
        /// another month.
        /// </summary>
        private void comboPeriodo_SelectedIndexChanged(object sender, EventArgs e)
        {

            // Other handlers clear the combo text when leaving month mode; the guard stops that
            // clearing from recomputing the range or raising the event.
            if (!string.IsNullOrEmpty(comboPeriodo.Text))
            {
                _DataDA = DateTime.Now.Year.ToString() + (comboPeriodo.SelectedIndex + 1).ToString().PadLeft(2, '0') + "01";
                _DataDA_DataFormat = Convert.ToDateTime("01/" + (comboPeriodo.SelectedIndex + 1).ToString().PadLeft(2, '0') + "/" + DateTime.Now.Year.ToString()).ToString("dd/MM/yyyy");

                //PASSO A DATE DA E DATE A per PERIODI CON FORMATO DIVERSO
                if (comboPeriodo.SelectedIndex == 11)
                {
                    _DataA = (DateTime.Now.Year + 1).ToString() + "0101";
                    _DataA_DataFormat = Convert.ToDateTime("01/01/" + (DateTime.Now.Year + 1).ToString()).ToString("dd/MM/yyyy");
                }
                else
                {
                    _DataA = DateTime.Now.Year.ToString() + (comboPeriodo.SelectedIndex + 2).ToString().PadLeft(2, '0') + "01";
                    _DataA_DataFormat = Convert.ToDateTime("01/" + (comboPeriodo.SelectedIndex + 2).ToString().PadLeft(2, '0') + "/" + DateTime.Now.Year.ToString()).ToString("dd/MM/yyyy");

                }
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }
            }
        }
        /// <summary>
        /// Fires on every text edit of the start editor. Both bounds are read from both editors, so
        /// the stored range always matches the pair on screen.
        /// </summary>
        private void dDaData_TextChanged(object sender, EventArgs e)
        {
            if (_inLoading) return;
            try
            {


                // Any date with a year below 2020, including the default of a cleared editor,
                // leaves the fields unchanged and raises nothing.
                if (dDaData.DateTime.Year < 2020) return;


                _DataDA = dDaData.DateTime.ToString("yyyyMMdd");

                _DataDA_DataFormat = dDaData.DateTime.ToString("dd/MM/yyyy");
                // The end bound again adds one day to the A editor, as in
                // ck_DataDA_DataA_CheckedChanged.
                _DataA = dDataA.DateTime.AddDays(1).ToString("yyyyMMdd");
                _DataA_DataFormat = dDataA.DateTime.AddDays(1).ToString("dd/MM/yyyy");
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }
            }
            catch
            {

            }
        }

        /// <summary>
        /// Same recompute as dDaData_TextChanged, triggered by the end editor; the outer catch
        /// drops any error from reading or formatting the dates.
        /// </summary>
        private void dDataA_TextChanged(object sender, EventArgs e)
        {
            if (_inLoading) return;
            try
            {
                // Only the end editor's year is checked here; the start editor is read as it is.
                if (dDataA.DateTime.Year < 2020) return;
                _DataDA = dDaData.DateTime.ToString("yyyyMMdd");

                _DataDA_DataFormat = dDaData.DateTime.ToString("dd/MM/yyyy");
                _DataA = dDataA.DateTime.AddDays(1).ToString("yyyyMMdd");
                _DataA_DataFormat = dDataA.DateTime.AddDays(1).ToString("dd/MM/yyyy");
                try
                {
                    RequestCommand(this, Eventi.GetSelezioneTemporale, new EventArgs());
                }
                catch (Exception)
                {

                }

            }
            catch
            {

            }


        }


        #endregion





        #region Metodi





        #endregion

        #region Component Designer generated code

        /// <summary>
        /// Standard designer disposal: the components container is disposed only on an explicit
        /// Dispose, then the base control releases its children.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(UcSelezionaDataUI));
            this.ck_DataDA_DataA = new DevExpress.XtraEditors.CheckEdit();
            this.ck_MeseDi = new DevExpress.XtraEditors.CheckEdit();
            this.ck_ultimaSett = new DevExpress.XtraEditors.CheckEdit();
            this.ck_oggi = new DevExpress.XtraEditors.CheckEdit();
            this.panelMese = new DevExpress.XtraEditors.PanelControl();
            this.lbl_Mese = new DevExpress.XtraEditors.LabelControl();
            this.comboPeriodo = new DevExpress.XtraEditors.ComboBoxEdit();
            this.tableForm = new System.Windows.Forms.TableLayoutPanel();
            this.panelData = new DevExpress.XtraEditors.PanelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.dDaData = new DevExpress.XtraEditors.DateEdit();
            this.dDataA = new DevExpress.XtraEditors.DateEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.PanelCheck_Date = new DevExpress.XtraEditors.PanelControl();
            this.ck_ieri = new DevExpress.XtraEditors.CheckEdit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_DataDA_DataA.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_MeseDi.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_ultimaSett.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_oggi.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelMese)).BeginInit();
            this.panelMese.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.comboPeriodo.Properties)).BeginInit();
            this.tableForm.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.panelData)).BeginInit();
            this.panelData.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dDaData.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDaData.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDataA.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDataA.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PanelCheck_Date)).BeginInit();
            this.PanelCheck_Date.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ck_ieri.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // ck_DataDA_DataA
            // 
            this.ck_DataDA_DataA.Location = new System.Drawing.Point(165, 30);
            this.ck_DataDA_DataA.Name = "ck_DataDA_DataA";
            this.ck_DataDA_DataA.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_DataDA_DataA.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.ck_DataDA_DataA.Properties.Appearance.Options.UseFont = true;
            this.ck_DataDA_DataA.Properties.Appearance.Options.UseForeColor = true;
            this.ck_DataDA_DataA.Properties.Caption = "Da Data A Data";
            this.ck_DataDA_DataA.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_DataDA_DataA.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_DataDA_DataA.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_DataDA_DataA.Size = new System.Drawing.Size(141, 26);
            this.ck_DataDA_DataA.TabIndex = 28;
            this.ck_DataDA_DataA.CheckedChanged += new System.EventHandler(this.ck_DataDA_DataA_CheckedChanged);
            // 
            // ck_MeseDi
            // 
            this.ck_MeseDi.Location = new System.Drawing.Point(165, 3);
            this.ck_MeseDi.Name = "ck_MeseDi";
            this.ck_MeseDi.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_MeseDi.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.ck_MeseDi.Properties.Appearance.Options.UseFont = true;
            this.ck_MeseDi.Properties.Appearance.Options.UseForeColor = true;
            this.ck_MeseDi.Properties.Caption = "Mese di";
            this.ck_MeseDi.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_MeseDi.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_MeseDi.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_MeseDi.Size = new System.Drawing.Size(141, 26);
            this.ck_MeseDi.TabIndex = 27;
            this.ck_MeseDi.CheckedChanged += new System.EventHandler(this.ck_MeseDi_CheckedChanged);
            // 
            // ck_ultimaSett
            // 
            this.ck_ultimaSett.Location = new System.Drawing.Point(3, 30);
            this.ck_ultimaSett.Name = "ck_ultimaSett";
            this.ck_ultimaSett.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_ultimaSett.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.ck_ultimaSett.Properties.Appearance.Options.UseFont = true;
            this.ck_ultimaSett.Properties.Appearance.Options.UseForeColor = true;
            this.ck_ultimaSett.Properties.Caption = "Ultima Settimana";
            this.ck_ultimaSett.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_ultimaSett.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_ultimaSett.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_ultimaSett.Size = new System.Drawing.Size(156, 26);
            this.ck_ultimaSett.TabIndex = 26;
            this.ck_ultimaSett.CheckedChanged += new System.EventHandler(this.ck_ultimaSett_CheckedChanged);
            // 
            // ck_oggi
            // 
            this.ck_oggi.EditValue = true;
            this.ck_oggi.Location = new System.Drawing.Point(3, 3);
            this.ck_oggi.Name = "ck_oggi";
            this.ck_oggi.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_oggi.Properties.Appearance.ForeColor = System.Drawing.Color.Green;
            this.ck_oggi.Properties.Appearance.Options.UseFont = true;
            this.ck_oggi.Properties.Appearance.Options.UseForeColor = true;
            this.ck_oggi.Properties.Caption = "Oggi";
            this.ck_oggi.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_oggi.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_oggi.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_oggi.Size = new System.Drawing.Size(69, 26);
            this.ck_oggi.TabIndex = 25;
            this.ck_oggi.CheckedChanged += new System.EventHandler(this.ck_oggi_CheckedChanged);
            // 
            // panelMese
            // 
            this.panelMese.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.panelMese.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.panelMese.Appearance.Options.UseBackColor = true;
            this.panelMese.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.panelMese.Controls.Add(this.lbl_Mese);
            this.panelMese.Controls.Add(this.comboPeriodo);
            this.panelMese.Location = new System.Drawing.Point(317, 3);
            this.panelMese.Name = "panelMese";
            this.panelMese.Size = new System.Drawing.Size(152, 59);
            this.panelMese.TabIndex = 29;
            // 
            // lbl_Mese
            // 
            this.lbl_Mese.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbl_Mese.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.lbl_Mese.Appearance.Options.UseFont = true;
            this.lbl_Mese.Appearance.Options.UseForeColor = true;
            this.lbl_Mese.Appearance.Options.UseTextOptions = true;
            this.lbl_Mese.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.lbl_Mese.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top;
            this.lbl_Mese.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.lbl_Mese.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lbl_Mese.Dock = System.Windows.Forms.DockStyle.Top;
            this.lbl_Mese.Location = new System.Drawing.Point(0, 0);
            this.lbl_Mese.Name = "lbl_Mese";
            this.lbl_Mese.Size = new System.Drawing.Size(152, 27);
            this.lbl_Mese.TabIndex = 27;
            this.lbl_Mese.Text = "Selezione Del Mese";
            this.lbl_Mese.ToolTip = "Totale Ordini";
            // 
            // comboPeriodo
            // 
            this.comboPeriodo.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.comboPeriodo.Enabled = false;
            this.comboPeriodo.Location = new System.Drawing.Point(0, 33);
            this.comboPeriodo.Name = "comboPeriodo";
            this.comboPeriodo.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.comboPeriodo.Properties.Appearance.Options.UseFont = true;
            this.comboPeriodo.Properties.AppearanceItemSelected.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.comboPeriodo.Properties.AppearanceItemSelected.ForeColor = System.Drawing.Color.Navy;
            this.comboPeriodo.Properties.AppearanceItemSelected.Options.UseFont = true;
            this.comboPeriodo.Properties.AppearanceItemSelected.Options.UseForeColor = true;
            this.comboPeriodo.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.comboPeriodo.Properties.Items.AddRange(new object[] {
            "Gennaio",
            "Febbraio",
            "Marzo",
            "Aprile",
            "Maggio",
            "Giugno",
            "Luglio",
            "Agosto",
            "Settembre",
            "Ottobre",
            "Novembre",
            "Dicembre"});
            this.comboPeriodo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor;
            this.comboPeriodo.Size = new System.Drawing.Size(152, 26);
            this.comboPeriodo.TabIndex = 26;
            this.comboPeriodo.SelectedIndexChanged += new System.EventHandler(this.comboPeriodo_SelectedIndexChanged);
            // 
            // tableForm
            // 
            this.tableForm.ColumnCount = 3;
            this.tableForm.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 314F));
            this.tableForm.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.44144F));
            this.tableForm.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.55856F));
            this.tableForm.Controls.Add(this.panelData, 2, 0);
            this.tableForm.Controls.Add(this.PanelCheck_Date, 0, 0);
            this.tableForm.Controls.Add(this.panelMese, 1, 0);
            this.tableForm.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableForm.Location = new System.Drawing.Point(0, 0);
            this.tableForm.Name = "tableForm";
            this.tableForm.RowCount = 1;
            this.tableForm.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableForm.Size = new System.Drawing.Size(696, 69);
            this.tableForm.TabIndex = 30;
            // 
            // panelData
            // 
            this.panelData.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.panelData.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.panelData.Appearance.Options.UseBackColor = true;
            this.panelData.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.panelData.Controls.Add(this.labelControl2);
            this.panelData.Controls.Add(this.dDaData);
            this.panelData.Controls.Add(this.dDataA);
            this.panelData.Controls.Add(this.labelControl1);
            this.panelData.Location = new System.Drawing.Point(475, 3);
            this.panelData.Name = "panelData";
            this.panelData.Size = new System.Drawing.Size(218, 59);
            this.panelData.TabIndex = 32;
            // 
            // labelControl2
            // 
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl2.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl2.Appearance.Options.UseFont = true;
            this.labelControl2.Appearance.Options.UseForeColor = true;
            this.labelControl2.Appearance.Options.UseTextOptions = true;
            this.labelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.labelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top;
            this.labelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.labelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl2.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.labelControl2.ImageOptions.ImageUri.Uri = "outlook%20inspired/notstarted";
            this.labelControl2.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("labelControl2.ImageOptions.SvgImage")));
            this.labelControl2.ImageOptions.SvgImageSize = new System.Drawing.Size(20, 20);
            this.labelControl2.Location = new System.Drawing.Point(3, 33);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(95, 22);
            this.labelControl2.TabIndex = 41;
            this.labelControl2.Text = "A Data ";
            // 
            // dDaData
            // 
            this.dDaData.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.dDaData.EditValue = "22/07/1975";
            this.dDaData.Enabled = false;
            this.dDaData.Location = new System.Drawing.Point(104, 3);
            this.dDaData.Name = "dDaData";
            this.dDaData.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.dDaData.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dDaData.Properties.Appearance.ForeColor = System.Drawing.Color.Blue;
            this.dDaData.Properties.Appearance.Options.UseBackColor = true;
            this.dDaData.Properties.Appearance.Options.UseFont = true;
            this.dDaData.Properties.Appearance.Options.UseForeColor = true;
            this.dDaData.Properties.Appearance.Options.UseTextOptions = true;
            this.dDaData.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.dDaData.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dDaData.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dDaData.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Fluent;
            this.dDaData.Properties.Mask.BeepOnError = true;
            this.dDaData.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.False;
            this.dDaData.Size = new System.Drawing.Size(111, 26);
            this.dDaData.TabIndex = 39;
            this.dDaData.TextChanged += new System.EventHandler(this.dDaData_TextChanged);
            // 
            // dDataA
            // 
            this.dDataA.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.dDataA.EditValue = "22/07/1975";
            this.dDataA.Enabled = false;
            this.dDataA.Location = new System.Drawing.Point(104, 31);
            this.dDataA.Name = "dDataA";
            this.dDataA.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.dDataA.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dDataA.Properties.Appearance.ForeColor = System.Drawing.Color.Blue;
            this.dDataA.Properties.Appearance.Options.UseBackColor = true;
            this.dDataA.Properties.Appearance.Options.UseFont = true;
            this.dDataA.Properties.Appearance.Options.UseForeColor = true;
            this.dDataA.Properties.Appearance.Options.UseTextOptions = true;
            this.dDataA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.dDataA.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dDataA.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dDataA.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Fluent;
            this.dDataA.Properties.Mask.BeepOnError = true;
            this.dDataA.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.False;
            this.dDataA.Size = new System.Drawing.Size(111, 26);
            this.dDataA.TabIndex = 40;
            this.dDataA.TextChanged += new System.EventHandler(this.dDataA_TextChanged);
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl1.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl1.Appearance.Options.UseFont = true;
            this.labelControl1.Appearance.Options.UseForeColor = true;
            this.labelControl1.Appearance.Options.UseTextOptions = true;
            this.labelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.labelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top;
            this.labelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl1.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.labelControl1.ImageOptions.ImageUri.Uri = "outlook%20inspired/notstarted";
            this.labelControl1.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("labelControl1.ImageOptions.SvgImage")));
            this.labelControl1.ImageOptions.SvgImageSize = new System.Drawing.Size(20, 20);
            this.labelControl1.Location = new System.Drawing.Point(3, 5);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(95, 22);
            this.labelControl1.TabIndex = 31;
            this.labelControl1.Text = "Da Data ";
            // 
            // PanelCheck_Date
            // 
            this.PanelCheck_Date.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.PanelCheck_Date.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.PanelCheck_Date.Appearance.Options.UseBackColor = true;
            this.PanelCheck_Date.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.PanelCheck_Date.Controls.Add(this.ck_ieri);
            this.PanelCheck_Date.Controls.Add(this.ck_oggi);
            this.PanelCheck_Date.Controls.Add(this.ck_ultimaSett);
            this.PanelCheck_Date.Controls.Add(this.ck_DataDA_DataA);
            this.PanelCheck_Date.Controls.Add(this.ck_MeseDi);
            this.PanelCheck_Date.Location = new System.Drawing.Point(3, 3);
            this.PanelCheck_Date.Name = "PanelCheck_Date";
            this.PanelCheck_Date.Size = new System.Drawing.Size(308, 59);
            this.PanelCheck_Date.TabIndex = 31;
            // 
            // ck_ieri
            // 
            this.ck_ieri.Location = new System.Drawing.Point(78, 4);
            this.ck_ieri.Name = "ck_ieri";
            this.ck_ieri.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_ieri.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.ck_ieri.Properties.Appearance.Options.UseFont = true;
            this.ck_ieri.Properties.Appearance.Options.UseForeColor = true;
            this.ck_ieri.Properties.Caption = "Ieri";
            this.ck_ieri.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_ieri.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_ieri.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_ieri.Size = new System.Drawing.Size(81, 26);
            this.ck_ieri.TabIndex = 29;
            this.ck_ieri.CheckedChanged += new System.EventHandler(this.ck_ieri_CheckedChanged);
            // 
            // UcSelezionaDataUI
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.Controls.Add(this.tableForm);
            this.Name = "UcSelezionaDataUI";
            this.Size = new System.Drawing.Size(696, 69);
            ((System.ComponentModel.ISupportInitialize)(this.ck_DataDA_DataA.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_MeseDi.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_ultimaSett.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_oggi.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelMese)).EndInit();
            this.panelMese.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.comboPeriodo.Properties)).EndInit();
            this.tableForm.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.panelData)).EndInit();
            this.panelData.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dDaData.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDaData.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDataA.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dDataA.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PanelCheck_Date)).EndInit();
            this.PanelCheck_Date.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.ck_ieri.Properties)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
    }
}
