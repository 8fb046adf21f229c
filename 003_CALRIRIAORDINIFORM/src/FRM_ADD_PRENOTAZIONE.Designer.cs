namespace CALRIRIA.ORDINI.FORM
{
    partial class FRM_ADD_PRENOTAZIONE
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FRM_ADD_PRENOTAZIONE));
            this.panel_Top = new System.Windows.Forms.Panel();
            this.uToolBar = new CALRIRIA.TOOLBAR.ToolBar();
            this.lbl_Titolo = new DevExpress.XtraEditors.LabelControl();
            this.uAnagraficaBase = new CALRIRIA.UI.ANAGRAFICA.UC.ucBoxAnagraficaBase();
            this.separatorControl1 = new DevExpress.XtraEditors.SeparatorControl();
            this.cmdModificaRiga = new DevExpress.XtraEditors.SimpleButton();
            this.cmdRemoveRowGrid = new DevExpress.XtraEditors.SimpleButton();
            this.cmdResetGrid = new DevExpress.XtraEditors.SimpleButton();
            this.cmdCercaxAdozioni = new DevExpress.XtraEditors.SimpleButton();
            this.NavigationMain = new DevExpress.XtraBars.Navigation.NavigationFrame();
            this.Page_RigheLibri = new DevExpress.XtraBars.Navigation.NavigationPage();
            this.cmdRicercaXISBN = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.uGrigliaPrenotazioni = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.Page_RicercaXAdozioni = new DevExpress.XtraBars.Navigation.NavigationPage();
            this.label_Titolo_Adozione = new DevExpress.XtraEditors.LabelControl();
            this.uGrigliAdozioni = new CALRIRIA.GRIGLIA.uc.ucGriglia();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.SLE_CLASSI = new DevExpress.XtraEditors.SearchLookUpEdit();
            this.searchLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.CmdAnnulla_x_Adozioni = new DevExpress.XtraEditors.SimpleButton();
            this.cmdAvanti_Conferma_X_Adozioni = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.separatorControl2 = new DevExpress.XtraEditors.SeparatorControl();
            this.Page_RicercaPerLibro = new DevExpress.XtraBars.Navigation.NavigationPage();
            this.panel_Isbn = new DevExpress.XtraEditors.PanelControl();
            this.LABEL_PREZZO_ISBN = new DevExpress.XtraEditors.LabelControl();
            this.LABEL_AUTORE_ISBN = new DevExpress.XtraEditors.LabelControl();
            this.LABEL_TITOLO_ISBN = new DevExpress.XtraEditors.LabelControl();
            this.label_isbn = new DevExpress.XtraEditors.LabelControl();
            this.CmdAnnulla_x_Libro = new DevExpress.XtraEditors.SimpleButton();
            this.cmdAvanti_Conferma_X_Libri = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.separatorControl3 = new DevExpress.XtraEditors.SeparatorControl();
            this.txtISbn = new DevExpress.XtraEditors.TextEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.uTreeView = new CALRIRIA.GRIGLIA.uc.TreeView();
            this.WaitManager = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(CALRIRIA.ORDINI.FORM.Prenotazioni.WaitFormPrenotazioni), true, true);
            this.panel_Top.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.NavigationMain)).BeginInit();
            this.NavigationMain.SuspendLayout();
            this.Page_RigheLibri.SuspendLayout();
            this.Page_RicercaXAdozioni.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.SLE_CLASSI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl2)).BeginInit();
            this.Page_RicercaPerLibro.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.panel_Isbn)).BeginInit();
            this.panel_Isbn.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtISbn.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // panel_Top
            // 
            this.panel_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panel_Top.Controls.Add(this.uToolBar);
            this.panel_Top.Controls.Add(this.lbl_Titolo);
            this.panel_Top.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel_Top.Location = new System.Drawing.Point(0, 0);
            this.panel_Top.Name = "panel_Top";
            this.panel_Top.Size = new System.Drawing.Size(1149, 67);
            this.panel_Top.TabIndex = 2;
            // 
            // uToolBar
            // 
            this.uToolBar.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.uToolBar.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.uToolBar.Appearance.Options.UseBackColor = true;
            this.uToolBar.Appearance.Options.UseFont = true;
            this.uToolBar.ButtonCloseVisible = true;
            this.uToolBar.ButtonMinimizeVisible = true;
            this.uToolBar.Dock = System.Windows.Forms.DockStyle.Right;
            this.uToolBar.Location = new System.Drawing.Point(594, 0);
            this.uToolBar.Name = "uToolBar";
            this.uToolBar.Size = new System.Drawing.Size(553, 65);
            this.uToolBar.TabIndex = 20;
            this.uToolBar.RequestCommand += new CALRIRIA.TOOLBAR.ToolBar.RequestCommandHandler(this.uToolBar_RequestCommand);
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
            this.lbl_Titolo.Location = new System.Drawing.Point(0, 0);
            this.lbl_Titolo.Name = "lbl_Titolo";
            this.lbl_Titolo.Padding = new System.Windows.Forms.Padding(5);
            this.lbl_Titolo.Size = new System.Drawing.Size(1147, 65);
            this.lbl_Titolo.TabIndex = 19;
            this.lbl_Titolo.Text = "Lista Prenotazioni";
            // 
            // uAnagraficaBase
            // 
            this.uAnagraficaBase.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.uAnagraficaBase.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.uAnagraficaBase.Appearance.Options.UseFont = true;
            this.uAnagraficaBase.AutoSize = true;
            this.uAnagraficaBase.GetNote = "";
            this.uAnagraficaBase.Location = new System.Drawing.Point(0, 72);
            this.uAnagraficaBase.Name = "uAnagraficaBase";
            this.uAnagraficaBase.Size = new System.Drawing.Size(1148, 216);
            this.uAnagraficaBase.TabIndex = 3;
            this.uAnagraficaBase.RequestCommand += new CALRIRIA.UI.ANAGRAFICA.UC.ucBoxAnagraficaBase.RequestCommandHandler(this.uAnagraficaBase_RequestCommand);
            // 
            // separatorControl1
            // 
            this.separatorControl1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.separatorControl1.LineColor = System.Drawing.Color.RoyalBlue;
            this.separatorControl1.Location = new System.Drawing.Point(154, 3);
            this.separatorControl1.Name = "separatorControl1";
            this.separatorControl1.Size = new System.Drawing.Size(990, 22);
            this.separatorControl1.TabIndex = 4;
            // 
            // cmdModificaRiga
            // 
            this.cmdModificaRiga.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdModificaRiga.Appearance.BackColor = System.Drawing.Color.WhiteSmoke;
            this.cmdModificaRiga.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdModificaRiga.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmdModificaRiga.Appearance.Font = new System.Drawing.Font("Segoe UI", 13.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdModificaRiga.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdModificaRiga.Appearance.Options.UseBackColor = true;
            this.cmdModificaRiga.Appearance.Options.UseBorderColor = true;
            this.cmdModificaRiga.Appearance.Options.UseFont = true;
            this.cmdModificaRiga.Appearance.Options.UseForeColor = true;
            this.cmdModificaRiga.Appearance.Options.UseTextOptions = true;
            this.cmdModificaRiga.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.cmdModificaRiga.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.cmdModificaRiga.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.cmdModificaRiga.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdModificaRiga.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearanceHovered.Font = new System.Drawing.Font("Verdana", 12F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdModificaRiga.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.cmdModificaRiga.AppearanceHovered.Options.UseBackColor = true;
            this.cmdModificaRiga.AppearanceHovered.Options.UseFont = true;
            this.cmdModificaRiga.AppearanceHovered.Options.UseForeColor = true;
            this.cmdModificaRiga.AppearanceHovered.Options.UseImage = true;
            this.cmdModificaRiga.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdModificaRiga.AppearancePressed.Options.UseBackColor = true;
            this.cmdModificaRiga.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdModificaRiga.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.BottomCenter;
            this.cmdModificaRiga.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter;
            this.cmdModificaRiga.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdModificaRiga.ImageOptions.SvgImage")));
            this.cmdModificaRiga.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdModificaRiga.Location = new System.Drawing.Point(1071, 350);
            this.cmdModificaRiga.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.cmdModificaRiga.Name = "cmdModificaRiga";
            this.cmdModificaRiga.Size = new System.Drawing.Size(73, 71);
            this.cmdModificaRiga.TabIndex = 145;
            this.cmdModificaRiga.TabStop = false;
            this.cmdModificaRiga.ToolTip = "Modifica riga selezionata";
            this.cmdModificaRiga.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand;
            // 
            // cmdRemoveRowGrid
            // 
            this.cmdRemoveRowGrid.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdRemoveRowGrid.Appearance.BackColor = System.Drawing.Color.WhiteSmoke;
            this.cmdRemoveRowGrid.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdRemoveRowGrid.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmdRemoveRowGrid.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdRemoveRowGrid.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdRemoveRowGrid.Appearance.Options.UseBackColor = true;
            this.cmdRemoveRowGrid.Appearance.Options.UseBorderColor = true;
            this.cmdRemoveRowGrid.Appearance.Options.UseFont = true;
            this.cmdRemoveRowGrid.Appearance.Options.UseForeColor = true;
            this.cmdRemoveRowGrid.Appearance.Options.UseTextOptions = true;
            this.cmdRemoveRowGrid.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.cmdRemoveRowGrid.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.cmdRemoveRowGrid.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdRemoveRowGrid.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearanceHovered.Font = new System.Drawing.Font("Verdana", 12F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdRemoveRowGrid.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.cmdRemoveRowGrid.AppearanceHovered.Options.UseBackColor = true;
            this.cmdRemoveRowGrid.AppearanceHovered.Options.UseFont = true;
            this.cmdRemoveRowGrid.AppearanceHovered.Options.UseForeColor = true;
            this.cmdRemoveRowGrid.AppearanceHovered.Options.UseImage = true;
            this.cmdRemoveRowGrid.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRemoveRowGrid.AppearancePressed.Options.UseBackColor = true;
            this.cmdRemoveRowGrid.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdRemoveRowGrid.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.BottomCenter;
            this.cmdRemoveRowGrid.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter;
            this.cmdRemoveRowGrid.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdRemoveRowGrid.ImageOptions.SvgImage")));
            this.cmdRemoveRowGrid.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdRemoveRowGrid.Location = new System.Drawing.Point(1070, 200);
            this.cmdRemoveRowGrid.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.cmdRemoveRowGrid.Name = "cmdRemoveRowGrid";
            this.cmdRemoveRowGrid.Size = new System.Drawing.Size(74, 71);
            this.cmdRemoveRowGrid.TabIndex = 144;
            this.cmdRemoveRowGrid.TabStop = false;
            this.cmdRemoveRowGrid.ToolTip = "Cancella Riga Selezionata";
            this.cmdRemoveRowGrid.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand;
            this.cmdRemoveRowGrid.Click += new System.EventHandler(this.cmdRemoveRowGrid_Click);
            // 
            // cmdResetGrid
            // 
            this.cmdResetGrid.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdResetGrid.Appearance.BackColor = System.Drawing.Color.WhiteSmoke;
            this.cmdResetGrid.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdResetGrid.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmdResetGrid.Appearance.Font = new System.Drawing.Font("Segoe UI", 13.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdResetGrid.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdResetGrid.Appearance.Options.UseBackColor = true;
            this.cmdResetGrid.Appearance.Options.UseBorderColor = true;
            this.cmdResetGrid.Appearance.Options.UseFont = true;
            this.cmdResetGrid.Appearance.Options.UseForeColor = true;
            this.cmdResetGrid.Appearance.Options.UseTextOptions = true;
            this.cmdResetGrid.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.cmdResetGrid.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.cmdResetGrid.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.cmdResetGrid.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdResetGrid.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearanceHovered.Font = new System.Drawing.Font("Verdana", 12F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdResetGrid.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.cmdResetGrid.AppearanceHovered.Options.UseBackColor = true;
            this.cmdResetGrid.AppearanceHovered.Options.UseFont = true;
            this.cmdResetGrid.AppearanceHovered.Options.UseForeColor = true;
            this.cmdResetGrid.AppearanceHovered.Options.UseImage = true;
            this.cmdResetGrid.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdResetGrid.AppearancePressed.Options.UseBackColor = true;
            this.cmdResetGrid.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdResetGrid.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.BottomCenter;
            this.cmdResetGrid.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter;
            this.cmdResetGrid.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdResetGrid.ImageOptions.SvgImage")));
            this.cmdResetGrid.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdResetGrid.Location = new System.Drawing.Point(1070, 275);
            this.cmdResetGrid.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.cmdResetGrid.Name = "cmdResetGrid";
            this.cmdResetGrid.Size = new System.Drawing.Size(74, 71);
            this.cmdResetGrid.TabIndex = 143;
            this.cmdResetGrid.TabStop = false;
            this.cmdResetGrid.ToolTip = "Svuonta Tutta la Griglia";
            this.cmdResetGrid.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand;
            // 
            // cmdCercaxAdozioni
            // 
            this.cmdCercaxAdozioni.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdCercaxAdozioni.Appearance.BackColor = System.Drawing.Color.WhiteSmoke;
            this.cmdCercaxAdozioni.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdCercaxAdozioni.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmdCercaxAdozioni.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdCercaxAdozioni.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdCercaxAdozioni.Appearance.Options.UseBackColor = true;
            this.cmdCercaxAdozioni.Appearance.Options.UseBorderColor = true;
            this.cmdCercaxAdozioni.Appearance.Options.UseFont = true;
            this.cmdCercaxAdozioni.Appearance.Options.UseForeColor = true;
            this.cmdCercaxAdozioni.Appearance.Options.UseTextOptions = true;
            this.cmdCercaxAdozioni.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.cmdCercaxAdozioni.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.cmdCercaxAdozioni.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdCercaxAdozioni.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 7.8F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdCercaxAdozioni.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.cmdCercaxAdozioni.AppearanceHovered.Options.UseBackColor = true;
            this.cmdCercaxAdozioni.AppearanceHovered.Options.UseFont = true;
            this.cmdCercaxAdozioni.AppearanceHovered.Options.UseForeColor = true;
            this.cmdCercaxAdozioni.AppearanceHovered.Options.UseImage = true;
            this.cmdCercaxAdozioni.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdCercaxAdozioni.AppearancePressed.Options.UseBackColor = true;
            this.cmdCercaxAdozioni.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdCercaxAdozioni.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter;
            this.cmdCercaxAdozioni.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter;
            this.cmdCercaxAdozioni.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdCercaxAdozioni.ImageOptions.SvgImage")));
            this.cmdCercaxAdozioni.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdCercaxAdozioni.Location = new System.Drawing.Point(1070, 26);
            this.cmdCercaxAdozioni.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.cmdCercaxAdozioni.Name = "cmdCercaxAdozioni";
            this.cmdCercaxAdozioni.Size = new System.Drawing.Size(74, 71);
            this.cmdCercaxAdozioni.TabIndex = 146;
            this.cmdCercaxAdozioni.TabStop = false;
            this.cmdCercaxAdozioni.Text = "x Adozioni";
            this.cmdCercaxAdozioni.ToolTip = "Effettua Ricerca Per Adozioni";
            this.cmdCercaxAdozioni.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand;
            this.cmdCercaxAdozioni.Click += new System.EventHandler(this.cmdCercaxAdozioni_Click);
            // 
            // NavigationMain
            // 
            this.NavigationMain.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.NavigationMain.Controls.Add(this.Page_RigheLibri);
            this.NavigationMain.Controls.Add(this.Page_RicercaXAdozioni);
            this.NavigationMain.Controls.Add(this.Page_RicercaPerLibro);
            this.NavigationMain.Location = new System.Drawing.Point(1, 294);
            this.NavigationMain.Name = "NavigationMain";
            this.NavigationMain.Pages.AddRange(new DevExpress.XtraBars.Navigation.NavigationPageBase[] {
            this.Page_RigheLibri,
            this.Page_RicercaXAdozioni,
            this.Page_RicercaPerLibro});
            this.NavigationMain.SelectedPage = this.Page_RigheLibri;
            this.NavigationMain.Size = new System.Drawing.Size(1147, 423);
            this.NavigationMain.TabIndex = 147;
            this.NavigationMain.Text = "navigationFrame1";
            // 
            // Page_RigheLibri
            // 
            this.Page_RigheLibri.Controls.Add(this.cmdRicercaXISBN);
            this.Page_RigheLibri.Controls.Add(this.labelControl1);
            this.Page_RigheLibri.Controls.Add(this.cmdCercaxAdozioni);
            this.Page_RigheLibri.Controls.Add(this.cmdModificaRiga);
            this.Page_RigheLibri.Controls.Add(this.separatorControl1);
            this.Page_RigheLibri.Controls.Add(this.cmdRemoveRowGrid);
            this.Page_RigheLibri.Controls.Add(this.cmdResetGrid);
            this.Page_RigheLibri.Controls.Add(this.uGrigliaPrenotazioni);
            this.Page_RigheLibri.Name = "Page_RigheLibri";
            this.Page_RigheLibri.Size = new System.Drawing.Size(1147, 423);
            // 
            // cmdRicercaXISBN
            // 
            this.cmdRicercaXISBN.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdRicercaXISBN.Appearance.BackColor = System.Drawing.Color.WhiteSmoke;
            this.cmdRicercaXISBN.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdRicercaXISBN.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmdRicercaXISBN.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmdRicercaXISBN.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdRicercaXISBN.Appearance.Options.UseBackColor = true;
            this.cmdRicercaXISBN.Appearance.Options.UseBorderColor = true;
            this.cmdRicercaXISBN.Appearance.Options.UseFont = true;
            this.cmdRicercaXISBN.Appearance.Options.UseForeColor = true;
            this.cmdRicercaXISBN.Appearance.Options.UseTextOptions = true;
            this.cmdRicercaXISBN.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.cmdRicercaXISBN.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.cmdRicercaXISBN.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdRicercaXISBN.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 7.8F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdRicercaXISBN.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.cmdRicercaXISBN.AppearanceHovered.Options.UseBackColor = true;
            this.cmdRicercaXISBN.AppearanceHovered.Options.UseFont = true;
            this.cmdRicercaXISBN.AppearanceHovered.Options.UseForeColor = true;
            this.cmdRicercaXISBN.AppearanceHovered.Options.UseImage = true;
            this.cmdRicercaXISBN.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.cmdRicercaXISBN.AppearancePressed.Options.UseBackColor = true;
            this.cmdRicercaXISBN.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmdRicercaXISBN.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter;
            this.cmdRicercaXISBN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter;
            this.cmdRicercaXISBN.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdRicercaXISBN.ImageOptions.SvgImage")));
            this.cmdRicercaXISBN.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmdRicercaXISBN.Location = new System.Drawing.Point(1070, 101);
            this.cmdRicercaXISBN.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.cmdRicercaXISBN.Name = "cmdRicercaXISBN";
            this.cmdRicercaXISBN.Size = new System.Drawing.Size(74, 71);
            this.cmdRicercaXISBN.TabIndex = 149;
            this.cmdRicercaXISBN.TabStop = false;
            this.cmdRicercaXISBN.Text = "x Isbn";
            this.cmdRicercaXISBN.ToolTip = "Effettua Ricerca Per Adozioni";
            this.cmdRicercaXISBN.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand;
            this.cmdRicercaXISBN.Click += new System.EventHandler(this.cmdRicercaXISBN_Click);
            // 
            // labelControl1
            // 
            this.labelControl1.AllowHtmlString = true;
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl1.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.labelControl1.Appearance.Options.UseFont = true;
            this.labelControl1.Appearance.Options.UseForeColor = true;
            this.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.labelControl1.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.labelControl1.Location = new System.Drawing.Point(3, 3);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Padding = new System.Windows.Forms.Padding(5);
            this.labelControl1.Size = new System.Drawing.Size(151, 23);
            this.labelControl1.TabIndex = 148;
            this.labelControl1.Text = "Elenco Prenotazioni";
            // 
            // uGrigliaPrenotazioni
            // 
            this.uGrigliaPrenotazioni.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.uGrigliaPrenotazioni.GetObjList = null;
            this.uGrigliaPrenotazioni.GetStatoRigaInModifica = false;
            this.uGrigliaPrenotazioni.Location = new System.Drawing.Point(3, 26);
            this.uGrigliaPrenotazioni.Name = "uGrigliaPrenotazioni";
            this.uGrigliaPrenotazioni.SetGrigliaEditabile = false;
            this.uGrigliaPrenotazioni.SetisInizializzataGriglia = false;
            this.uGrigliaPrenotazioni.SetRigheCancellate = 0;
            this.uGrigliaPrenotazioni.SetRigheModificate = 0;
            this.uGrigliaPrenotazioni.SetStringaFiltriAttiviGrid = "";
            this.uGrigliaPrenotazioni.SetTipoSelezione = false;
            this.uGrigliaPrenotazioni.SetVisibilitaNavigator = false;
            this.uGrigliaPrenotazioni.Size = new System.Drawing.Size(1061, 394);
            this.uGrigliaPrenotazioni.TabIndex = 5;
            // 
            // Page_RicercaXAdozioni
            // 
            this.Page_RicercaXAdozioni.Controls.Add(this.uTreeView);
            this.Page_RicercaXAdozioni.Controls.Add(this.label_Titolo_Adozione);
            this.Page_RicercaXAdozioni.Controls.Add(this.uGrigliAdozioni);
            this.Page_RicercaXAdozioni.Controls.Add(this.labelControl4);
            this.Page_RicercaXAdozioni.Controls.Add(this.SLE_CLASSI);
            this.Page_RicercaXAdozioni.Controls.Add(this.CmdAnnulla_x_Adozioni);
            this.Page_RicercaXAdozioni.Controls.Add(this.cmdAvanti_Conferma_X_Adozioni);
            this.Page_RicercaXAdozioni.Controls.Add(this.labelControl2);
            this.Page_RicercaXAdozioni.Controls.Add(this.separatorControl2);
            this.Page_RicercaXAdozioni.Name = "Page_RicercaXAdozioni";
            this.Page_RicercaXAdozioni.Size = new System.Drawing.Size(1147, 423);
            // 
            // label_Titolo_Adozione
            // 
            this.label_Titolo_Adozione.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold);
            this.label_Titolo_Adozione.Appearance.Options.UseFont = true;
            this.label_Titolo_Adozione.Location = new System.Drawing.Point(636, 124);
            this.label_Titolo_Adozione.Name = "label_Titolo_Adozione";
            this.label_Titolo_Adozione.Size = new System.Drawing.Size(235, 20);
            this.label_Titolo_Adozione.TabIndex = 166;
            this.label_Titolo_Adozione.Text = "ADOZIONI CLASSE SELEZIONATA";
            // 
            // uGrigliAdozioni
            // 
            this.uGrigliAdozioni.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.uGrigliAdozioni.GetObjList = null;
            this.uGrigliAdozioni.GetStatoRigaInModifica = false;
            this.uGrigliAdozioni.Location = new System.Drawing.Point(636, 150);
            this.uGrigliAdozioni.Name = "uGrigliAdozioni";
            this.uGrigliAdozioni.SetGrigliaEditabile = false;
            this.uGrigliAdozioni.SetisInizializzataGriglia = false;
            this.uGrigliAdozioni.SetRigheCancellate = 0;
            this.uGrigliAdozioni.SetRigheModificate = 0;
            this.uGrigliAdozioni.SetStringaFiltriAttiviGrid = "";
            this.uGrigliAdozioni.SetTipoSelezione = false;
            this.uGrigliAdozioni.SetVisibilitaNavigator = false;
            this.uGrigliAdozioni.Size = new System.Drawing.Size(500, 270);
            this.uGrigliAdozioni.TabIndex = 165;
            // 
            // labelControl4
            // 
            this.labelControl4.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold);
            this.labelControl4.Appearance.Options.UseFont = true;
            this.labelControl4.Location = new System.Drawing.Point(636, 54);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(107, 20);
            this.labelControl4.TabIndex = 164;
            this.labelControl4.Text = "MAPPA CLASSI";
            // 
            // SLE_CLASSI
            // 
            this.SLE_CLASSI.Location = new System.Drawing.Point(636, 80);
            this.SLE_CLASSI.Name = "SLE_CLASSI";
            this.SLE_CLASSI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.SLE_CLASSI.Properties.Appearance.Options.UseFont = true;
            this.SLE_CLASSI.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.SLE_CLASSI.Properties.PopupView = this.searchLookUpEdit1View;
            this.SLE_CLASSI.Size = new System.Drawing.Size(500, 30);
            this.SLE_CLASSI.TabIndex = 163;
            this.SLE_CLASSI.EditValueChanged += new System.EventHandler(this.SLE_CLASSI_EditValueChanged);
            this.SLE_CLASSI.CustomDisplayText += new DevExpress.XtraEditors.Controls.CustomDisplayTextEventHandler(this.SLE_CLASSI_CustomDisplayText);
            // 
            // searchLookUpEdit1View
            // 
            this.searchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.searchLookUpEdit1View.Name = "searchLookUpEdit1View";
            this.searchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.searchLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // CmdAnnulla_x_Adozioni
            // 
            this.CmdAnnulla_x_Adozioni.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CmdAnnulla_x_Adozioni.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question;
            this.CmdAnnulla_x_Adozioni.Appearance.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Adozioni.Appearance.BorderColor = System.Drawing.Color.Navy;
            this.CmdAnnulla_x_Adozioni.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold);
            this.CmdAnnulla_x_Adozioni.Appearance.ForeColor = System.Drawing.Color.White;
            this.CmdAnnulla_x_Adozioni.Appearance.Options.UseBackColor = true;
            this.CmdAnnulla_x_Adozioni.Appearance.Options.UseBorderColor = true;
            this.CmdAnnulla_x_Adozioni.Appearance.Options.UseFont = true;
            this.CmdAnnulla_x_Adozioni.Appearance.Options.UseForeColor = true;
            this.CmdAnnulla_x_Adozioni.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Adozioni.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Adozioni.AppearanceDisabled.Options.UseBackColor = true;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.BackColor = System.Drawing.Color.LightSkyBlue;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.BackColor2 = System.Drawing.Color.LightSkyBlue;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.Options.UseBackColor = true;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.Options.UseFont = true;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.Options.UseForeColor = true;
            this.CmdAnnulla_x_Adozioni.AppearanceHovered.Options.UseImage = true;
            this.CmdAnnulla_x_Adozioni.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Adozioni.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Adozioni.AppearancePressed.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.CmdAnnulla_x_Adozioni.AppearancePressed.Options.UseBackColor = true;
            this.CmdAnnulla_x_Adozioni.AppearancePressed.Options.UseFont = true;
            this.CmdAnnulla_x_Adozioni.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.CmdAnnulla_x_Adozioni.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("CmdAnnulla_x_Adozioni.ImageOptions.SvgImage")));
            this.CmdAnnulla_x_Adozioni.ImageOptions.SvgImageColorizationMode = DevExpress.Utils.SvgImageColorizationMode.Full;
            this.CmdAnnulla_x_Adozioni.Location = new System.Drawing.Point(821, 4);
            this.CmdAnnulla_x_Adozioni.Margin = new System.Windows.Forms.Padding(4);
            this.CmdAnnulla_x_Adozioni.Name = "CmdAnnulla_x_Adozioni";
            this.CmdAnnulla_x_Adozioni.Size = new System.Drawing.Size(154, 39);
            this.CmdAnnulla_x_Adozioni.TabIndex = 154;
            this.CmdAnnulla_x_Adozioni.Text = "ANNULLA";
            this.CmdAnnulla_x_Adozioni.Click += new System.EventHandler(this.CmdAnnulla_x_Adozioni_Click);
            // 
            // cmdAvanti_Conferma_X_Adozioni
            // 
            this.cmdAvanti_Conferma_X_Adozioni.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.BackColor = System.Drawing.Color.Green;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold);
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Adozioni.Appearance.Options.UseForeColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceDisabled.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.ForeColor = System.Drawing.Color.White;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Options.UseForeColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearanceHovered.Options.UseImage = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Adozioni.AppearancePressed.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Adozioni.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.RightCenter;
            this.cmdAvanti_Conferma_X_Adozioni.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdAvanti_Conferma_X_Adozioni.ImageOptions.SvgImage")));
            this.cmdAvanti_Conferma_X_Adozioni.Location = new System.Drawing.Point(983, 4);
            this.cmdAvanti_Conferma_X_Adozioni.Margin = new System.Windows.Forms.Padding(4);
            this.cmdAvanti_Conferma_X_Adozioni.Name = "cmdAvanti_Conferma_X_Adozioni";
            this.cmdAvanti_Conferma_X_Adozioni.Size = new System.Drawing.Size(160, 39);
            this.cmdAvanti_Conferma_X_Adozioni.TabIndex = 153;
            this.cmdAvanti_Conferma_X_Adozioni.Text = "CONFERMA";
            this.cmdAvanti_Conferma_X_Adozioni.ToolTip = "Visualizza e Confermi Dati";
            this.cmdAvanti_Conferma_X_Adozioni.Click += new System.EventHandler(this.cmdAvanti_RigheDettaglio_Click);
            // 
            // labelControl2
            // 
            this.labelControl2.AllowHtmlString = true;
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl2.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.labelControl2.Appearance.Options.UseFont = true;
            this.labelControl2.Appearance.Options.UseForeColor = true;
            this.labelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.labelControl2.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.labelControl2.Location = new System.Drawing.Point(3, 3);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Padding = new System.Windows.Forms.Padding(5);
            this.labelControl2.Size = new System.Drawing.Size(178, 23);
            this.labelControl2.TabIndex = 152;
            this.labelControl2.Text = "Ricerca Libri x Adozioni";
            // 
            // separatorControl2
            // 
            this.separatorControl2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.separatorControl2.LineColor = System.Drawing.Color.RoyalBlue;
            this.separatorControl2.Location = new System.Drawing.Point(187, 3);
            this.separatorControl2.Name = "separatorControl2";
            this.separatorControl2.Size = new System.Drawing.Size(636, 22);
            this.separatorControl2.TabIndex = 151;
            // 
            // Page_RicercaPerLibro
            // 
            this.Page_RicercaPerLibro.Caption = "Page_RicercaPerLibro";
            this.Page_RicercaPerLibro.Controls.Add(this.panel_Isbn);
            this.Page_RicercaPerLibro.Controls.Add(this.CmdAnnulla_x_Libro);
            this.Page_RicercaPerLibro.Controls.Add(this.cmdAvanti_Conferma_X_Libri);
            this.Page_RicercaPerLibro.Controls.Add(this.labelControl6);
            this.Page_RicercaPerLibro.Controls.Add(this.separatorControl3);
            this.Page_RicercaPerLibro.Controls.Add(this.txtISbn);
            this.Page_RicercaPerLibro.Controls.Add(this.labelControl3);
            this.Page_RicercaPerLibro.Name = "Page_RicercaPerLibro";
            this.Page_RicercaPerLibro.Size = new System.Drawing.Size(1147, 423);
            // 
            // panel_Isbn
            // 
            this.panel_Isbn.Appearance.BackColor = System.Drawing.Color.White;
            this.panel_Isbn.Appearance.BackColor2 = System.Drawing.Color.White;
            this.panel_Isbn.Appearance.BorderColor = System.Drawing.Color.RoyalBlue;
            this.panel_Isbn.Appearance.Options.UseBackColor = true;
            this.panel_Isbn.Appearance.Options.UseBorderColor = true;
            this.panel_Isbn.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple;
            this.panel_Isbn.Controls.Add(this.LABEL_PREZZO_ISBN);
            this.panel_Isbn.Controls.Add(this.LABEL_AUTORE_ISBN);
            this.panel_Isbn.Controls.Add(this.LABEL_TITOLO_ISBN);
            this.panel_Isbn.Controls.Add(this.label_isbn);
            this.panel_Isbn.Location = new System.Drawing.Point(12, 82);
            this.panel_Isbn.Name = "panel_Isbn";
            this.panel_Isbn.Size = new System.Drawing.Size(1000, 332);
            this.panel_Isbn.TabIndex = 167;
            // 
            // LABEL_PREZZO_ISBN
            // 
            this.LABEL_PREZZO_ISBN.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LABEL_PREZZO_ISBN.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.LABEL_PREZZO_ISBN.Appearance.Options.UseFont = true;
            this.LABEL_PREZZO_ISBN.Appearance.Options.UseForeColor = true;
            this.LABEL_PREZZO_ISBN.Location = new System.Drawing.Point(16, 130);
            this.LABEL_PREZZO_ISBN.Name = "LABEL_PREZZO_ISBN";
            this.LABEL_PREZZO_ISBN.Size = new System.Drawing.Size(77, 23);
            this.LABEL_PREZZO_ISBN.TabIndex = 3;
            this.LABEL_PREZZO_ISBN.Text = "AUTORE :";
            // 
            // LABEL_AUTORE_ISBN
            // 
            this.LABEL_AUTORE_ISBN.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LABEL_AUTORE_ISBN.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.LABEL_AUTORE_ISBN.Appearance.Options.UseFont = true;
            this.LABEL_AUTORE_ISBN.Appearance.Options.UseForeColor = true;
            this.LABEL_AUTORE_ISBN.Location = new System.Drawing.Point(16, 90);
            this.LABEL_AUTORE_ISBN.Name = "LABEL_AUTORE_ISBN";
            this.LABEL_AUTORE_ISBN.Size = new System.Drawing.Size(77, 23);
            this.LABEL_AUTORE_ISBN.TabIndex = 2;
            this.LABEL_AUTORE_ISBN.Text = "AUTORE :";
            // 
            // LABEL_TITOLO_ISBN
            // 
            this.LABEL_TITOLO_ISBN.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LABEL_TITOLO_ISBN.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.LABEL_TITOLO_ISBN.Appearance.Options.UseFont = true;
            this.LABEL_TITOLO_ISBN.Appearance.Options.UseForeColor = true;
            this.LABEL_TITOLO_ISBN.Location = new System.Drawing.Point(16, 50);
            this.LABEL_TITOLO_ISBN.Name = "LABEL_TITOLO_ISBN";
            this.LABEL_TITOLO_ISBN.Size = new System.Drawing.Size(70, 23);
            this.LABEL_TITOLO_ISBN.TabIndex = 1;
            this.LABEL_TITOLO_ISBN.Text = "TITOLO :";
            // 
            // label_isbn
            // 
            this.label_isbn.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label_isbn.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.label_isbn.Appearance.Options.UseFont = true;
            this.label_isbn.Appearance.Options.UseForeColor = true;
            this.label_isbn.Location = new System.Drawing.Point(16, 16);
            this.label_isbn.Name = "label_isbn";
            this.label_isbn.Size = new System.Drawing.Size(96, 23);
            this.label_isbn.TabIndex = 0;
            this.label_isbn.Text = "COD. ISBN :";
            // 
            // CmdAnnulla_x_Libro
            // 
            this.CmdAnnulla_x_Libro.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CmdAnnulla_x_Libro.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question;
            this.CmdAnnulla_x_Libro.Appearance.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Libro.Appearance.BorderColor = System.Drawing.Color.Navy;
            this.CmdAnnulla_x_Libro.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold);
            this.CmdAnnulla_x_Libro.Appearance.ForeColor = System.Drawing.Color.White;
            this.CmdAnnulla_x_Libro.Appearance.Options.UseBackColor = true;
            this.CmdAnnulla_x_Libro.Appearance.Options.UseBorderColor = true;
            this.CmdAnnulla_x_Libro.Appearance.Options.UseFont = true;
            this.CmdAnnulla_x_Libro.Appearance.Options.UseForeColor = true;
            this.CmdAnnulla_x_Libro.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Libro.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Libro.AppearanceDisabled.Options.UseBackColor = true;
            this.CmdAnnulla_x_Libro.AppearanceHovered.BackColor = System.Drawing.Color.LightSkyBlue;
            this.CmdAnnulla_x_Libro.AppearanceHovered.BackColor2 = System.Drawing.Color.LightSkyBlue;
            this.CmdAnnulla_x_Libro.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.CmdAnnulla_x_Libro.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.CmdAnnulla_x_Libro.AppearanceHovered.Options.UseBackColor = true;
            this.CmdAnnulla_x_Libro.AppearanceHovered.Options.UseFont = true;
            this.CmdAnnulla_x_Libro.AppearanceHovered.Options.UseForeColor = true;
            this.CmdAnnulla_x_Libro.AppearanceHovered.Options.UseImage = true;
            this.CmdAnnulla_x_Libro.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Libro.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CmdAnnulla_x_Libro.AppearancePressed.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.CmdAnnulla_x_Libro.AppearancePressed.Options.UseBackColor = true;
            this.CmdAnnulla_x_Libro.AppearancePressed.Options.UseFont = true;
            this.CmdAnnulla_x_Libro.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter;
            this.CmdAnnulla_x_Libro.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("CmdAnnulla_x_Libro.ImageOptions.SvgImage")));
            this.CmdAnnulla_x_Libro.ImageOptions.SvgImageColorizationMode = DevExpress.Utils.SvgImageColorizationMode.Full;
            this.CmdAnnulla_x_Libro.Location = new System.Drawing.Point(1019, 4);
            this.CmdAnnulla_x_Libro.Margin = new System.Windows.Forms.Padding(4);
            this.CmdAnnulla_x_Libro.Name = "CmdAnnulla_x_Libro";
            this.CmdAnnulla_x_Libro.Size = new System.Drawing.Size(124, 70);
            this.CmdAnnulla_x_Libro.TabIndex = 166;
            this.CmdAnnulla_x_Libro.Text = "ANNULLA";
            this.CmdAnnulla_x_Libro.Click += new System.EventHandler(this.CmdAnnulla_x_Libro_Click);
            // 
            // cmdAvanti_Conferma_X_Libri
            // 
            this.cmdAvanti_Conferma_X_Libri.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmdAvanti_Conferma_X_Libri.Appearance.BackColor = System.Drawing.Color.Green;
            this.cmdAvanti_Conferma_X_Libri.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.cmdAvanti_Conferma_X_Libri.Appearance.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.Appearance.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Bold);
            this.cmdAvanti_Conferma_X_Libri.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmdAvanti_Conferma_X_Libri.Appearance.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Libri.Appearance.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Libri.Appearance.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Libri.Appearance.Options.UseForeColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceDisabled.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.ForeColor = System.Drawing.Color.White;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Options.UseForeColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearanceHovered.Options.UseImage = true;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.BackColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.BackColor2 = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.BorderColor = System.Drawing.Color.DarkGreen;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.Font = new System.Drawing.Font("Segoe UI", 10.2F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic));
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.Options.UseBackColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.Options.UseBorderColor = true;
            this.cmdAvanti_Conferma_X_Libri.AppearancePressed.Options.UseFont = true;
            this.cmdAvanti_Conferma_X_Libri.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter;
            this.cmdAvanti_Conferma_X_Libri.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdAvanti_Conferma_X_Libri.ImageOptions.SvgImage")));
            this.cmdAvanti_Conferma_X_Libri.Location = new System.Drawing.Point(1019, 82);
            this.cmdAvanti_Conferma_X_Libri.Margin = new System.Windows.Forms.Padding(4);
            this.cmdAvanti_Conferma_X_Libri.Name = "cmdAvanti_Conferma_X_Libri";
            this.cmdAvanti_Conferma_X_Libri.Size = new System.Drawing.Size(124, 70);
            this.cmdAvanti_Conferma_X_Libri.TabIndex = 165;
            this.cmdAvanti_Conferma_X_Libri.Text = "CONFERMA";
            this.cmdAvanti_Conferma_X_Libri.ToolTip = "Visualizza e Confermi Dati";
            this.cmdAvanti_Conferma_X_Libri.Click += new System.EventHandler(this.cmdAvanti_Conferma_X_Libri_Click);
            // 
            // labelControl6
            // 
            this.labelControl6.AllowHtmlString = true;
            this.labelControl6.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl6.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.labelControl6.Appearance.Options.UseFont = true;
            this.labelControl6.Appearance.Options.UseForeColor = true;
            this.labelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl6.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.labelControl6.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.labelControl6.Location = new System.Drawing.Point(3, 3);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Padding = new System.Windows.Forms.Padding(5);
            this.labelControl6.Size = new System.Drawing.Size(178, 23);
            this.labelControl6.TabIndex = 164;
            this.labelControl6.Text = "Ricerca x ISBN";
            // 
            // separatorControl3
            // 
            this.separatorControl3.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.separatorControl3.LineColor = System.Drawing.Color.RoyalBlue;
            this.separatorControl3.Location = new System.Drawing.Point(187, 3);
            this.separatorControl3.Name = "separatorControl3";
            this.separatorControl3.Size = new System.Drawing.Size(825, 22);
            this.separatorControl3.TabIndex = 163;
            // 
            // txtISbn
            // 
            this.txtISbn.Location = new System.Drawing.Point(119, 31);
            this.txtISbn.Name = "txtISbn";
            this.txtISbn.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtISbn.Properties.Appearance.Options.UseFont = true;
            this.txtISbn.Properties.MaxLength = 13;
            this.txtISbn.Size = new System.Drawing.Size(281, 28);
            this.txtISbn.TabIndex = 159;
            this.txtISbn.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtISbn_KeyDown);
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl3.Appearance.Options.UseFont = true;
            this.labelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl3.Location = new System.Drawing.Point(11, 32);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(102, 27);
            this.labelControl3.TabIndex = 158;
            this.labelControl3.Text = "Codice ISBN";
            // 
            // uTreeView
            // 
            this.uTreeView.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.uTreeView.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F);
            this.uTreeView.Appearance.Options.UseFont = true;
            this.uTreeView.Location = new System.Drawing.Point(11, 54);
            this.uTreeView.Name = "uTreeView";
            this.uTreeView.SetGrigliaEditabile = false;
            this.uTreeView.SetisInizializzataGriglia = false;
            this.uTreeView.SetRigheCancellate = 0;
            this.uTreeView.SetRigheModificate = 0;
            this.uTreeView.SetTipoSelezione = false;
            this.uTreeView.Size = new System.Drawing.Size(613, 364);
            this.uTreeView.TabIndex = 167;
            this.uTreeView.RequestCommand += new CALRIRIA.GRIGLIA.uc.TreeView.RequestCommandHandler(this.uTreeView_RequestCommand);
            // 
            // WaitManager
            // 
            this.WaitManager.ClosingDelay = 500;
            // 
            // FRM_ADD_PRENOTAZIONE
            // 
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1149, 720);
            this.ControlBox = false;
            this.Controls.Add(this.NavigationMain);
            this.Controls.Add(this.uAnagraficaBase);
            this.Controls.Add(this.panel_Top);
            this.IconOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("FRM_ADD_PRENOTAZIONE.IconOptions.SvgImage")));
            this.Name = "FRM_ADD_PRENOTAZIONE";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FRM_ADD_PRENOTAZIONE";
            this.Load += new System.EventHandler(this.FRM_ADD_PRENOTAZIONE_Load);
            this.Shown += new System.EventHandler(this.FRM_ADD_PRENOTAZIONE_Shown);
            this.panel_Top.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.NavigationMain)).EndInit();
            this.NavigationMain.ResumeLayout(false);
            this.Page_RigheLibri.ResumeLayout(false);
            this.Page_RicercaXAdozioni.ResumeLayout(false);
            this.Page_RicercaXAdozioni.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.SLE_CLASSI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl2)).EndInit();
            this.Page_RicercaPerLibro.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.panel_Isbn)).EndInit();
            this.panel_Isbn.ResumeLayout(false);
            this.panel_Isbn.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.separatorControl3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtISbn.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Panel panel_Top;
        private CALRIRIA.TOOLBAR.ToolBar uToolBar;
        private DevExpress.XtraEditors.LabelControl lbl_Titolo;
        private CALRIRIA.UI.ANAGRAFICA.UC.ucBoxAnagraficaBase uAnagraficaBase;
        private DevExpress.XtraEditors.SeparatorControl separatorControl1;
        private CALRIRIA.GRIGLIA.uc.ucGriglia uGrigliaPrenotazioni;
        private DevExpress.XtraEditors.SimpleButton cmdModificaRiga;
        private DevExpress.XtraEditors.SimpleButton cmdRemoveRowGrid;
        private DevExpress.XtraEditors.SimpleButton cmdResetGrid;
        private DevExpress.XtraEditors.SimpleButton cmdCercaxAdozioni;
        private DevExpress.XtraBars.Navigation.NavigationFrame NavigationMain;
        private DevExpress.XtraBars.Navigation.NavigationPage Page_RigheLibri;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraBars.Navigation.NavigationPage Page_RicercaXAdozioni;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.SeparatorControl separatorControl2;
        private DevExpress.XtraBars.Navigation.NavigationPage Page_RicercaPerLibro;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.SeparatorControl separatorControl3;
        private DevExpress.XtraEditors.TextEdit txtISbn;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.SimpleButton cmdRicercaXISBN;
        private DevExpress.XtraEditors.SimpleButton CmdAnnulla_x_Adozioni;
        private DevExpress.XtraEditors.SimpleButton cmdAvanti_Conferma_X_Adozioni;
        private DevExpress.XtraEditors.SimpleButton CmdAnnulla_x_Libro;
        private DevExpress.XtraEditors.SimpleButton cmdAvanti_Conferma_X_Libri;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.SearchLookUpEdit SLE_CLASSI;
        private DevExpress.XtraGrid.Views.Grid.GridView searchLookUpEdit1View;
        private DevExpress.XtraEditors.LabelControl label_Titolo_Adozione;
        private CALRIRIA.GRIGLIA.uc.ucGriglia uGrigliAdozioni;
        private DevExpress.XtraEditors.PanelControl panel_Isbn;
        private DevExpress.XtraEditors.LabelControl LABEL_AUTORE_ISBN;
        private DevExpress.XtraEditors.LabelControl LABEL_TITOLO_ISBN;
        private DevExpress.XtraEditors.LabelControl label_isbn;
        private DevExpress.XtraEditors.LabelControl LABEL_PREZZO_ISBN;
        private CALRIRIA.GRIGLIA.uc.TreeView uTreeView;
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitManager;
    }
}
