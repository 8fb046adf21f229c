namespace CALRIRIA.ORDINI.FORM
{
    partial class FRM_ADD_ORDINI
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

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FRM_ADD_ORDINI));
            this.panel_Top = new System.Windows.Forms.Panel();
            this.uToolBar = new CALRIRIA.TOOLBAR.ToolBar();
            this.lbl_Titolo = new DevExpress.XtraEditors.LabelControl();
            this.WaitManager = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(CALRIRIA.ORDINI.FORM.Prenotazioni.WaitFormPrenotazioni), true, true);
            this.navigationFrame1 = new DevExpress.XtraBars.Navigation.NavigationFrame();
            this.Page_CheckScelte = new DevExpress.XtraBars.Navigation.NavigationPage();
            this.Page_Salvataggio = new DevExpress.XtraBars.Navigation.NavigationPage();
            this.CMD_AVANTI_PG1 = new DevExpress.XtraEditors.SimpleButton();
            this.CMD_INDIETRO_PG2 = new DevExpress.XtraEditors.SimpleButton();
            this.CK_NON_ARRIVATI = new DevExpress.XtraEditors.CheckEdit();
            this.CK_PRENOTATI = new DevExpress.XtraEditors.CheckEdit();
            this.panel_Top.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.navigationFrame1)).BeginInit();
            this.navigationFrame1.SuspendLayout();
            this.Page_CheckScelte.SuspendLayout();
            this.Page_Salvataggio.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.CK_NON_ARRIVATI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_PRENOTATI.Properties)).BeginInit();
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
            this.panel_Top.Size = new System.Drawing.Size(880, 67);
            this.panel_Top.TabIndex = 3;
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
            this.uToolBar.Location = new System.Drawing.Point(325, 0);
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
            this.lbl_Titolo.Size = new System.Drawing.Size(878, 65);
            this.lbl_Titolo.TabIndex = 19;
            this.lbl_Titolo.Text = "Wizard Ordini";
            // 
            // WaitManager
            // 
            this.WaitManager.ClosingDelay = 500;
            // 
            // navigationFrame1
            // 
            this.navigationFrame1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.navigationFrame1.Controls.Add(this.Page_CheckScelte);
            this.navigationFrame1.Controls.Add(this.Page_Salvataggio);
            this.navigationFrame1.Location = new System.Drawing.Point(1, 73);
            this.navigationFrame1.Name = "navigationFrame1";
            this.navigationFrame1.Pages.AddRange(new DevExpress.XtraBars.Navigation.NavigationPageBase[] {
            this.Page_CheckScelte,
            this.Page_Salvataggio});
            this.navigationFrame1.SelectedPage = this.Page_CheckScelte;
            this.navigationFrame1.Size = new System.Drawing.Size(878, 635);
            this.navigationFrame1.TabIndex = 4;
            this.navigationFrame1.Text = "navigationFrame1";
            // 
            // Page_CheckScelte
            // 
            this.Page_CheckScelte.Controls.Add(this.CK_NON_ARRIVATI);
            this.Page_CheckScelte.Controls.Add(this.CK_PRENOTATI);
            this.Page_CheckScelte.Controls.Add(this.CMD_AVANTI_PG1);
            this.Page_CheckScelte.Name = "Page_CheckScelte";
            this.Page_CheckScelte.Size = new System.Drawing.Size(878, 635);
            // 
            // Page_Salvataggio
            // 
            this.Page_Salvataggio.Controls.Add(this.CMD_INDIETRO_PG2);
            this.Page_Salvataggio.Name = "Page_Salvataggio";
            this.Page_Salvataggio.Size = new System.Drawing.Size(878, 635);
            // 
            // CMD_AVANTI_PG1
            // 
            this.CMD_AVANTI_PG1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.CMD_AVANTI_PG1.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question;
            this.CMD_AVANTI_PG1.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.CMD_AVANTI_PG1.Appearance.BorderColor = System.Drawing.Color.Green;
            this.CMD_AVANTI_PG1.Appearance.Font = new System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CMD_AVANTI_PG1.Appearance.ForeColor = System.Drawing.Color.White;
            this.CMD_AVANTI_PG1.Appearance.Options.UseBackColor = true;
            this.CMD_AVANTI_PG1.Appearance.Options.UseBorderColor = true;
            this.CMD_AVANTI_PG1.Appearance.Options.UseFont = true;
            this.CMD_AVANTI_PG1.Appearance.Options.UseForeColor = true;
            this.CMD_AVANTI_PG1.Appearance.Options.UseTextOptions = true;
            this.CMD_AVANTI_PG1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.CMD_AVANTI_PG1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.CMD_AVANTI_PG1.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearanceDisabled.Options.UseBackColor = true;
            this.CMD_AVANTI_PG1.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 7.8F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))));
            this.CMD_AVANTI_PG1.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.CMD_AVANTI_PG1.AppearanceHovered.Options.UseBackColor = true;
            this.CMD_AVANTI_PG1.AppearanceHovered.Options.UseFont = true;
            this.CMD_AVANTI_PG1.AppearanceHovered.Options.UseForeColor = true;
            this.CMD_AVANTI_PG1.AppearanceHovered.Options.UseImage = true;
            this.CMD_AVANTI_PG1.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_AVANTI_PG1.AppearancePressed.Options.UseBackColor = true;
            this.CMD_AVANTI_PG1.Cursor = System.Windows.Forms.Cursors.Hand;
            this.CMD_AVANTI_PG1.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.True;
            this.CMD_AVANTI_PG1.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.RightCenter;
            this.CMD_AVANTI_PG1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.CMD_AVANTI_PG1.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmdRicercaXISBN.ImageOptions.SvgImage")));
            this.CMD_AVANTI_PG1.ImageOptions.SvgImageSize = new System.Drawing.Size(32, 32);
            this.CMD_AVANTI_PG1.Location = new System.Drawing.Point(650, 562);
            this.CMD_AVANTI_PG1.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.CMD_AVANTI_PG1.Name = "CMD_AVANTI_PG1";
            this.CMD_AVANTI_PG1.Size = new System.Drawing.Size(225, 71);
            this.CMD_AVANTI_PG1.TabIndex = 150;
            this.CMD_AVANTI_PG1.TabStop = false;
            this.CMD_AVANTI_PG1.Text = "AVANTI";
            this.CMD_AVANTI_PG1.ToolTip = "Clicca per Validare le opzioni effettuate";
            this.CMD_AVANTI_PG1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information;
            this.CMD_AVANTI_PG1.ToolTipTitle = "AVANTI";
            this.CMD_AVANTI_PG1.Click += new System.EventHandler(this.CMD_AVANTI_PG1_Click);
            // 
            // CMD_INDIETRO_PG2
            // 
            this.CMD_INDIETRO_PG2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.CMD_INDIETRO_PG2.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question;
            this.CMD_INDIETRO_PG2.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.CMD_INDIETRO_PG2.Appearance.BorderColor = System.Drawing.Color.Green;
            this.CMD_INDIETRO_PG2.Appearance.Font = new System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CMD_INDIETRO_PG2.Appearance.ForeColor = System.Drawing.Color.White;
            this.CMD_INDIETRO_PG2.Appearance.Options.UseBackColor = true;
            this.CMD_INDIETRO_PG2.Appearance.Options.UseBorderColor = true;
            this.CMD_INDIETRO_PG2.Appearance.Options.UseFont = true;
            this.CMD_INDIETRO_PG2.Appearance.Options.UseForeColor = true;
            this.CMD_INDIETRO_PG2.Appearance.Options.UseTextOptions = true;
            this.CMD_INDIETRO_PG2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.CMD_INDIETRO_PG2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.CMD_INDIETRO_PG2.AppearanceDisabled.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearanceDisabled.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearanceDisabled.Options.UseBackColor = true;
            this.CMD_INDIETRO_PG2.AppearanceHovered.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearanceHovered.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearanceHovered.Font = new System.Drawing.Font("Segoe UI", 7.8F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))));
            this.CMD_INDIETRO_PG2.AppearanceHovered.ForeColor = System.Drawing.Color.DarkGreen;
            this.CMD_INDIETRO_PG2.AppearanceHovered.Options.UseBackColor = true;
            this.CMD_INDIETRO_PG2.AppearanceHovered.Options.UseFont = true;
            this.CMD_INDIETRO_PG2.AppearanceHovered.Options.UseForeColor = true;
            this.CMD_INDIETRO_PG2.AppearanceHovered.Options.UseImage = true;
            this.CMD_INDIETRO_PG2.AppearancePressed.BackColor = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearancePressed.BackColor2 = System.Drawing.Color.SteelBlue;
            this.CMD_INDIETRO_PG2.AppearancePressed.Options.UseBackColor = true;
            this.CMD_INDIETRO_PG2.Cursor = System.Windows.Forms.Cursors.Hand;
            this.CMD_INDIETRO_PG2.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.True;
            this.CMD_INDIETRO_PG2.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.RightCenter;
            this.CMD_INDIETRO_PG2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.CMD_INDIETRO_PG2.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("simpleButton1.ImageOptions.SvgImage")));
            this.CMD_INDIETRO_PG2.ImageOptions.SvgImageSize = new System.Drawing.Size(32, 32);
            this.CMD_INDIETRO_PG2.Location = new System.Drawing.Point(3, 562);
            this.CMD_INDIETRO_PG2.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.CMD_INDIETRO_PG2.Name = "CMD_INDIETRO_PG2";
            this.CMD_INDIETRO_PG2.Size = new System.Drawing.Size(225, 71);
            this.CMD_INDIETRO_PG2.TabIndex = 151;
            this.CMD_INDIETRO_PG2.TabStop = false;
            this.CMD_INDIETRO_PG2.Text = "INDIETRO";
            this.CMD_INDIETRO_PG2.ToolTip = "Clicca per Tornare alla Pagina Precedente";
            this.CMD_INDIETRO_PG2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information;
            this.CMD_INDIETRO_PG2.ToolTipTitle = "INDIETRO";
            this.CMD_INDIETRO_PG2.Click += new System.EventHandler(this.CMD_INDIETRO_PG2_Click);
            // 
            // CK_NON_ARRIVATI
            // 
            this.CK_NON_ARRIVATI.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CK_NON_ARRIVATI.EditValue = true;
            this.CK_NON_ARRIVATI.Location = new System.Drawing.Point(11, 44);
            this.CK_NON_ARRIVATI.Name = "CK_NON_ARRIVATI";
            this.CK_NON_ARRIVATI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_NON_ARRIVATI.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen;
            this.CK_NON_ARRIVATI.Properties.Appearance.Options.UseFont = true;
            this.CK_NON_ARRIVATI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_NON_ARRIVATI.Properties.Caption = "ORDINATI E NON ARRIVATI ( STAMPA DEFINITIVA)";
            this.CK_NON_ARRIVATI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgStar1;
            this.CK_NON_ARRIVATI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_NON_ARRIVATI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_NON_ARRIVATI.Size = new System.Drawing.Size(416, 26);
            this.CK_NON_ARRIVATI.TabIndex = 171;
            // 
            // CK_PRENOTATI
            // 
            this.CK_PRENOTATI.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CK_PRENOTATI.EditValue = true;
            this.CK_PRENOTATI.Location = new System.Drawing.Point(11, 12);
            this.CK_PRENOTATI.Name = "CK_PRENOTATI";
            this.CK_PRENOTATI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CK_PRENOTATI.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen;
            this.CK_PRENOTATI.Properties.Appearance.Options.UseFont = true;
            this.CK_PRENOTATI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_PRENOTATI.Properties.Caption = "PRENOTATI E MAI ORDINATI";
            this.CK_PRENOTATI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgStar1;
            this.CK_PRENOTATI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_PRENOTATI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_PRENOTATI.Size = new System.Drawing.Size(275, 26);
            this.CK_PRENOTATI.TabIndex = 170;
            // 
            // FRM_ADD_ORDINI
            // 
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(880, 720);
            this.ControlBox = false;
            this.Controls.Add(this.navigationFrame1);
            this.Controls.Add(this.panel_Top);
            this.IconOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("FRM_ADD_ORDINI.IconOptions.SvgImage")));
            this.Name = "FRM_ADD_ORDINI";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FRM_ADD_ORDINI";
            this.Shown += new System.EventHandler(this.FRM_ADD_ORDINI_Shown);
            this.panel_Top.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.navigationFrame1)).EndInit();
            this.navigationFrame1.ResumeLayout(false);
            this.Page_CheckScelte.ResumeLayout(false);
            this.Page_Salvataggio.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.CK_NON_ARRIVATI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_PRENOTATI.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.Panel panel_Top;
        private CALRIRIA.TOOLBAR.ToolBar uToolBar;
        private DevExpress.XtraEditors.LabelControl lbl_Titolo;
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitManager;
        private DevExpress.XtraBars.Navigation.NavigationFrame navigationFrame1;
        private DevExpress.XtraBars.Navigation.NavigationPage Page_CheckScelte;
        private DevExpress.XtraBars.Navigation.NavigationPage Page_Salvataggio;
        private DevExpress.XtraEditors.SimpleButton CMD_AVANTI_PG1;
        private DevExpress.XtraEditors.SimpleButton CMD_INDIETRO_PG2;
        private DevExpress.XtraEditors.CheckEdit CK_NON_ARRIVATI;
        private DevExpress.XtraEditors.CheckEdit CK_PRENOTATI;
    }
}
