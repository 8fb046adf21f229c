namespace CALRIRIA.ORDINI.FORM
{
    partial class FRM_LISTA_PRENOTAZIONI
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FRM_LISTA_PRENOTAZIONI));
            this.panel_Top = new System.Windows.Forms.Panel();
            this.uToolbar = new CALRIRIA.TOOLBAR.ToolBar();
            this.lbl_Titolo = new DevExpress.XtraEditors.LabelControl();
            this.Layput_Body = new DevExpress.XtraLayout.LayoutControl();
            this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
            this.uGriglia = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.cmdOrdina = new DevExpress.XtraEditors.SimpleButton();
            this.uGrigliaRighe = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.label_Titolo_Dettaglio = new DevExpress.XtraEditors.LabelControl();
            this.uSelezionaDataUI = new VALVAFEN.UTILITY.UC.UcSelezionaDataUI();
            this.Root = new DevExpress.XtraLayout.LayoutControlGroup();
            this.GROUP_Filtri = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem1 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem4 = new DevExpress.XtraLayout.LayoutControlItem();
            this.WaitManager = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(CALRIRIA.ORDINI.FORM.Prenotazioni.WaitFormPrenotazioni), true, true);
            this.panel_Top.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Layput_Body)).BeginInit();
            this.Layput_Body.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).BeginInit();
            this.splitContainerControl1.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).BeginInit();
            this.splitContainerControl1.Panel2.SuspendLayout();
            this.splitContainerControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Root)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GROUP_Filtri)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem1)).BeginInit();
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
            this.uToolbar.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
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
            this.lbl_Titolo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lbl_Titolo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lbl_Titolo.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.lbl_Titolo.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.lbl_Titolo.ImageOptions.Image = ((System.Drawing.Image)(resources.GetObject("lbl_Titolo.ImageOptions.Image")));
            this.lbl_Titolo.Location = new System.Drawing.Point(0, 0);
            this.lbl_Titolo.Name = "lbl_Titolo";
            this.lbl_Titolo.Padding = new System.Windows.Forms.Padding(5);
            this.lbl_Titolo.Size = new System.Drawing.Size(1205, 65);
            this.lbl_Titolo.TabIndex = 19;
            this.lbl_Titolo.Text = "Lista Prenotazioni";
            // 
            // Layput_Body
            // 
            this.Layput_Body.Controls.Add(this.splitContainerControl1);
            this.Layput_Body.Controls.Add(this.uSelezionaDataUI);
            this.Layput_Body.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Layput_Body.Location = new System.Drawing.Point(0, 67);
            this.Layput_Body.Name = "Layput_Body";
            this.Layput_Body.Root = this.Root;
            this.Layput_Body.Size = new System.Drawing.Size(1207, 515);
            this.Layput_Body.TabIndex = 2;
            this.Layput_Body.Text = "layoutControl1";
            // 
            // splitContainerControl1
            // 
            this.splitContainerControl1.Location = new System.Drawing.Point(12, 48);
            this.splitContainerControl1.Name = "splitContainerControl1";
            this.splitContainerControl1.Panel1.Controls.Add(this.uGriglia);
            this.splitContainerControl1.Panel1.Text = "Panel1";
            this.splitContainerControl1.Panel2.Controls.Add(this.cmdOrdina);
            this.splitContainerControl1.Panel2.Controls.Add(this.uGrigliaRighe);
            this.splitContainerControl1.Panel2.Controls.Add(this.label_Titolo_Dettaglio);
            this.splitContainerControl1.Panel2.Text = "Panel2";
            this.splitContainerControl1.Size = new System.Drawing.Size(1183, 455);
            this.splitContainerControl1.SplitterPosition = 519;
            this.splitContainerControl1.TabIndex = 7;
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
            this.uGriglia.Size = new System.Drawing.Size(519, 455);
            this.uGriglia.TabIndex = 0;
            this.uGriglia.RequestCommand += new CALRIRIA.GRIGLIA.uc.ucGriglia.RequestCommandHandler(this.uGriglia_RequestCommand);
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
            this.cmdOrdina.Location = new System.Drawing.Point(482, 0);
            this.cmdOrdina.Name = "cmdOrdina";
            this.cmdOrdina.Size = new System.Drawing.Size(170, 35);
            this.cmdOrdina.TabIndex = 219;
            this.cmdOrdina.Text = "Ordina";
            this.cmdOrdina.Visible = false;
            this.cmdOrdina.Click += new System.EventHandler(this.cmdOrdina_Click);
            // 
            // uGrigliaRighe
            // 
            this.uGrigliaRighe.Appearance.Font = new System.Drawing.Font("Tahoma", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.uGrigliaRighe.Appearance.Options.UseFont = true;
            this.uGrigliaRighe.Dock = System.Windows.Forms.DockStyle.Fill;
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
            this.uGrigliaRighe.Size = new System.Drawing.Size(652, 410);
            this.uGrigliaRighe.TabIndex = 1;
            // 
            // label_Titolo_Dettaglio
            // 
            this.label_Titolo_Dettaglio.Appearance.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label_Titolo_Dettaglio.Appearance.Options.UseFont = true;
            this.label_Titolo_Dettaglio.Appearance.Options.UseTextOptions = true;
            this.label_Titolo_Dettaglio.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.label_Titolo_Dettaglio.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.label_Titolo_Dettaglio.Dock = System.Windows.Forms.DockStyle.Top;
            this.label_Titolo_Dettaglio.LineColor = System.Drawing.Color.RoyalBlue;
            this.label_Titolo_Dettaglio.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom;
            this.label_Titolo_Dettaglio.LineVisible = true;
            this.label_Titolo_Dettaglio.Location = new System.Drawing.Point(0, 0);
            this.label_Titolo_Dettaglio.Name = "label_Titolo_Dettaglio";
            this.label_Titolo_Dettaglio.Padding = new System.Windows.Forms.Padding(5, 5, 0, 2);
            this.label_Titolo_Dettaglio.Size = new System.Drawing.Size(652, 45);
            this.label_Titolo_Dettaglio.TabIndex = 0;
            this.label_Titolo_Dettaglio.Text = "Elenco Libri Prenotati";
            // 
            // uSelezionaDataUI
            // 
            this.uSelezionaDataUI.Location = new System.Drawing.Point(12, 12);
            this.uSelezionaDataUI.Name = "uSelezionaDataUI";
            this.uSelezionaDataUI.Size = new System.Drawing.Size(1159, 1);
            this.uSelezionaDataUI.TabIndex = 4;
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
            this.GROUP_Filtri.Expanded = false;
            this.GROUP_Filtri.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem1});
            this.GROUP_Filtri.Location = new System.Drawing.Point(0, 0);
            this.GROUP_Filtri.Name = "GROUP_Filtri";
            this.GROUP_Filtri.Size = new System.Drawing.Size(1187, 36);
            this.GROUP_Filtri.Text = "FILTRI PERIODO ( ULTIMO MESE) ";
            // 
            // layoutControlItem1
            // 
            this.layoutControlItem1.Control = this.uSelezionaDataUI;
            this.layoutControlItem1.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem1.Name = "layoutControlItem1";
            this.layoutControlItem1.Size = new System.Drawing.Size(1163, 5);
            this.layoutControlItem1.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem1.TextVisible = false;
            // 
            // layoutControlItem4
            // 
            this.layoutControlItem4.Control = this.splitContainerControl1;
            this.layoutControlItem4.Location = new System.Drawing.Point(0, 36);
            this.layoutControlItem4.Name = "layoutControlItem4";
            this.layoutControlItem4.Size = new System.Drawing.Size(1187, 459);
            this.layoutControlItem4.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem4.TextVisible = false;
            // 
            // WaitManager
            // 
            this.WaitManager.ClosingDelay = 500;
            // 
            // FRM_LISTA_PRENOTAZIONI
            // 
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1207, 582);
            this.ControlBox = false;
            this.Controls.Add(this.Layput_Body);
            this.Controls.Add(this.panel_Top);
            this.IconOptions.Image = ((System.Drawing.Image)(resources.GetObject("FRM_LISTA_PRENOTAZIONI.IconOptions.Image")));
            this.Name = "FRM_LISTA_PRENOTAZIONI";
            this.Text = "LISTA PRENOTAZIONI";
            this.Load += new System.EventHandler(this.FRM_LISTA_PRENOTAZIONI_Load);
            this.Shown += new System.EventHandler(this.FRM_LISTA_PRENOTAZIONI_Shown);
            this.panel_Top.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Layput_Body)).EndInit();
            this.Layput_Body.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel1)).EndInit();
            this.splitContainerControl1.Panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1.Panel2)).EndInit();
            this.splitContainerControl1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
            this.splitContainerControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Root)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GROUP_Filtri)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem4)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panel_Top;
        private CALRIRIA.TOOLBAR.ToolBar uToolbar;
        private DevExpress.XtraEditors.LabelControl lbl_Titolo;
        private DevExpress.XtraLayout.LayoutControl Layput_Body;
        private DevExpress.XtraLayout.LayoutControlGroup Root;
        private DevExpress.XtraLayout.LayoutControlGroup GROUP_Filtri;
        private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
        private CALRIRIA.GRIGLIA.uc.ucGriglia uGriglia;
        private DevExpress.XtraEditors.LabelControl label_Titolo_Dettaglio;
        private VALVAFEN.UTILITY.UC.UcSelezionaDataUI uSelezionaDataUI;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem1;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem4;
        private CALRIRIA.GRIGLIA.uc.ucGriglia uGrigliaRighe;
        private DevExpress.XtraEditors.SimpleButton cmdOrdina;
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitManager;
    }
}
