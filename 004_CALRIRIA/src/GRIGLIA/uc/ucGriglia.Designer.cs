namespace CALRIRIA.GRIGLIA.uc
{
    partial class ucGriglia
    {
        /// <summary> 
        /// Variabile di progettazione necessaria.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Pulire le risorse in uso.
        /// </summary>
        /// <param name="disposing">ha valore true se le risorse gestite devono essere eliminate, false in caso contrario.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Codice generato da Progettazione componenti

        /// <summary> 
        /// Metodo necessario per il supporto della finestra di progettazione. Non modificare 
        /// il contenuto del metodo con l'editor di codice.
        /// </summary>
        private void InitializeComponent()
        {

            this.components = new System.ComponentModel.Container();
            this.Griglia = new DevExpress.XtraGrid.GridControl();
            this.ViewGriglia = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.svgImages = new DevExpress.Utils.SvgImageCollection(this.components);
            this.WaitForm = new DevExpress.XtraSplashScreen.SplashScreenManager(this, typeof(CALRIRIA.GRIGLIE.uc.WaitFormGriglia), true, true, typeof(System.Windows.Forms.UserControl));
            ((System.ComponentModel.ISupportInitialize)(this.Griglia)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ViewGriglia)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.svgImages)).BeginInit();
            this.SuspendLayout();
            // 
            // Griglia
            // 
            this.Griglia.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Griglia.EmbeddedNavigator.Buttons.Append.Visible = false;
            this.Griglia.EmbeddedNavigator.Buttons.CancelEdit.Enabled = false;
            this.Griglia.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            this.Griglia.EmbeddedNavigator.Buttons.Edit.Enabled = false;
            this.Griglia.EmbeddedNavigator.Buttons.Edit.Visible = false;
            this.Griglia.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            this.Griglia.EmbeddedNavigator.Buttons.Remove.Visible = false;
            this.Griglia.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Griglia.Location = new System.Drawing.Point(0, 0);
            this.Griglia.MainView = this.ViewGriglia;
            this.Griglia.Name = "Griglia";
            this.Griglia.Size = new System.Drawing.Size(602, 431);
            this.Griglia.TabIndex = 1;
            this.Griglia.UseEmbeddedNavigator = true;
            this.Griglia.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.ViewGriglia});
            this.Griglia.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Grid_KeyDown);
            // 
            // ViewGriglia
            // 
            this.ViewGriglia.Appearance.ColumnFilterButton.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.ColumnFilterButton.Options.UseFont = true;
            this.ViewGriglia.Appearance.ColumnFilterButtonActive.Font = new System.Drawing.Font("Segoe UI Semibold", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.ColumnFilterButtonActive.Options.UseFont = true;
            this.ViewGriglia.Appearance.Empty.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.Empty.Options.UseFont = true;
            this.ViewGriglia.Appearance.FilterCloseButton.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.FilterCloseButton.Options.UseFont = true;
            this.ViewGriglia.Appearance.FilterPanel.BackColor = System.Drawing.Color.RoyalBlue;
            this.ViewGriglia.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.RoyalBlue;
            this.ViewGriglia.Appearance.FilterPanel.BorderColor = System.Drawing.Color.Blue;
            this.ViewGriglia.Appearance.FilterPanel.Font = new System.Drawing.Font("Segoe UI", 13.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Blue;
            this.ViewGriglia.Appearance.FilterPanel.Options.UseBackColor = true;
            this.ViewGriglia.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.ViewGriglia.Appearance.FilterPanel.Options.UseFont = true;
            this.ViewGriglia.Appearance.FilterPanel.Options.UseForeColor = true;
            this.ViewGriglia.Appearance.FixedLine.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.FixedLine.Options.UseFont = true;
            this.ViewGriglia.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ViewGriglia.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ViewGriglia.Appearance.FocusedCell.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.ViewGriglia.Appearance.FocusedCell.Options.UseBackColor = true;
            this.ViewGriglia.Appearance.FocusedCell.Options.UseFont = true;
            this.ViewGriglia.Appearance.FocusedRow.Font = new System.Drawing.Font("Segoe UI Semibold", 8.8F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.ViewGriglia.Appearance.FocusedRow.Options.UseFont = true;
            this.ViewGriglia.Appearance.FocusedRow.Options.UseForeColor = true;
            this.ViewGriglia.Appearance.FooterPanel.Font = new System.Drawing.Font("Segoe UI Semibold", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Blue;
            this.ViewGriglia.Appearance.FooterPanel.Options.UseFont = true;
            this.ViewGriglia.Appearance.FooterPanel.Options.UseForeColor = true;
            this.ViewGriglia.Appearance.GroupButton.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.GroupButton.Options.UseFont = true;
            this.ViewGriglia.Appearance.GroupFooter.Font = new System.Drawing.Font("Segoe UI", 11.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.GroupFooter.Options.UseFont = true;
            this.ViewGriglia.Appearance.GroupPanel.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Navy;
            this.ViewGriglia.Appearance.GroupPanel.Options.UseFont = true;
            this.ViewGriglia.Appearance.GroupPanel.Options.UseForeColor = true;
            this.ViewGriglia.Appearance.GroupRow.Font = new System.Drawing.Font("Segoe UI", 8.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.GroupRow.ForeColor = System.Drawing.Color.Navy;
            this.ViewGriglia.Appearance.GroupRow.Options.UseFont = true;
            this.ViewGriglia.Appearance.GroupRow.Options.UseForeColor = true;
            this.ViewGriglia.Appearance.HeaderPanel.Font = new System.Drawing.Font("Segoe UI", 10.2F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.HeaderPanel.Options.UseFont = true;
            this.ViewGriglia.Appearance.HorzLine.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.HorzLine.Options.UseFont = true;
            this.ViewGriglia.Appearance.HotTrackedRow.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.HotTrackedRow.Options.UseFont = true;
            this.ViewGriglia.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(224)))), ((int)(((byte)(224)))));
            this.ViewGriglia.Appearance.OddRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(224)))), ((int)(((byte)(224)))));
            this.ViewGriglia.Appearance.OddRow.Options.UseBackColor = true;
            this.ViewGriglia.Appearance.Preview.Font = new System.Drawing.Font("Segoe UI", 7.8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.Preview.Options.UseFont = true;
            this.ViewGriglia.Appearance.Row.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.Row.Options.UseFont = true;
            this.ViewGriglia.Appearance.SelectedRow.BackColor = System.Drawing.Color.SkyBlue;
            this.ViewGriglia.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.SkyBlue;
            this.ViewGriglia.Appearance.SelectedRow.BorderColor = System.Drawing.Color.Fuchsia;
            this.ViewGriglia.Appearance.SelectedRow.Font = new System.Drawing.Font("Segoe UI Semibold", 10F, (System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ViewGriglia.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black;
            this.ViewGriglia.Appearance.SelectedRow.Options.UseBackColor = true;
            this.ViewGriglia.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.ViewGriglia.Appearance.SelectedRow.Options.UseFont = true;
            this.ViewGriglia.Appearance.SelectedRow.Options.UseForeColor = true;
            this.ViewGriglia.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple;
            this.ViewGriglia.FooterPanelHeight = 0;
            this.ViewGriglia.GridControl = this.Griglia;
            this.ViewGriglia.GroupPanelText = "Trascina qui La Colonna da Raggruppare ";
            this.ViewGriglia.HorzScrollStep = 5;
            this.ViewGriglia.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always;
            this.ViewGriglia.Name = "ViewGriglia";
            this.ViewGriglia.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.True;
            this.ViewGriglia.OptionsClipboard.AllowCsvFormat = DevExpress.Utils.DefaultBoolean.True;
            this.ViewGriglia.OptionsClipboard.AllowExcelFormat = DevExpress.Utils.DefaultBoolean.True;
            this.ViewGriglia.OptionsClipboard.AllowTxtFormat = DevExpress.Utils.DefaultBoolean.True;
            this.ViewGriglia.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Update;
            this.ViewGriglia.OptionsClipboard.ShowProgress = DevExpress.Export.ProgressMode.Always;
            this.ViewGriglia.OptionsCustomization.AllowRowSizing = true;
            this.ViewGriglia.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Embedded;
            this.ViewGriglia.OptionsFilter.ShowAllTableValuesInFilterPopup = true;
            this.ViewGriglia.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter;
            this.ViewGriglia.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always;
            this.ViewGriglia.OptionsFind.FindNullPrompt = "Scrivi il testo Da ricercare";
            this.ViewGriglia.OptionsFind.SearchInPreview = true;
            this.ViewGriglia.OptionsView.AllowGlyphSkinning = true;
            this.ViewGriglia.OptionsView.AllowHtmlDrawHeaders = true;
            this.ViewGriglia.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent;
            this.ViewGriglia.OptionsView.ColumnAutoWidth = false;
            this.ViewGriglia.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True;
            this.ViewGriglia.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden;
            this.ViewGriglia.OptionsView.ShowAutoFilterRow = true;
            this.ViewGriglia.PaintStyleName = "Skin";
            this.ViewGriglia.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always;
            this.ViewGriglia.RowCellClick += new DevExpress.XtraGrid.Views.Grid.RowCellClickEventHandler(this.ViewGriglia_RowCellClick);
            this.ViewGriglia.CustomDrawRowIndicator += new DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventHandler(this.ViewGriglia_CustomDrawRowIndicator);
            this.ViewGriglia.RowCellStyle += new DevExpress.XtraGrid.Views.Grid.RowCellStyleEventHandler(this.ViewGriglia_RowCellStyle);
            this.ViewGriglia.PopupMenuShowing += new DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventHandler(this.ViewGriglia_PopupMenuShowing);
            this.ViewGriglia.SelectionChanged += new DevExpress.Data.SelectionChangedEventHandler(this.ViewGriglia_SelectionChanged);
            this.ViewGriglia.ShowingEditor += new System.ComponentModel.CancelEventHandler(this.ViewGriglia_ShowingEditor);
            this.ViewGriglia.FocusedRowChanged += new DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler(this.ViewGriglia_FocusedRowChanged);
            this.ViewGriglia.CellValueChanged += new DevExpress.XtraGrid.Views.Base.CellValueChangedEventHandler(this.ViewGriglia_CellValueChangedAsync);
            this.ViewGriglia.ValidateRow += new DevExpress.XtraGrid.Views.Base.ValidateRowEventHandler(this.ViewGriglia_ValidateRow);
            this.ViewGriglia.RowUpdated += new DevExpress.XtraGrid.Views.Base.RowObjectEventHandler(this.ViewGriglia_RowUpdated);
            this.ViewGriglia.FilterEditorCreated += new DevExpress.XtraGrid.Views.Base.FilterControlEventHandler(this.ViewGriglia_FilterEditorCreated);
            this.ViewGriglia.DoubleClick += new System.EventHandler(this.ViewGriglia_DoubleClick);
            // 
            // svgImages
            // 
            this.svgImages.Add("MultiEdit", "image://svgimages/dashboards/editquery.svg");
            this.svgImages.Add("googleMap", "image://svgimages/dashboards/insertbubblemap.svg");
            this.svgImages.Add("checkbox", "image://svgimages/content/checkbox.svg");
            this.svgImages.Add("duplica", "image://svgimages/spreadsheet/duplicatevalues.svg");
            this.svgImages.Add("Prenotazioni", "image://svgimages/outlook inspired/productquickshippments.svg");
            this.svgImages.Add("Ordini", "image://svgimages/outlook inspired/productorderdetail-21.svg");
            this.svgImages.Add("uncheckbox", "image://svgimages/richedit/clearheaderandfooter.svg");
            this.svgImages.Add("refreshInserzione", "image://svgimages/spreadsheet/refreshpivottable.svg");
            // 
            // WaitForm
            // 
            this.WaitForm.ClosingDelay = 500;
            // 
            // ucGriglia
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.Griglia);
            this.Name = "ucGriglia";
            this.Size = new System.Drawing.Size(602, 431);
            ((System.ComponentModel.ISupportInitialize)(this.Griglia)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ViewGriglia)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.svgImages)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraGrid.Views.Grid.GridView ViewGriglia;
        private DevExpress.Utils.SvgImageCollection svgImages;
        private DevExpress.XtraGrid.GridControl Griglia;
        private DevExpress.XtraSplashScreen.SplashScreenManager WaitForm;


    }
}
