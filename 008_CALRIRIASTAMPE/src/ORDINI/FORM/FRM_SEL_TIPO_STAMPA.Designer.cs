namespace CALRIRIA.STAMPE.ORDINI.FORM
{
    partial class FRM_SEL_TIPO_STAMPA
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FRM_SEL_TIPO_STAMPA));
            this.panel_TipoStampa = new DevExpress.XtraEditors.PanelControl();
            this.panel_OpzioneStempa = new DevExpress.XtraEditors.PanelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.CK_STAMPA_DEFINITIVA_NO = new DevExpress.XtraEditors.CheckEdit();
            this.CK_STAMPA_DEFINITIVA_SI = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.CK_RIEPILOGO = new DevExpress.XtraEditors.CheckEdit();
            this.CK_TUTTI_DISTRIB = new DevExpress.XtraEditors.CheckEdit();
            this.CK_SOLO_DISTRI_SELEZIONATO = new DevExpress.XtraEditors.CheckEdit();
            this.CMDESCI = new DevExpress.XtraEditors.SimpleButton();
            this.cmd_Stampa = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.panel_TipoStampa)).BeginInit();
            this.panel_TipoStampa.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.panel_OpzioneStempa)).BeginInit();
            this.panel_OpzioneStempa.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.CK_STAMPA_DEFINITIVA_NO.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_STAMPA_DEFINITIVA_SI.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_RIEPILOGO.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_TUTTI_DISTRIB.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_SOLO_DISTRI_SELEZIONATO.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // panel_TipoStampa
            // 
            this.panel_TipoStampa.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right));
            this.panel_TipoStampa.Appearance.BackColor = System.Drawing.Color.White;
            this.panel_TipoStampa.Appearance.BackColor2 = System.Drawing.Color.White;
            this.panel_TipoStampa.Appearance.Options.UseBackColor = true;
            this.panel_TipoStampa.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.panel_TipoStampa.Controls.Add(this.panel_OpzioneStempa);
            this.panel_TipoStampa.Controls.Add(this.CK_RIEPILOGO);
            this.panel_TipoStampa.Controls.Add(this.CK_TUTTI_DISTRIB);
            this.panel_TipoStampa.Controls.Add(this.CK_SOLO_DISTRI_SELEZIONATO);
            this.panel_TipoStampa.Controls.Add(this.CMDESCI);
            this.panel_TipoStampa.Controls.Add(this.cmd_Stampa);
            this.panel_TipoStampa.Controls.Add(this.labelControl1);
            this.panel_TipoStampa.Location = new System.Drawing.Point(12, 0);
            this.panel_TipoStampa.Name = "panel_TipoStampa";
            this.panel_TipoStampa.Size = new System.Drawing.Size(835, 266);
            this.panel_TipoStampa.TabIndex = 27;
            this.panel_TipoStampa.Visible = false;
            // 
            // panel_OpzioneStempa
            // 
            this.panel_OpzioneStempa.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.panel_OpzioneStempa.Appearance.BackColor = System.Drawing.Color.White;
            this.panel_OpzioneStempa.Appearance.BackColor2 = System.Drawing.Color.White;
            this.panel_OpzioneStempa.Appearance.Options.UseBackColor = true;
            this.panel_OpzioneStempa.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.panel_OpzioneStempa.Controls.Add(this.labelControl3);
            this.panel_OpzioneStempa.Controls.Add(this.CK_STAMPA_DEFINITIVA_NO);
            this.panel_OpzioneStempa.Controls.Add(this.CK_STAMPA_DEFINITIVA_SI);
            this.panel_OpzioneStempa.Controls.Add(this.labelControl2);
            this.panel_OpzioneStempa.Location = new System.Drawing.Point(423, 12);
            this.panel_OpzioneStempa.Name = "panel_OpzioneStempa";
            this.panel_OpzioneStempa.Size = new System.Drawing.Size(404, 167);
            this.panel_OpzioneStempa.TabIndex = 33;
            this.panel_OpzioneStempa.Visible = false;
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point);
            this.labelControl3.Appearance.Options.UseFont = true;
            this.labelControl3.Location = new System.Drawing.Point(22, 53);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(351, 20);
            this.labelControl3.TabIndex = 32;
            this.labelControl3.Text = "SI INTENDE EFFETTUARE UNA STAMPA DEFINITIVA ?";
            // 
            // CK_STAMPA_DEFINITIVA_NO
            // 
            this.CK_STAMPA_DEFINITIVA_NO.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CK_STAMPA_DEFINITIVA_NO.Location = new System.Drawing.Point(321, 100);
            this.CK_STAMPA_DEFINITIVA_NO.Name = "CK_STAMPA_DEFINITIVA_NO";
            this.CK_STAMPA_DEFINITIVA_NO.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CK_STAMPA_DEFINITIVA_NO.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_STAMPA_DEFINITIVA_NO.Properties.Appearance.Options.UseFont = true;
            this.CK_STAMPA_DEFINITIVA_NO.Properties.Appearance.Options.UseForeColor = true;
            this.CK_STAMPA_DEFINITIVA_NO.Properties.Caption = "NO";
            this.CK_STAMPA_DEFINITIVA_NO.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioGroup1;
            this.CK_STAMPA_DEFINITIVA_NO.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_STAMPA_DEFINITIVA_NO.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_STAMPA_DEFINITIVA_NO.Size = new System.Drawing.Size(65, 26);
            this.CK_STAMPA_DEFINITIVA_NO.TabIndex = 31;
            this.CK_STAMPA_DEFINITIVA_NO.CheckedChanged += new System.EventHandler(this.CK_STAMPA_DEFINITIVA_NO_CheckedChanged);
            // 
            // CK_STAMPA_DEFINITIVA_SI
            // 
            this.CK_STAMPA_DEFINITIVA_SI.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.CK_STAMPA_DEFINITIVA_SI.Location = new System.Drawing.Point(220, 100);
            this.CK_STAMPA_DEFINITIVA_SI.Name = "CK_STAMPA_DEFINITIVA_SI";
            this.CK_STAMPA_DEFINITIVA_SI.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CK_STAMPA_DEFINITIVA_SI.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_STAMPA_DEFINITIVA_SI.Properties.Appearance.Options.UseFont = true;
            this.CK_STAMPA_DEFINITIVA_SI.Properties.Appearance.Options.UseForeColor = true;
            this.CK_STAMPA_DEFINITIVA_SI.Properties.Caption = "SI";
            this.CK_STAMPA_DEFINITIVA_SI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioGroup1;
            this.CK_STAMPA_DEFINITIVA_SI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_STAMPA_DEFINITIVA_SI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_STAMPA_DEFINITIVA_SI.Size = new System.Drawing.Size(65, 26);
            this.CK_STAMPA_DEFINITIVA_SI.TabIndex = 30;
            this.CK_STAMPA_DEFINITIVA_SI.CheckedChanged += new System.EventHandler(this.CK_STAMPA_DEFINITIVA_SI_CheckedChanged);
            // 
            // labelControl2
            // 
            this.labelControl2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Segoe UI Semibold", 14F, System.Drawing.FontStyle.Bold);
            this.labelControl2.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.labelControl2.Appearance.Options.UseFont = true;
            this.labelControl2.Appearance.Options.UseForeColor = true;
            this.labelControl2.Appearance.Options.UseTextOptions = true;
            this.labelControl2.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter;
            this.labelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.labelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.labelControl2.ImageOptions.ImageUri.Uri = "snap/groupfieldscollection";
            this.labelControl2.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("labelControl2.ImageOptions.SvgImage")));
            this.labelControl2.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.labelControl2.IndentBetweenImageAndText = 8;
            this.labelControl2.Location = new System.Drawing.Point(13, 3);
            this.labelControl2.Margin = new System.Windows.Forms.Padding(13, 3, 3, 3);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(368, 43);
            this.labelControl2.TabIndex = 24;
            this.labelControl2.Text = "OPZIONE STAMPA";
            // 
            // CK_RIEPILOGO
            // 
            this.CK_RIEPILOGO.Location = new System.Drawing.Point(33, 149);
            this.CK_RIEPILOGO.Name = "CK_RIEPILOGO";
            this.CK_RIEPILOGO.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CK_RIEPILOGO.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_RIEPILOGO.Properties.Appearance.Options.UseFont = true;
            this.CK_RIEPILOGO.Properties.Appearance.Options.UseForeColor = true;
            this.CK_RIEPILOGO.Properties.Caption = "STAMPA RIEPILOGO";
            this.CK_RIEPILOGO.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioGroup1;
            this.CK_RIEPILOGO.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_RIEPILOGO.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_RIEPILOGO.Size = new System.Drawing.Size(355, 26);
            this.CK_RIEPILOGO.TabIndex = 32;
            this.CK_RIEPILOGO.CheckedChanged += new System.EventHandler(this.CK_RIEPILOGO_CheckedChanged);
            // 
            // CK_TUTTI_DISTRIB
            // 
            this.CK_TUTTI_DISTRIB.Location = new System.Drawing.Point(33, 108);
            this.CK_TUTTI_DISTRIB.Name = "CK_TUTTI_DISTRIB";
            this.CK_TUTTI_DISTRIB.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CK_TUTTI_DISTRIB.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_TUTTI_DISTRIB.Properties.Appearance.Options.UseFont = true;
            this.CK_TUTTI_DISTRIB.Properties.Appearance.Options.UseForeColor = true;
            this.CK_TUTTI_DISTRIB.Properties.Caption = "STAMPA PER TUTTI I DISTRIBUTORI";
            this.CK_TUTTI_DISTRIB.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioGroup1;
            this.CK_TUTTI_DISTRIB.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_TUTTI_DISTRIB.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_TUTTI_DISTRIB.Size = new System.Drawing.Size(355, 26);
            this.CK_TUTTI_DISTRIB.TabIndex = 31;
            this.CK_TUTTI_DISTRIB.CheckedChanged += new System.EventHandler(this.CK_TUTTI_DISTRIB_CheckedChanged);
            // 
            // CK_SOLO_DISTRI_SELEZIONATO
            // 
            this.CK_SOLO_DISTRI_SELEZIONATO.Location = new System.Drawing.Point(33, 62);
            this.CK_SOLO_DISTRI_SELEZIONATO.Name = "CK_SOLO_DISTRI_SELEZIONATO";
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.Appearance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.Appearance.Options.UseFont = true;
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.Appearance.Options.UseForeColor = true;
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.Caption = "STAMPA SOLO DISTRIBUTORE SELEZIONATO";
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioGroup1;
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green;
            this.CK_SOLO_DISTRI_SELEZIONATO.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red;
            this.CK_SOLO_DISTRI_SELEZIONATO.Size = new System.Drawing.Size(355, 26);
            this.CK_SOLO_DISTRI_SELEZIONATO.TabIndex = 30;
            this.CK_SOLO_DISTRI_SELEZIONATO.CheckedChanged += new System.EventHandler(this.CK_SOLO_DISTRI_SELEZIONATO_CheckedChanged);
            // 
            // CMDESCI
            // 
            this.CMDESCI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger;
            this.CMDESCI.Appearance.BorderColor = System.Drawing.Color.Green;
            this.CMDESCI.Appearance.Font = new System.Drawing.Font("Verdana", 13.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.CMDESCI.Appearance.ForeColor = System.Drawing.Color.White;
            this.CMDESCI.Appearance.Options.UseBackColor = true;
            this.CMDESCI.Appearance.Options.UseBorderColor = true;
            this.CMDESCI.Appearance.Options.UseFont = true;
            this.CMDESCI.Appearance.Options.UseForeColor = true;
            this.CMDESCI.AppearanceHovered.Options.UseImage = true;
            this.CMDESCI.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.CMDESCI.Cursor = System.Windows.Forms.Cursors.Hand;
            this.CMDESCI.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.CMDESCI.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("CMDESCI.ImageOptions.SvgImage")));
            this.CMDESCI.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.CMDESCI.Location = new System.Drawing.Point(495, 195);
            this.CMDESCI.Name = "CMDESCI";
            this.CMDESCI.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False;
            this.CMDESCI.Size = new System.Drawing.Size(169, 66);
            this.CMDESCI.TabIndex = 29;
            this.CMDESCI.TabStop = false;
            this.CMDESCI.Text = "ESCI";
            this.CMDESCI.ToolTip = "NO NON,DESIDERO STAMPARE";
            this.CMDESCI.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor;
            this.CMDESCI.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information;
            this.CMDESCI.ToolTipTitle = "SALVA";
            this.CMDESCI.Click += new System.EventHandler(this.CMDESCI_Click);
            // 
            // cmd_Stampa
            // 
            this.cmd_Stampa.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary;
            this.cmd_Stampa.Appearance.BorderColor = System.Drawing.Color.Green;
            this.cmd_Stampa.Appearance.Font = new System.Drawing.Font("Verdana", 13.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point);
            this.cmd_Stampa.Appearance.ForeColor = System.Drawing.Color.White;
            this.cmd_Stampa.Appearance.Options.UseBackColor = true;
            this.cmd_Stampa.Appearance.Options.UseBorderColor = true;
            this.cmd_Stampa.Appearance.Options.UseFont = true;
            this.cmd_Stampa.Appearance.Options.UseForeColor = true;
            this.cmd_Stampa.AppearanceHovered.Options.UseImage = true;
            this.cmd_Stampa.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.cmd_Stampa.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cmd_Stampa.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.cmd_Stampa.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("cmd_Stampa.ImageOptions.SvgImage")));
            this.cmd_Stampa.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.cmd_Stampa.Location = new System.Drawing.Point(666, 195);
            this.cmd_Stampa.Name = "cmd_Stampa";
            this.cmd_Stampa.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.False;
            this.cmd_Stampa.Size = new System.Drawing.Size(169, 66);
            this.cmd_Stampa.TabIndex = 28;
            this.cmd_Stampa.TabStop = false;
            this.cmd_Stampa.Text = "STAMPA";
            this.cmd_Stampa.ToolTip = "AVVIA LA STAMPA";
            this.cmd_Stampa.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor;
            this.cmd_Stampa.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information;
            this.cmd_Stampa.ToolTipTitle = "SALVA";
            this.cmd_Stampa.Click += new System.EventHandler(this.cmd_Stampa_Click);
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Segoe UI Semibold", 14F, System.Drawing.FontStyle.Bold);
            this.labelControl1.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            this.labelControl1.Appearance.Options.UseFont = true;
            this.labelControl1.Appearance.Options.UseForeColor = true;
            this.labelControl1.Appearance.Options.UseTextOptions = true;
            this.labelControl1.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter;
            this.labelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.labelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter;
            this.labelControl1.ImageOptions.ImageUri.Uri = "snap/groupfieldscollection";
            this.labelControl1.ImageOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("labelControl1.ImageOptions.SvgImage")));
            this.labelControl1.ImageOptions.SvgImageSize = new System.Drawing.Size(24, 24);
            this.labelControl1.IndentBetweenImageAndText = 8;
            this.labelControl1.Location = new System.Drawing.Point(13, 13);
            this.labelControl1.Margin = new System.Windows.Forms.Padding(13, 3, 3, 3);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(582, 43);
            this.labelControl1.TabIndex = 24;
            this.labelControl1.Text = "SELEZIONA IL TIPO DI STAMPA";
            // 
            // FRM_SEL_TIPO_STAMPA
            // 
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(851, 278);
            this.ControlBox = false;
            this.Controls.Add(this.panel_TipoStampa);
            this.IconOptions.SvgImage = ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("FRM_SEL_TIPO_STAMPA.IconOptions.SvgImage")));
            this.Name = "FRM_SEL_TIPO_STAMPA";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "STAMPA ORDINE";
            this.Shown += new System.EventHandler(this.FRM_SEL_TIPO_STAMPA_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.panel_TipoStampa)).EndInit();
            this.panel_TipoStampa.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.panel_OpzioneStempa)).EndInit();
            this.panel_OpzioneStempa.ResumeLayout(false);
            this.panel_OpzioneStempa.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.CK_STAMPA_DEFINITIVA_NO.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_STAMPA_DEFINITIVA_SI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_RIEPILOGO.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_TUTTI_DISTRIB.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.CK_SOLO_DISTRI_SELEZIONATO.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraEditors.PanelControl panel_TipoStampa;
        private DevExpress.XtraEditors.CheckEdit CK_TUTTI_DISTRIB;
        private DevExpress.XtraEditors.CheckEdit CK_SOLO_DISTRI_SELEZIONATO;
        public DevExpress.XtraEditors.SimpleButton CMDESCI;
        public DevExpress.XtraEditors.SimpleButton cmd_Stampa;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.CheckEdit CK_RIEPILOGO;
        private DevExpress.XtraEditors.PanelControl panel_OpzioneStempa;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.CheckEdit CK_STAMPA_DEFINITIVA_NO;
        private DevExpress.XtraEditors.CheckEdit CK_STAMPA_DEFINITIVA_SI;
        private DevExpress.XtraEditors.LabelControl labelControl2;
    }
}
