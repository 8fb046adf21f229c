using DevExpress.XtraEditors;

namespace CALRIRIA.ORDINI.FORM {
    public partial class FRM_LISTA_ORDINI {


        #region Controlli maschera
        private System.Windows.Forms.Panel panel_Top;
        private CALRIRIA.TOOLBAR.ToolBar uToolbar;
        private LabelControl lbl_Titolo;
        private global::DevExpress.XtraLayout.LayoutControl Layput_Body;
        private global::DevExpress.XtraLayout.LayoutControlGroup Root;
        private global::DevExpress.XtraLayout.LayoutControlGroup GROUP_Filtri;
        private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
        private GRIGLIA.uc.ucGriglia uGriglia;
        private LabelControl label_Titolo_Dettaglio;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem4;
        private GRIGLIA.uc.ucGriglia uGrigliaRighe;   
        private DevExpress.XtraEditors.SimpleButton cmdOrdina;       
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitManager;
        private DevExpress.XtraEditors.PanelControl panelControl1;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem2;
        private DevExpress.XtraEditors.CheckEdit CK_SOLO_NON_ORDINATI;
        private DevExpress.XtraEditors.CheckEdit CK_PROMOTORI;
        private DevExpress.XtraEditors.CheckEdit CK_DISTRIBUTORI;
        private LabelControl labelControl1;
        private DevExpress.XtraEditors.CheckEdit ck_Evasi;
        private DevExpress.XtraEditors.SearchLookUpEdit SLE_date_Ordini;
        private DevExpress.XtraGrid.Views.Grid.GridView searchLookUpEdit1View;
        private DevExpress.XtraEditors.CheckEdit ck_StampaDefinitiva;
        private DevExpress.XtraEditors.CheckEdit CK_ORDINATI;
        #endregion
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FRM_LISTA_ORDINI));
            this.panel_Top = new System.Windows.Forms.Panel();
            this.uToolbar = new CALRIRIA.TOOLBAR.ToolBar();
            this.lbl_Titolo = new DevExpress.XtraEditors.LabelControl();
            this.Layput_Body = new DevExpress.XtraLayout.LayoutControl();
            this.panelControl1 = new DevExpress.XtraEditors.PanelControl();
            this.ck_StampaDefinitiva = new DevExpress.XtraEditors.CheckEdit();
            this.CK_ORDINATI = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.ck_Evasi = new DevExpress.XtraEditors.CheckEdit();
            this.SLE_date_Ordini = new DevExpress.XtraEditors.SearchLookUpEdit();
            this.searchLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.CK_DISTRIBUTORI = new DevExpress.XtraEditors.CheckEdit();
            this.CK_PROMOTORI = new DevExpress.XtraEditors.CheckEdit();
            this.CK_SOLO_NON_ORDINATI = new DevExpress.XtraEditors.CheckEdit();
            this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
            this.cmdOrdina = new DevExpress.XtraEditors.SimpleButton();
            this.label_Titolo_Dettaglio = new DevExpress.XtraEditors.LabelControl();
            this.Root = new DevExpress.XtraLayout.LayoutControlGroup();
            this.GROUP_Filtri = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem2 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem4 = new DevExpress.XtraLayout.LayoutControlItem();
            this.WaitManager = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(global::CALRIRIA.ORDINI.FORM.Prenotazioni.WaitFormPrenotazioni), true, true);
            this.uGriglia = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.uGrigliaRighe = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.panel_Top.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Layput_Body)).BeginInit();
            this.Layput_Body.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.panelControl1)).BeginInit();
            this.panelControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ck_StampaDefinitiva.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_ORDINATI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_Evasi.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.SLE_date_Ordini.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_DISTRIBUTORI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_PROMOTORI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_SOLO_NON_ORDINATI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).BeginInit();
            this.splitContainerControl1.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).BeginInit();
            this.splitContainerControl1.Panel2.SuspendLayout();
            this.splitContainerControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Root)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GROUP_Filtri)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem4)).BeginInit();
            this.SuspendLayout();
            // 
            // panel_Top
            // 
            this.panel_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panel_Top.Controls.Add(this.uToolbar);
            this.panel_Top.Controls.Add(this.lbl_Titolo);
            this.panel_Top.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel_Top.Location = new System.Drawing.Point(0, 0);
            this.panel_Top.Name = "panel_Top";
            this.panel_Top.Size = new System.Drawing.Size(1207, 67);
            this.panel_Top.TabIndex = 1;
            // 
            // uToolbar
            // 
            this.uToolbar.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.uToolbar.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F);
            this.uToolbar.Appearance.Options.UseBackColor = true;
            this.uToolbar.Appearance.Options.UseFont = true;
            this.uToolbar.ButtonCloseVisible = true;
            this.uToolbar.ButtonMinimizeVisible = true;
            this.uToolbar.Dock = System.Windows.Forms.DockStyle.Right;
            this.uToolbar.Location = new System.Drawing.Point(361, 0);
            this.uToolbar.Name = "uToolbar";
            this.uToolbar.Size = new System.Drawing.Size(844, 65);
            this.uToolbar.TabIndex = 20;
            this.uToolbar.RequestCommand += new CALRIRIA.TOOLBAR.ToolBar.RequestCommandHandler(this.uToolbar_RequestCommand);
            // 
            // lbl_Titolo
            // 
            this.lbl_Titolo.AllowHtmlString = true;
            this.lbl_Titolo.Appearance.Font = new System.Drawing.Font("Segoe UI", 14.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbl_Titolo.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.lbl_Titolo.Appearance.Options.UseFont = true;
            this.lbl_Titolo.Appearance.Options.UseForeColor = true;
            this.lbl_Titolo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
            this.lbl_Titolo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lbl_Titolo.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.lbl_Titolo.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.lbl_Titolo.ImageOptions.Image = ((System.Drawing.Image)(resources.GetObject("lbl_Titolo.ImageOptions.Image")));
            this.lbl_Titolo.Location = new System.Drawing.Point(0, 0);
            this.lbl_Titolo.Name = "lbl_Titolo";
            this.lbl_Titolo.Padding = new System.Windows.Forms.Padding(5);
            this.lbl_Titolo.Size = new System.Drawing.Size(1205, 65);
            this.lbl_Titolo.TabIndex = 19;
            this.lbl_Titolo.Text = "Lista Ordini";
            // 
            // Layput_Body
            // 
            this.Layput_Body.Controls.Add(this.panelControl1);
            this.Layput_Body.Controls.Add(this.splitContainerControl1);
            this.Layput_Body.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Layput_Body.Location = new System.Drawing.Point(0, 67);
            this.Layput_Body.Name = "Layput_Body";
            this.Layput_Body.Root = this.Root;
            this.Layput_Body.Size = new System.Drawing.Size(1207, 515);
            this.Layput_Body.TabIndex = 2;
            this.Layput_Body.Text = "layoutControl1";
            // 
            // panelControl1
            // 
            this.panelControl1.Controls.Add(this.ck_StampaDefinitiva);
            this.panelControl1.Controls.Add(this.CK_ORDINATI);
            this.panelControl1.Controls.Add(this.labelControl1);
            this.panelControl1.Controls.Add(this.ck_Evasi);
            this.panelControl1.Controls.Add(this.SLE_date_Ordini);
            this.panelControl1.Controls.Add(this.CK_DISTRIBUTORI);
            this.panelControl1.Controls.Add(this.CK_PROMOTORI);
            this.panelControl1.Controls.Add(this.CK_SOLO_NON_ORDINATI);
            this.panelControl1.Location = new System.Drawing.Point(24, 50);
            this.panelControl1.Name = "panelControl1";
            this.panelControl1.Size = new System.Drawing.Size(1159, 64);
            this.panelControl1.TabIndex = 8;
            // 
            // ck_StampaDefinitiva
            // 
            this.ck_StampaDefinitiva.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ck_StampaDefinitiva.EditValue = true;
            this.ck_StampaDefinitiva.Location = new System.Drawing.Point(893, 5);
            this.ck_StampaDefinitiva.Name = "ck_StampaDefinitiva";
            this.ck_StampaDefinitiva.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_StampaDefinitiva.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen;
            this.ck_StampaDefinitiva.Properties.Appearance.Options.UseFont = true;
            this.ck_StampaDefinitiva.Properties.Appearance.Options.UseForeColor = true;
            this.ck_StampaDefinitiva.Properties.Caption = "Stampa Definitiva";
            this.ck_StampaDefinitiva.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_StampaDefinitiva.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_StampaDefinitiva.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_StampaDefinitiva.Size = new System.Drawing.Size(160, 26);
            this.ck_StampaDefinitiva.TabIndex = 168;
            this.ck_StampaDefinitiva.CheckedChanged += new System.EventHandler(this.ck_StampaDefinitiva_CheckedChanged);
            // 
            // CK_ORDINATI
            // 
            this.CK_ORDINATI.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CK_ORDINATI.EditValue = true;
            this.CK_ORDINATI.Location = new System.Drawing.Point(782, 5);
            this.CK_ORDINATI.Name = "CK_ORDINATI";
            this.CK_ORDINATI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_ORDINATI.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen;
            this.CK_ORDINATI.Properties.Appearance.Options.UseFont = true;
            this.CK_ORDINATI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_ORDINATI.Properties.Caption = "Ordinati";
            this.CK_ORDINATI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.CK_ORDINATI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_ORDINATI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_ORDINATI.Size = new System.Drawing.Size(105, 26);
            this.CK_ORDINATI.TabIndex = 167;
            this.CK_ORDINATI.CheckedChanged += new System.EventHandler(this.CK_ORDINATI_CheckedChanged);
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold);
            this.labelControl1.Appearance.Options.UseFont = true;
            this.labelControl1.Location = new System.Drawing.Point(337, 8);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(84, 20);
            this.labelControl1.TabIndex = 166;
            this.labelControl1.Text = "Data Ordine";
            // 
            // ck_Evasi
            // 
            this.ck_Evasi.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ck_Evasi.Location = new System.Drawing.Point(1059, 5);
            this.ck_Evasi.Name = "ck_Evasi";
            this.ck_Evasi.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ck_Evasi.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.ck_Evasi.Properties.Appearance.Options.UseFont = true;
            this.ck_Evasi.Properties.Appearance.Options.UseForeColor = true;
            this.ck_Evasi.Properties.Caption = "Evasi";
            this.ck_Evasi.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.ck_Evasi.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.ck_Evasi.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.ck_Evasi.Size = new System.Drawing.Size(95, 26);
            this.ck_Evasi.TabIndex = 165;
            this.ck_Evasi.CheckedChanged += new System.EventHandler(this.ck_Evasi_CheckedChanged);
            // 
            // SLE_date_Ordini
            // 
            this.SLE_date_Ordini.Location = new System.Drawing.Point(427, 5);
            this.SLE_date_Ordini.Name = "SLE_date_Ordini";
            this.SLE_date_Ordini.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.SLE_date_Ordini.Properties.Appearance.Options.UseFont = true;
            this.SLE_date_Ordini.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.SLE_date_Ordini.Properties.PopupView = this.searchLookUpEdit1View;
            this.SLE_date_Ordini.Size = new System.Drawing.Size(282, 26);
            this.SLE_date_Ordini.TabIndex = 164;
            this.SLE_date_Ordini.EditValueChanged += new System.EventHandler(this.SLE_date_Ordini_EditValueChanged);
            this.SLE_date_Ordini.CustomDisplayText += new DevExpress.XtraEditors.Controls.CustomDisplayTextEventHandler(this.SLE_date_Ordini_CustomDisplayText);
            // 
            // searchLookUpEdit1View
            // 
            this.searchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.searchLookUpEdit1View.Name = "searchLookUpEdit1View";
            this.searchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.searchLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // CK_DISTRIBUTORI
            // 
            this.CK_DISTRIBUTORI.Location = new System.Drawing.Point(141, 5);
            this.CK_DISTRIBUTORI.Name = "CK_DISTRIBUTORI";
            this.CK_DISTRIBUTORI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_DISTRIBUTORI.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_DISTRIBUTORI.Properties.Appearance.Options.UseFont = true;
            this.CK_DISTRIBUTORI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_DISTRIBUTORI.Properties.Caption = "DISTRIBUTORI";
            this.CK_DISTRIBUTORI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox2;
            this.CK_DISTRIBUTORI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_DISTRIBUTORI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_DISTRIBUTORI.Size = new System.Drawing.Size(141, 26);
            this.CK_DISTRIBUTORI.TabIndex = 28;
            this.CK_DISTRIBUTORI.CheckedChanged += new System.EventHandler(this.CK_DISTRIBUTORI_CheckedChanged);
            // 
            // CK_PROMOTORI
            // 
            this.CK_PROMOTORI.EditValue = true;
            this.CK_PROMOTORI.Location = new System.Drawing.Point(5, 5);
            this.CK_PROMOTORI.Name = "CK_PROMOTORI";
            this.CK_PROMOTORI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_PROMOTORI.Properties.Appearance.ForeColor = System.Drawing.Color.Green;
            this.CK_PROMOTORI.Properties.Appearance.Options.UseFont = true;
            this.CK_PROMOTORI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_PROMOTORI.Properties.Caption = "PROMOTORI";
            this.CK_PROMOTORI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox2;
            this.CK_PROMOTORI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_PROMOTORI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_PROMOTORI.Size = new System.Drawing.Size(130, 26);
            this.CK_PROMOTORI.TabIndex = 27;
            this.CK_PROMOTORI.CheckedChanged += new System.EventHandler(this.CK_PROMOTORI_CheckedChanged);
            // 
            // CK_SOLO_NON_ORDINATI
            // 
            this.CK_SOLO_NON_ORDINATI.Location = new System.Drawing.Point(782, 33);
            this.CK_SOLO_NON_ORDINATI.Name = "CK_SOLO_NON_ORDINATI";
            this.CK_SOLO_NON_ORDINATI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_SOLO_NON_ORDINATI.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_SOLO_NON_ORDINATI.Properties.Appearance.Options.UseFont = true;
            this.CK_SOLO_NON_ORDINATI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_SOLO_NON_ORDINATI.Properties.Caption = "Solo Non Ordinati";
            this.CK_SOLO_NON_ORDINATI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1;
            this.CK_SOLO_NON_ORDINATI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_SOLO_NON_ORDINATI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_SOLO_NON_ORDINATI.Size = new System.Drawing.Size(190, 26);
            this.CK_SOLO_NON_ORDINATI.TabIndex = 26;
            this.CK_SOLO_NON_ORDINATI.Visible = false;
            this.CK_SOLO_NON_ORDINATI.CheckedChanged += new System.EventHandler(this.CK_SOLO_NON_ORDINATI_CheckedChanged);
            // 
            // splitContainerControl1
            // 
            this.splitContainerControl1.Location = new System.Drawing.Point(12, 130);
            this.splitContainerControl1.Name = "splitContainerControl1";
            // 
            // splitContainerControl1.Panel1
            // 
            this.splitContainerControl1.Panel1.Controls.Add(this.uGriglia);
            this.splitContainerControl1.Panel1.Text = "Panel1";
            // 
            // splitContainerControl1.Panel2
            // 
            this.splitContainerControl1.Panel2.Controls.Add(this.cmdOrdina);
            this.splitContainerControl1.Panel2.Controls.Add(this.uGrigliaRighe);
            this.splitContainerControl1.Panel2.Controls.Add(this.label_Titolo_Dettaglio);
            this.splitContainerControl1.Panel2.Text = "Panel2";
            this.splitContainerControl1.Size = new System.Drawing.Size(1183, 373);
            this.splitContainerControl1.SplitterPosition = 583;
            this.splitContainerControl1.TabIndex = 7;
            // 
            // cmdOrdina
            // 
            this.cmdOrdina.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdOrdina.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success;
            this.cmdOrdina.Appearance.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(12)))), ((int)(((byte)(183)))), ((int)(((byte)(84)))));
            this.cmdOrdina.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdOrdina.Appearance.Options.UseBackColor = true;
            this.cmdOrdina.Appearance.Options.UseBorderColor = true;
            this.cmdOrdina.Appearance.Options.UseFont = true;
            this.cmdOrdina.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdOrdina.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdOrdina.ImageOptions.SvgImage")));
            this.cmdOrdina.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdOrdina.Location = new System.Drawing.Point(418, 0);
            this.cmdOrdina.Name = "cmdOrdina";
            this.cmdOrdina.Size = new System.Drawing.Size(170, 35);
            this.cmdOrdina.TabIndex = 219;
            this.cmdOrdina.Text = "Ordina";
            this.cmdOrdina.Visible = false;
            this.cmdOrdina.Click += new System.EventHandler(this.cmdOrdina_Click);
            // 
            // label_Titolo_Dettaglio
            // 
            this.label_Titolo_Dettaglio.Appearance.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label_Titolo_Dettaglio.Appearance.Options.UseFont = true;
            this.label_Titolo_Dettaglio.Appearance.Options.UseTextOptions = true;
            this.label_Titolo_Dettaglio.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.label_Titolo_Dettaglio.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
            this.label_Titolo_Dettaglio.Dock = System.Windows.Forms.DockStyle.Top;
            this.label_Titolo_Dettaglio.LineColor = System.Drawing.Color.RoyalBlue;
            this.label_Titolo_Dettaglio.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom;
            this.label_Titolo_Dettaglio.LineVisible = true;
            this.label_Titolo_Dettaglio.Location = new System.Drawing.Point(0, 0);
            this.label_Titolo_Dettaglio.Name = "label_Titolo_Dettaglio";
            this.label_Titolo_Dettaglio.Padding = new System.Windows.Forms.Padding(5, 5, 0, 2);
            this.label_Titolo_Dettaglio.Size = new System.Drawing.Size(588, 45);
            this.label_Titolo_Dettaglio.TabIndex = 0;
            this.label_Titolo_Dettaglio.Text = "Elenco Libri";
            // 
            // Root
            // 
            this.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True;
            this.Root.GroupBordersVisible = false;
            this.Root.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.GROUP_Filtri,
            this.layoutControlItem4});
            this.Root.Name = "Root";
            this.Root.Size = new System.Drawing.Size(1207, 515);
            this.Root.TextVisible = false;
            // 
            // GROUP_Filtri
            // 
            this.GROUP_Filtri.AppearanceGroup.BorderColor = System.Drawing.Color.RoyalBlue;
            this.GROUP_Filtri.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.GROUP_Filtri.AppearanceGroup.Options.UseBorderColor = true;
            this.GROUP_Filtri.AppearanceGroup.Options.UseFont = true;
            this.GROUP_Filtri.ExpandButtonVisible = true;
            this.GROUP_Filtri.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem2});
            this.GROUP_Filtri.Location = new System.Drawing.Point(0, 0);
            this.GROUP_Filtri.Name = "GROUP_Filtri";
            this.GROUP_Filtri.Size = new System.Drawing.Size(1187, 118);
            this.GROUP_Filtri.Text = "FILTRI PERIODO ( ULTIMO MESE) ";
            // 
            // layoutControlItem2
            // 
            this.layoutControlItem2.Control = this.panelControl1;
            this.layoutControlItem2.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem2.Name = "layoutControlItem2";
            this.layoutControlItem2.Size = new System.Drawing.Size(1163, 68);
            this.layoutControlItem2.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem2.TextVisible = false;
            // 
            // layoutControlItem4
            // 
            this.layoutControlItem4.Control = this.splitContainerControl1;
            this.layoutControlItem4.Location = new System.Drawing.Point(0, 118);
            this.layoutControlItem4.Name = "layoutControlItem4";
            this.layoutControlItem4.Size = new System.Drawing.Size(1187, 377);
            this.layoutControlItem4.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem4.TextVisible = false;
            // 
            // WaitManager
            // 
            this.WaitManager.ClosingDelay = 500;
            // 
            // uGriglia
            // 
            this.uGriglia.Dock = System.Windows.Forms.DockStyle.Fill;
            this.uGriglia.GetObjList = null;
            this.uGriglia.GetStatoRigaInModifica = false;
            this.uGriglia.Location = new System.Drawing.Point(0, 0);
            this.uGriglia.Name = "uGriglia";
            this.uGriglia.SetGrigliaEditabile = false;
            this.uGriglia.SetisInizializzataGriglia = false;
            this.uGriglia.SetRigheCancellate = 0;
            this.uGriglia.SetRigheModificate = 0;
            this.uGriglia.SetStringaFiltriAttiviGrid = "";
            this.uGriglia.SetTipoSelezione = false;
            this.uGriglia.SetVisibilitaNavigator = false;
            this.uGriglia.Size = new System.Drawing.Size(583, 373);
            this.uGriglia.TabIndex = 0;
            this.uGriglia.RequestCommand += new CALRIRIA.GRIGLIA.uc.ucGriglia.RequestCommandHandler(this.uGriglia_RequestCommand);
            // 
            // uGrigliaRighe
            // 
            this.uGrigliaRighe.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.uGrigliaRighe.Appearance.Font = new System.Drawing.Font("Tahoma", 7.8F);
            this.uGrigliaRighe.Appearance.Options.UseFont = true;
            this.uGrigliaRighe.GetObjList = null;
            this.uGrigliaRighe.GetStatoRigaInModifica = false;
            this.uGrigliaRighe.Location = new System.Drawing.Point(0, 45);
            this.uGrigliaRighe.Name = "uGrigliaRighe";
            this.uGrigliaRighe.SetGrigliaEditabile = false;
            this.uGrigliaRighe.SetisInizializzataGriglia = false;
            this.uGrigliaRighe.SetRigheCancellate = 0;
            this.uGrigliaRighe.SetRigheModificate = 0;
            this.uGrigliaRighe.SetStringaFiltriAttiviGrid = "";
            this.uGrigliaRighe.SetTipoSelezione = false;
            this.uGrigliaRighe.SetVisibilitaNavigator = false;
            this.uGrigliaRighe.Size = new System.Drawing.Size(588, 328);
            this.uGrigliaRighe.TabIndex = 1;
            // 
            // FRM_LISTA_ORDINI
            // 
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1207, 582);
            this.ControlBox = false;
            this.Controls.Add(this.Layput_Body);
            this.Controls.Add(this.panel_Top);
            this.Name = "FRM_LISTA_ORDINI";
            this.Text = "LISTA ORDINI";
            this.Load += new System.EventHandler(this.FRM_LISTA_ORDINI_Load);
            this.Shown += new System.EventHandler(this.FRM_LISTA_ORDINI_Shown);
            this.panel_Top.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Layput_Body)).EndInit();
            this.Layput_Body.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.panelControl1)).EndInit();
            this.panelControl1.ResumeLayout(false);
            this.panelControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ck_StampaDefinitiva.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_ORDINATI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ck_Evasi.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.SLE_date_Ordini.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_DISTRIBUTORI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_PROMOTORI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_SOLO_NON_ORDINATI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).EndInit();
            this.splitContainerControl1.Panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).EndInit();
            this.splitContainerControl1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
            this.splitContainerControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Root)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GROUP_Filtri)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem4)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
