<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmAdozioni
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmAdozioni))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.chkNonStampate = New System.Windows.Forms.CheckBox
        Me.chkRaggruppamento = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbProvince = New System.Windows.Forms.ComboBox
        Me.cmbComune = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTipoScuola = New DevExpress.XtraEditors.ButtonEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCodiceScuola = New DevExpress.XtraEditors.ButtonEdit
        Me.btnCerca = New System.Windows.Forms.Button
        Me.btnStampaScuola = New System.Windows.Forms.Button
        Me.btnStampaClasse = New System.Windows.Forms.Button
        Me.btnStampaTutto = New System.Windows.Forms.Button
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkCopertina = New System.Windows.Forms.CheckBox
        Me.rdTipoStampa = New DevExpress.XtraEditors.RadioGroup
        Me.NomeSede = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.gridScuole = New DevExpress.XtraGrid.GridControl
        Me.grdScuole = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblScuola = New System.Windows.Forms.Label
        Me.gridClassi = New DevExpress.XtraGrid.GridControl
        Me.grdClassi = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Sezione = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Classe = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Spr = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Spe = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Descrizione = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnSostituzione = New System.Windows.Forms.Button
        Me.btnNuovaRicerca = New System.Windows.Forms.Button
        Me.cmbDataAdozioni = New DevExpress.XtraEditors.LookUpEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbAgenti = New System.Windows.Forms.ComboBox
        CType(Me.txtTipoScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gridScuole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdScuole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridClassi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdClassi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDataAdozioni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkNonStampate
        '
        Me.chkNonStampate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNonStampate.Location = New System.Drawing.Point(12, 2)
        Me.chkNonStampate.Name = "chkNonStampate"
        Me.chkNonStampate.Size = New System.Drawing.Size(158, 51)
        Me.chkNonStampate.TabIndex = 0
        Me.chkNonStampate.Text = "Scuole non Stampate"
        Me.chkNonStampate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkNonStampate.UseVisualStyleBackColor = True
        '
        'chkRaggruppamento
        '
        Me.chkRaggruppamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkRaggruppamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chkRaggruppamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRaggruppamento.Location = New System.Drawing.Point(178, 2)
        Me.chkRaggruppamento.Name = "chkRaggruppamento"
        Me.chkRaggruppamento.Size = New System.Drawing.Size(160, 51)
        Me.chkRaggruppamento.TabIndex = 1
        Me.chkRaggruppamento.Text = "Raggruppa per data arrivo"
        Me.chkRaggruppamento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRaggruppamento.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Province"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Comuni"
        '
        'cmbProvince
        '
        Me.cmbProvince.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProvince.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProvince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvince.FormattingEnabled = True
        Me.cmbProvince.Location = New System.Drawing.Point(12, 50)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.Size = New System.Drawing.Size(323, 21)
        Me.cmbProvince.Sorted = True
        Me.cmbProvince.TabIndex = 2
        '
        'cmbComune
        '
        Me.cmbComune.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbComune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbComune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComune.FormattingEnabled = True
        Me.cmbComune.Location = New System.Drawing.Point(12, 89)
        Me.cmbComune.Name = "cmbComune"
        Me.cmbComune.Size = New System.Drawing.Size(323, 21)
        Me.cmbComune.Sorted = True
        Me.cmbComune.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(352, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Tipo Scuola"
        '
        'txtTipoScuola
        '
        Me.txtTipoScuola.Location = New System.Drawing.Point(352, 128)
        Me.txtTipoScuola.Name = "txtTipoScuola"
        Me.txtTipoScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtTipoScuola.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtTipoScuola.Size = New System.Drawing.Size(323, 22)
        Me.txtTipoScuola.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(689, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Singola Scuola"
        '
        'txtCodiceScuola
        '
        Me.txtCodiceScuola.Location = New System.Drawing.Point(691, 128)
        Me.txtCodiceScuola.Name = "txtCodiceScuola"
        Me.txtCodiceScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtCodiceScuola.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtCodiceScuola.Size = New System.Drawing.Size(144, 22)
        Me.txtCodiceScuola.TabIndex = 9
        '
        'btnCerca
        '
        Me.btnCerca.Image = My.Resources.Resources.search32
        Me.btnCerca.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCerca.Location = New System.Drawing.Point(352, 2)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(86, 65)
        Me.btnCerca.TabIndex = 4
        Me.btnCerca.Text = "Cerca Scuole"
        Me.btnCerca.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCerca.UseVisualStyleBackColor = True
        '
        'btnStampaScuola
        '
        Me.btnStampaScuola.Image = My.Resources.Resources.printer32
        Me.btnStampaScuola.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStampaScuola.Location = New System.Drawing.Point(440, 2)
        Me.btnStampaScuola.Name = "btnStampaScuola"
        Me.btnStampaScuola.Size = New System.Drawing.Size(86, 65)
        Me.btnStampaScuola.TabIndex = 11
        Me.btnStampaScuola.Text = "Stampa Scuola"
        Me.btnStampaScuola.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStampaScuola.UseVisualStyleBackColor = True
        '
        'btnStampaClasse
        '
        Me.btnStampaClasse.Image = My.Resources.Resources.printer32
        Me.btnStampaClasse.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStampaClasse.Location = New System.Drawing.Point(528, 2)
        Me.btnStampaClasse.Name = "btnStampaClasse"
        Me.btnStampaClasse.Size = New System.Drawing.Size(86, 65)
        Me.btnStampaClasse.TabIndex = 12
        Me.btnStampaClasse.Text = "Stampa Classe"
        Me.btnStampaClasse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStampaClasse.UseVisualStyleBackColor = True
        '
        'btnStampaTutto
        '
        Me.btnStampaTutto.Image = My.Resources.Resources.printer32
        Me.btnStampaTutto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStampaTutto.Location = New System.Drawing.Point(616, 2)
        Me.btnStampaTutto.Name = "btnStampaTutto"
        Me.btnStampaTutto.Size = New System.Drawing.Size(86, 65)
        Me.btnStampaTutto.TabIndex = 13
        Me.btnStampaTutto.Text = "Stampa Tutte le Scuole"
        Me.btnStampaTutto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStampaTutto.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Image = My.Resources.Resources.exit32
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnChiudi.Location = New System.Drawing.Point(882, 2)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(86, 65)
        Me.btnChiudi.TabIndex = 14
        Me.btnChiudi.Text = "Esci"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkCopertina)
        Me.GroupBox1.Controls.Add(Me.rdTipoStampa)
        Me.GroupBox1.Location = New System.Drawing.Point(352, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 43)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'chkCopertina
        '
        Me.chkCopertina.AutoSize = True
        Me.chkCopertina.Checked = True
        Me.chkCopertina.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopertina.Location = New System.Drawing.Point(358, 15)
        Me.chkCopertina.Name = "chkCopertina"
        Me.chkCopertina.Size = New System.Drawing.Size(112, 17)
        Me.chkCopertina.TabIndex = 1
        Me.chkCopertina.Text = "Stampa Copertina"
        Me.chkCopertina.UseVisualStyleBackColor = True
        '
        'rdTipoStampa
        '
        Me.rdTipoStampa.EditValue = CType(0, Short)
        Me.rdTipoStampa.Location = New System.Drawing.Point(6, 7)
        Me.rdTipoStampa.Name = "rdTipoStampa"
        Me.rdTipoStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoStampa.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoStampa.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoStampa.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Report Completo (A)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Report Compatto (B)")})
        Me.rdTipoStampa.Size = New System.Drawing.Size(271, 36)
        Me.rdTipoStampa.TabIndex = 0
        '
        'NomeSede
        '
        Me.NomeSede.Caption = "Nome Sede"
        Me.NomeSede.FieldName = "NomeSede"
        Me.NomeSede.Name = "NomeSede"
        Me.NomeSede.Visible = True
        Me.NomeSede.VisibleIndex = 0
        Me.NomeSede.Width = 100
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 159)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridScuole)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblScuola)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gridClassi)
        Me.SplitContainer1.Size = New System.Drawing.Size(965, 511)
        Me.SplitContainer1.SplitterDistance = 402
        Me.SplitContainer1.TabIndex = 58
        '
        'gridScuole
        '
        Me.gridScuole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridScuole.Location = New System.Drawing.Point(3, 25)
        Me.gridScuole.MainView = Me.grdScuole
        Me.gridScuole.Name = "gridScuole"
        Me.gridScuole.Size = New System.Drawing.Size(394, 483)
        Me.gridScuole.TabIndex = 57
        Me.gridScuole.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdScuole})
        '
        'grdScuole
        '
        Me.grdScuole.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grdScuole.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.grdScuole.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.grdScuole.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.grdScuole.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdScuole.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grdScuole.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.grdScuole.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.grdScuole.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.grdScuole.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.Empty.Options.UseBackColor = True
        Me.grdScuole.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.EvenRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.EvenRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.grdScuole.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grdScuole.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.grdScuole.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.grdScuole.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.grdScuole.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.grdScuole.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.FilterPanel.Options.UseBackColor = True
        Me.grdScuole.Appearance.FilterPanel.Options.UseForeColor = True
        Me.grdScuole.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.grdScuole.Appearance.FixedLine.Options.UseBackColor = True
        Me.grdScuole.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.FocusedCell.Options.UseBackColor = True
        Me.grdScuole.Appearance.FocusedCell.Options.UseForeColor = True
        Me.grdScuole.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.grdScuole.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.FocusedRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.grdScuole.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grdScuole.Appearance.FooterPanel.Options.UseBackColor = True
        Me.grdScuole.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.grdScuole.Appearance.FooterPanel.Options.UseForeColor = True
        Me.grdScuole.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.GroupButton.Options.UseBackColor = True
        Me.grdScuole.Appearance.GroupButton.Options.UseBorderColor = True
        Me.grdScuole.Appearance.GroupButton.Options.UseForeColor = True
        Me.grdScuole.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.GroupFooter.Options.UseBackColor = True
        Me.grdScuole.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.grdScuole.Appearance.GroupFooter.Options.UseForeColor = True
        Me.grdScuole.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.grdScuole.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.GroupPanel.Options.UseBackColor = True
        Me.grdScuole.Appearance.GroupPanel.Options.UseForeColor = True
        Me.grdScuole.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grdScuole.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.grdScuole.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.GroupRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.GroupRow.Options.UseBorderColor = True
        Me.grdScuole.Appearance.GroupRow.Options.UseFont = True
        Me.grdScuole.Appearance.GroupRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.grdScuole.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.grdScuole.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grdScuole.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.grdScuole.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.grdScuole.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.grdScuole.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.grdScuole.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.grdScuole.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.grdScuole.Appearance.HorzLine.Options.UseBackColor = True
        Me.grdScuole.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.OddRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.OddRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdScuole.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.grdScuole.Appearance.Preview.Options.UseBackColor = True
        Me.grdScuole.Appearance.Preview.Options.UseForeColor = True
        Me.grdScuole.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.grdScuole.Appearance.Row.Options.UseBackColor = True
        Me.grdScuole.Appearance.Row.Options.UseForeColor = True
        Me.grdScuole.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.RowSeparator.Options.UseBackColor = True
        Me.grdScuole.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdScuole.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.grdScuole.Appearance.SelectedRow.Options.UseBackColor = True
        Me.grdScuole.Appearance.SelectedRow.Options.UseForeColor = True
        Me.grdScuole.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.grdScuole.Appearance.VertLine.Options.UseBackColor = True
        Me.grdScuole.CustomizationFormBounds = New System.Drawing.Rectangle(797, 497, 216, 178)
        Me.grdScuole.GridControl = Me.gridScuole
        Me.grdScuole.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdScuole.Name = "grdScuole"
        Me.grdScuole.OptionsBehavior.Editable = False
        Me.grdScuole.OptionsView.ColumnAutoWidth = False
        Me.grdScuole.OptionsView.EnableAppearanceEvenRow = True
        Me.grdScuole.OptionsView.EnableAppearanceOddRow = True
        Me.grdScuole.OptionsView.ShowGroupPanel = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(3, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(394, 23)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Elenco Scuole"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScuola
        '
        Me.lblScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblScuola.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblScuola.Location = New System.Drawing.Point(3, 1)
        Me.lblScuola.Name = "lblScuola"
        Me.lblScuola.Size = New System.Drawing.Size(552, 23)
        Me.lblScuola.TabIndex = 59
        Me.lblScuola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gridClassi
        '
        Me.gridClassi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridClassi.Location = New System.Drawing.Point(5, 27)
        Me.gridClassi.MainView = Me.grdClassi
        Me.gridClassi.Name = "gridClassi"
        Me.gridClassi.Size = New System.Drawing.Size(550, 481)
        Me.gridClassi.TabIndex = 58
        Me.gridClassi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdClassi})
        '
        'grdClassi
        '
        Me.grdClassi.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdClassi.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdClassi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Sezione, Me.Classe, Me.Spr, Me.Spe, Me.Descrizione})
        Me.grdClassi.GridControl = Me.gridClassi
        Me.grdClassi.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdClassi.Name = "grdClassi"
        Me.grdClassi.OptionsBehavior.Editable = False
        Me.grdClassi.OptionsView.ShowAutoFilterRow = True
        Me.grdClassi.OptionsView.ShowGroupPanel = False
        Me.grdClassi.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Sezione, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Classe, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Spr, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Spe, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'Sezione
        '
        Me.Sezione.AppearanceHeader.Options.UseTextOptions = True
        Me.Sezione.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Sezione.Caption = "Sez."
        Me.Sezione.FieldName = "Sez"
        Me.Sezione.Name = "Sezione"
        Me.Sezione.Visible = True
        Me.Sezione.VisibleIndex = 0
        Me.Sezione.Width = 42
        '
        'Classe
        '
        Me.Classe.AppearanceHeader.Options.UseTextOptions = True
        Me.Classe.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Classe.Caption = "Cls."
        Me.Classe.FieldName = "Classe"
        Me.Classe.Name = "Classe"
        Me.Classe.Visible = True
        Me.Classe.VisibleIndex = 1
        Me.Classe.Width = 42
        '
        'Spr
        '
        Me.Spr.Caption = "Spr"
        Me.Spr.FieldName = "CodSperimentazione"
        Me.Spr.Name = "Spr"
        Me.Spr.Visible = True
        Me.Spr.VisibleIndex = 2
        Me.Spr.Width = 42
        '
        'Spe
        '
        Me.Spe.Caption = "Spe"
        Me.Spe.FieldName = "CodSpecializzazione"
        Me.Spe.Name = "Spe"
        Me.Spe.OptionsColumn.ReadOnly = True
        Me.Spe.Visible = True
        Me.Spe.VisibleIndex = 3
        Me.Spe.Width = 40
        '
        'Descrizione
        '
        Me.Descrizione.Caption = "Descrizione"
        Me.Descrizione.FieldName = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Visible = True
        Me.Descrizione.VisibleIndex = 4
        Me.Descrizione.Width = 300
        '
        'btnSostituzione
        '
        Me.btnSostituzione.Image = My.Resources.Resources.printer32
        Me.btnSostituzione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSostituzione.Location = New System.Drawing.Point(704, 2)
        Me.btnSostituzione.Name = "btnSostituzione"
        Me.btnSostituzione.Size = New System.Drawing.Size(86, 65)
        Me.btnSostituzione.TabIndex = 59
        Me.btnSostituzione.Text = "Stampa a Sostituzione"
        Me.btnSostituzione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSostituzione.UseVisualStyleBackColor = True
        Me.btnSostituzione.Visible = False
        '
        'btnNuovaRicerca
        '
        Me.btnNuovaRicerca.Image = My.Resources.Resources.refresh32
        Me.btnNuovaRicerca.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuovaRicerca.Location = New System.Drawing.Point(792, 2)
        Me.btnNuovaRicerca.Name = "btnNuovaRicerca"
        Me.btnNuovaRicerca.Size = New System.Drawing.Size(86, 65)
        Me.btnNuovaRicerca.TabIndex = 60
        Me.btnNuovaRicerca.Text = "Nuova Ricerca"
        Me.btnNuovaRicerca.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuovaRicerca.UseVisualStyleBackColor = True
        '
        'cmbDataAdozioni
        '
        Me.cmbDataAdozioni.Location = New System.Drawing.Point(852, 127)
        Me.cmbDataAdozioni.Name = "cmbDataAdozioni"
        Me.cmbDataAdozioni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("cmbDataAdozioni.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.cmbDataAdozioni.Properties.NullText = "Inserire Data"
        Me.cmbDataAdozioni.Size = New System.Drawing.Size(101, 22)
        Me.cmbDataAdozioni.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(849, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Data Arrivo Adozioni"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Agenti"
        '
        'cmbAgenti
        '
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(12, 128)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(323, 21)
        Me.cmbAgenti.TabIndex = 64
        '
        'XfrmAdozioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 682)
        Me.Controls.Add(Me.cmbAgenti)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbDataAdozioni)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnNuovaRicerca)
        Me.Controls.Add(Me.btnSostituzione)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnStampaTutto)
        Me.Controls.Add(Me.btnStampaClasse)
        Me.Controls.Add(Me.btnStampaScuola)
        Me.Controls.Add(Me.btnCerca)
        Me.Controls.Add(Me.txtCodiceScuola)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTipoScuola)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbComune)
        Me.Controls.Add(Me.cmbProvince)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkRaggruppamento)
        Me.Controls.Add(Me.chkNonStampate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "XfrmAdozioni"
        Me.Text = "Visualizza/Stampa Adozioni"
        CType(Me.txtTipoScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gridScuole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdScuole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridClassi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdClassi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDataAdozioni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkNonStampate As System.Windows.Forms.CheckBox
    Friend WithEvents chkRaggruppamento As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbProvince As System.Windows.Forms.ComboBox
    Friend WithEvents cmbComune As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTipoScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    Friend WithEvents btnStampaScuola As System.Windows.Forms.Button
    Friend WithEvents btnStampaClasse As System.Windows.Forms.Button
    Friend WithEvents btnStampaTutto As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCopertina As System.Windows.Forms.CheckBox
    Friend WithEvents rdTipoStampa As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents NomeSede As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gridScuole As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdScuole As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblScuola As System.Windows.Forms.Label
    Friend WithEvents gridClassi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdClassi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Sezione As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Classe As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Spr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Spe As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Descrizione As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnSostituzione As System.Windows.Forms.Button
    Friend WithEvents btnNuovaRicerca As System.Windows.Forms.Button
    Friend WithEvents cmbDataAdozioni As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
End Class
