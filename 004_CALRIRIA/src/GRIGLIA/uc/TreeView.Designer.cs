using CALRIRIA.COSTANTI.Interfacce.XtraGrid;

namespace CALRIRIA.GRIGLIA.uc
{
    partial class TreeView
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TreeView));
            this.TreeList = new DevExpress.XtraTreeList.TreeList();
            this.WaitForm = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(CALRIRIA.GRIGLIE.uc.WaitFormGriglia), true, true, typeof(System.Windows.Forms.UserControl));
            this.svgImages = new DevExpress.Utils.SvgImageCollection(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.TreeList)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.svgImages)).BeginInit();
            this.SuspendLayout();
            // 
            // TreeList
            // 
            this.TreeList.Appearance.Caption.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.Caption.Options.UseFont = true;
            this.TreeList.Appearance.FilterPanel.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.FilterPanel.ForeColor = System.Drawing.Color.RoyalBlue;
            this.TreeList.Appearance.FilterPanel.Options.UseFont = true;
            this.TreeList.Appearance.FilterPanel.Options.UseForeColor = true;
            this.TreeList.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TreeList.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TreeList.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(128)))), ((int)(((byte)(255)))));
            this.TreeList.Appearance.FocusedRow.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.FocusedRow.Options.UseBackColor = true;
            this.TreeList.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.TreeList.Appearance.FocusedRow.Options.UseFont = true;
            this.TreeList.Appearance.GroupFooter.Font = new System.Drawing.Font("Segoe UI", 11.2F);
            this.TreeList.Appearance.GroupFooter.Options.UseFont = true;
            this.TreeList.Appearance.HeaderPanel.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.HeaderPanel.Options.UseFont = true;
            this.TreeList.Appearance.Row.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.Row.Options.UseFont = true;
            this.TreeList.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TreeList.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TreeList.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(128)))), ((int)(((byte)(255)))));
            this.TreeList.Appearance.SelectedRow.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TreeList.Appearance.SelectedRow.Options.UseBackColor = true;
            this.TreeList.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.TreeList.Appearance.SelectedRow.Options.UseFont = true;
            this.TreeList.Cursor = System.Windows.Forms.Cursors.Hand;
            this.TreeList.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TreeList.Location = new System.Drawing.Point(0, 0);
            this.TreeList.Margin = new System.Windows.Forms.Padding(2);
            this.TreeList.Name = "TreeList";
            this.TreeList.OptionsFind.FindNullPrompt = "TESTO DI RICERCA";
            this.TreeList.Size = new System.Drawing.Size(650, 435);
            this.TreeList.TabIndex = 0;
            this.TreeList.NodeCellStyle += new DevExpress.XtraTreeList.GetCustomNodeCellStyleEventHandler(this.TreeList_NodeCellStyle);
            this.TreeList.FocusedNodeChanged += new DevExpress.XtraTreeList.FocusedNodeChangedEventHandler(this.TreeList_FocusedNodeChanged);
            this.TreeList.PopupMenuShowing += new DevExpress.XtraTreeList.PopupMenuShowingEventHandler(this.TreeList_PopupMenuShowing);

            //
            // WaitForm
            // 
            this.WaitForm.ClosingDelay = 500;
            // 
            // svgImages
            // 
            this.svgImages.Add("avanzaStato", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.avanzaStato"))));
            this.svgImages.Add("editRiga", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.editRiga"))));
            this.svgImages.Add("speciale", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.speciale"))));
            this.svgImages.Add("COPY", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.COPY"))));
            this.svgImages.Add("MultiEdit", "image://svgimages/dashboards/editquery.svg");
            this.svgImages.Add("googleMap", "image://svgimages/dashboards/insertbubblemap.svg");
            this.svgImages.Add("checkbox", "image://svgimages/content/checkbox.svg");
            this.svgImages.Add("duplica", "image://svgimages/spreadsheet/duplicatevalues.svg");
            this.svgImages.Add("ripristinagriglia", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.ripristinagriglia"))));
            this.svgImages.Add("salvagriglia", ((DevExpress.Utils.Svg.SvgImage)(resources.GetObject("svgImages.salvagriglia"))));
            this.svgImages.Add("CondividiConsorzio", "image://svgimages/outlook inspired/productquickshippments.svg");
            this.svgImages.Add("ImpostaConsorzioFornitore", "image://svgimages/outlook inspired/productorderdetail-21.svg");
            this.svgImages.Add("uncheckbox", "image://svgimages/richedit/clearheaderandfooter.svg");
            // 
            // TreeView
            // 
            this.Appearance.Font = new System.Drawing.Font("Segoe UI", 7.8F);
            this.Appearance.Options.UseFont = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 17F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.TreeList);
            this.Name = "TreeView";
            this.Size = new System.Drawing.Size(650, 435);
            ((System.ComponentModel.ISupportInitialize)(this.TreeList)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.svgImages)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

        #region Designer Var
        private DevExpress.XtraTreeList.TreeList TreeList;
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitForm;
        private DevExpress.Utils.SvgImageCollection svgImages;
        #endregion
    }


}
