Partial Class XfrmStampaProvvigioni
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlDisciplina = New System.Windows.Forms.Panel()
        Me.rdTipoDisciplina3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoDisciplina2 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoDisciplina1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbDisciplina3 = New System.Windows.Forms.ComboBox()
        Me.cmbDisciplina2 = New System.Windows.Forms.ComboBox()
        Me.cmbDisciplina1 = New System.Windows.Forms.ComboBox()
        Me.btnAddDisciplina = New System.Windows.Forms.Button()
        Me.pnlProvincia = New System.Windows.Forms.Panel()
        Me.rdTipoProvincia3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoProvincia2 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbProvincia3 = New System.Windows.Forms.ComboBox()
        Me.cmbProvincia2 = New System.Windows.Forms.ComboBox()
        Me.rdTipoProvincia1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbProvincia1 = New System.Windows.Forms.ComboBox()
        Me.btnAddProvincia = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlEditori = New System.Windows.Forms.Panel()
        Me.rdEditori3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdEditori2 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbEditore3 = New System.Windows.Forms.ComboBox()
        Me.cmbEditore2 = New System.Windows.Forms.ComboBox()
        Me.rdEditori1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbEditore1 = New System.Windows.Forms.ComboBox()
        Me.lblTotEditori = New System.Windows.Forms.Label()
        Me.pnlTipoScuola = New System.Windows.Forms.Panel()
        Me.lblClasse3 = New System.Windows.Forms.Label()
        Me.lblClasse2 = New System.Windows.Forms.Label()
        Me.lblClasse1 = New System.Windows.Forms.Label()
        Me.rdTipoScuola3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoScuola2 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoScuola1 = New DevExpress.XtraEditors.RadioGroup()
        Me.txtClasse3 = New System.Windows.Forms.TextBox()
        Me.txtClasse2 = New System.Windows.Forms.TextBox()
        Me.txtClasse1 = New System.Windows.Forms.TextBox()
        Me.cmbTipoScuola3 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoScuola2 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoScuola1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlISBN = New System.Windows.Forms.Panel()
        Me.rdISBN3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdISBN2 = New DevExpress.XtraEditors.RadioGroup()
        Me.txtISBN3 = New System.Windows.Forms.TextBox()
        Me.txtISBN2 = New System.Windows.Forms.TextBox()
        Me.txtISBN1 = New System.Windows.Forms.TextBox()
        Me.rdISBN1 = New DevExpress.XtraEditors.RadioGroup()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnDuplica = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbAgente = New System.Windows.Forms.ComboBox()
        Me.btnAddScuole = New System.Windows.Forms.Button()
        Me.btnEditori = New System.Windows.Forms.Button()
        Me.btnISBN = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.numProvvigioneSU = New System.Windows.Forms.NumericUpDown()
        Me.numProvvigioneMM = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numProvvigioneEE = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkPossesso = New System.Windows.Forms.CheckBox()
        Me.numPercentuale = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotDiscipline = New System.Windows.Forms.Label()
        Me.lblTotISBN = New System.Windows.Forms.Label()
        Me.lblTotProvincie = New System.Windows.Forms.Label()
        Me.lblTotScuole = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdTipoAgente = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTrattenuta = New DevExpress.XtraEditors.RadioGroup()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rdDefiscalizzazione = New DevExpress.XtraEditors.RadioGroup()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlDisciplina.SuspendLayout()
        CType(Me.rdTipoDisciplina3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoDisciplina2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoDisciplina1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProvincia.SuspendLayout()
        CType(Me.rdTipoProvincia3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoProvincia2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoProvincia1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditori.SuspendLayout()
        CType(Me.rdEditori3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdEditori2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdEditori1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTipoScuola.SuspendLayout()
        CType(Me.rdTipoScuola3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoScuola2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoScuola1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlISBN.SuspendLayout()
        CType(Me.rdISBN3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdISBN2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdISBN1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numProvvigioneSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProvvigioneMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProvvigioneEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPercentuale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.rdTipoAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTrattenuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdDefiscalizzazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDisciplina
        '
        Me.pnlDisciplina.AutoScroll = True
        Me.pnlDisciplina.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlDisciplina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDisciplina.Controls.Add(Me.rdTipoDisciplina3)
        Me.pnlDisciplina.Controls.Add(Me.rdTipoDisciplina2)
        Me.pnlDisciplina.Controls.Add(Me.rdTipoDisciplina1)
        Me.pnlDisciplina.Controls.Add(Me.cmbDisciplina3)
        Me.pnlDisciplina.Controls.Add(Me.cmbDisciplina2)
        Me.pnlDisciplina.Controls.Add(Me.cmbDisciplina1)
        Me.pnlDisciplina.Location = New System.Drawing.Point(11, 65)
        Me.pnlDisciplina.Name = "pnlDisciplina"
        Me.pnlDisciplina.Size = New System.Drawing.Size(429, 105)
        Me.pnlDisciplina.TabIndex = 0
        '
        'rdTipoDisciplina3
        '
        Me.rdTipoDisciplina3.Location = New System.Drawing.Point(281, 50)
        Me.rdTipoDisciplina3.Name = "rdTipoDisciplina3"
        Me.rdTipoDisciplina3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoDisciplina3.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoDisciplina3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoDisciplina3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoDisciplina3.Size = New System.Drawing.Size(118, 21)
        Me.rdTipoDisciplina3.TabIndex = 9
        '
        'rdTipoDisciplina2
        '
        Me.rdTipoDisciplina2.Location = New System.Drawing.Point(281, 27)
        Me.rdTipoDisciplina2.Name = "rdTipoDisciplina2"
        Me.rdTipoDisciplina2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoDisciplina2.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoDisciplina2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoDisciplina2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoDisciplina2.Size = New System.Drawing.Size(118, 19)
        Me.rdTipoDisciplina2.TabIndex = 8
        '
        'rdTipoDisciplina1
        '
        Me.rdTipoDisciplina1.Location = New System.Drawing.Point(281, 4)
        Me.rdTipoDisciplina1.Name = "rdTipoDisciplina1"
        Me.rdTipoDisciplina1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoDisciplina1.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoDisciplina1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoDisciplina1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoDisciplina1.Size = New System.Drawing.Size(118, 21)
        Me.rdTipoDisciplina1.TabIndex = 5
        '
        'cmbDisciplina3
        '
        Me.cmbDisciplina3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDisciplina3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDisciplina3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisciplina3.FormattingEnabled = True
        Me.cmbDisciplina3.Location = New System.Drawing.Point(3, 50)
        Me.cmbDisciplina3.Name = "cmbDisciplina3"
        Me.cmbDisciplina3.Size = New System.Drawing.Size(272, 21)
        Me.cmbDisciplina3.Sorted = True
        Me.cmbDisciplina3.TabIndex = 7
        '
        'cmbDisciplina2
        '
        Me.cmbDisciplina2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDisciplina2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDisciplina2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisciplina2.FormattingEnabled = True
        Me.cmbDisciplina2.Location = New System.Drawing.Point(3, 27)
        Me.cmbDisciplina2.Name = "cmbDisciplina2"
        Me.cmbDisciplina2.Size = New System.Drawing.Size(272, 21)
        Me.cmbDisciplina2.Sorted = True
        Me.cmbDisciplina2.TabIndex = 6
        '
        'cmbDisciplina1
        '
        Me.cmbDisciplina1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDisciplina1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDisciplina1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisciplina1.FormattingEnabled = True
        Me.cmbDisciplina1.Location = New System.Drawing.Point(3, 4)
        Me.cmbDisciplina1.Name = "cmbDisciplina1"
        Me.cmbDisciplina1.Size = New System.Drawing.Size(272, 21)
        Me.cmbDisciplina1.Sorted = True
        Me.cmbDisciplina1.TabIndex = 5
        '
        'btnAddDisciplina
        '
        Me.btnAddDisciplina.Location = New System.Drawing.Point(65, 41)
        Me.btnAddDisciplina.Name = "btnAddDisciplina"
        Me.btnAddDisciplina.Size = New System.Drawing.Size(37, 22)
        Me.btnAddDisciplina.TabIndex = 4
        Me.btnAddDisciplina.Text = "Add"
        Me.btnAddDisciplina.UseVisualStyleBackColor = True
        '
        'pnlProvincia
        '
        Me.pnlProvincia.AutoScroll = True
        Me.pnlProvincia.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlProvincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProvincia.Controls.Add(Me.rdTipoProvincia3)
        Me.pnlProvincia.Controls.Add(Me.rdTipoProvincia2)
        Me.pnlProvincia.Controls.Add(Me.cmbProvincia3)
        Me.pnlProvincia.Controls.Add(Me.cmbProvincia2)
        Me.pnlProvincia.Controls.Add(Me.rdTipoProvincia1)
        Me.pnlProvincia.Controls.Add(Me.cmbProvincia1)
        Me.pnlProvincia.Location = New System.Drawing.Point(450, 65)
        Me.pnlProvincia.Name = "pnlProvincia"
        Me.pnlProvincia.Size = New System.Drawing.Size(370, 105)
        Me.pnlProvincia.TabIndex = 1
        '
        'rdTipoProvincia3
        '
        Me.rdTipoProvincia3.Location = New System.Drawing.Point(214, 48)
        Me.rdTipoProvincia3.Name = "rdTipoProvincia3"
        Me.rdTipoProvincia3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoProvincia3.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoProvincia3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoProvincia3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoProvincia3.Size = New System.Drawing.Size(126, 22)
        Me.rdTipoProvincia3.TabIndex = 14
        '
        'rdTipoProvincia2
        '
        Me.rdTipoProvincia2.Location = New System.Drawing.Point(214, 27)
        Me.rdTipoProvincia2.Name = "rdTipoProvincia2"
        Me.rdTipoProvincia2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoProvincia2.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoProvincia2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoProvincia2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoProvincia2.Size = New System.Drawing.Size(126, 22)
        Me.rdTipoProvincia2.TabIndex = 13
        '
        'cmbProvincia3
        '
        Me.cmbProvincia3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProvincia3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProvincia3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvincia3.FormattingEnabled = True
        Me.cmbProvincia3.Location = New System.Drawing.Point(3, 49)
        Me.cmbProvincia3.Name = "cmbProvincia3"
        Me.cmbProvincia3.Size = New System.Drawing.Size(203, 21)
        Me.cmbProvincia3.Sorted = True
        Me.cmbProvincia3.TabIndex = 12
        '
        'cmbProvincia2
        '
        Me.cmbProvincia2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProvincia2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProvincia2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvincia2.FormattingEnabled = True
        Me.cmbProvincia2.Location = New System.Drawing.Point(3, 26)
        Me.cmbProvincia2.Name = "cmbProvincia2"
        Me.cmbProvincia2.Size = New System.Drawing.Size(203, 21)
        Me.cmbProvincia2.Sorted = True
        Me.cmbProvincia2.TabIndex = 11
        '
        'rdTipoProvincia1
        '
        Me.rdTipoProvincia1.Location = New System.Drawing.Point(214, 5)
        Me.rdTipoProvincia1.Name = "rdTipoProvincia1"
        Me.rdTipoProvincia1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoProvincia1.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoProvincia1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoProvincia1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoProvincia1.Size = New System.Drawing.Size(126, 22)
        Me.rdTipoProvincia1.TabIndex = 7
        '
        'cmbProvincia1
        '
        Me.cmbProvincia1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProvincia1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProvincia1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvincia1.FormattingEnabled = True
        Me.cmbProvincia1.Location = New System.Drawing.Point(3, 3)
        Me.cmbProvincia1.Name = "cmbProvincia1"
        Me.cmbProvincia1.Size = New System.Drawing.Size(203, 21)
        Me.cmbProvincia1.Sorted = True
        Me.cmbProvincia1.TabIndex = 6
        '
        'btnAddProvincia
        '
        Me.btnAddProvincia.Location = New System.Drawing.Point(514, 42)
        Me.btnAddProvincia.Name = "btnAddProvincia"
        Me.btnAddProvincia.Size = New System.Drawing.Size(37, 22)
        Me.btnAddProvincia.TabIndex = 4
        Me.btnAddProvincia.Text = "Add"
        Me.btnAddProvincia.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Discipline"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(449, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Provincia"
        '
        'pnlEditori
        '
        Me.pnlEditori.AutoScroll = True
        Me.pnlEditori.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlEditori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEditori.Controls.Add(Me.rdEditori3)
        Me.pnlEditori.Controls.Add(Me.rdEditori2)
        Me.pnlEditori.Controls.Add(Me.cmbEditore3)
        Me.pnlEditori.Controls.Add(Me.cmbEditore2)
        Me.pnlEditori.Controls.Add(Me.rdEditori1)
        Me.pnlEditori.Controls.Add(Me.cmbEditore1)
        Me.pnlEditori.Location = New System.Drawing.Point(11, 197)
        Me.pnlEditori.Name = "pnlEditori"
        Me.pnlEditori.Size = New System.Drawing.Size(433, 105)
        Me.pnlEditori.TabIndex = 6
        '
        'rdEditori3
        '
        Me.rdEditori3.Location = New System.Drawing.Point(286, 48)
        Me.rdEditori3.Name = "rdEditori3"
        Me.rdEditori3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdEditori3.Properties.Appearance.Options.UseBackColor = True
        Me.rdEditori3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdEditori3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdEditori3.Size = New System.Drawing.Size(113, 22)
        Me.rdEditori3.TabIndex = 21
        '
        'rdEditori2
        '
        Me.rdEditori2.Location = New System.Drawing.Point(286, 26)
        Me.rdEditori2.Name = "rdEditori2"
        Me.rdEditori2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdEditori2.Properties.Appearance.Options.UseBackColor = True
        Me.rdEditori2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdEditori2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdEditori2.Size = New System.Drawing.Size(113, 22)
        Me.rdEditori2.TabIndex = 20
        '
        'cmbEditore3
        '
        Me.cmbEditore3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbEditore3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEditore3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditore3.FormattingEnabled = True
        Me.cmbEditore3.Location = New System.Drawing.Point(3, 48)
        Me.cmbEditore3.Name = "cmbEditore3"
        Me.cmbEditore3.Size = New System.Drawing.Size(276, 21)
        Me.cmbEditore3.TabIndex = 19
        '
        'cmbEditore2
        '
        Me.cmbEditore2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbEditore2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEditore2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditore2.FormattingEnabled = True
        Me.cmbEditore2.Location = New System.Drawing.Point(3, 25)
        Me.cmbEditore2.Name = "cmbEditore2"
        Me.cmbEditore2.Size = New System.Drawing.Size(276, 21)
        Me.cmbEditore2.TabIndex = 18
        '
        'rdEditori1
        '
        Me.rdEditori1.Location = New System.Drawing.Point(286, 3)
        Me.rdEditori1.Name = "rdEditori1"
        Me.rdEditori1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdEditori1.Properties.Appearance.Options.UseBackColor = True
        Me.rdEditori1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdEditori1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdEditori1.Size = New System.Drawing.Size(113, 22)
        Me.rdEditori1.TabIndex = 14
        '
        'cmbEditore1
        '
        Me.cmbEditore1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbEditore1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEditore1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditore1.FormattingEnabled = True
        Me.cmbEditore1.Location = New System.Drawing.Point(3, 2)
        Me.cmbEditore1.Name = "cmbEditore1"
        Me.cmbEditore1.Size = New System.Drawing.Size(276, 21)
        Me.cmbEditore1.TabIndex = 13
        '
        'lblTotEditori
        '
        Me.lblTotEditori.AutoSize = True
        Me.lblTotEditori.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotEditori.Location = New System.Drawing.Point(112, 179)
        Me.lblTotEditori.Name = "lblTotEditori"
        Me.lblTotEditori.Size = New System.Drawing.Size(63, 13)
        Me.lblTotEditori.TabIndex = 22
        Me.lblTotEditori.Text = "N° Filtri: (3)"
        '
        'pnlTipoScuola
        '
        Me.pnlTipoScuola.AutoScroll = True
        Me.pnlTipoScuola.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlTipoScuola.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTipoScuola.Controls.Add(Me.lblClasse3)
        Me.pnlTipoScuola.Controls.Add(Me.lblClasse2)
        Me.pnlTipoScuola.Controls.Add(Me.lblClasse1)
        Me.pnlTipoScuola.Controls.Add(Me.rdTipoScuola3)
        Me.pnlTipoScuola.Controls.Add(Me.rdTipoScuola2)
        Me.pnlTipoScuola.Controls.Add(Me.rdTipoScuola1)
        Me.pnlTipoScuola.Controls.Add(Me.txtClasse3)
        Me.pnlTipoScuola.Controls.Add(Me.txtClasse2)
        Me.pnlTipoScuola.Controls.Add(Me.txtClasse1)
        Me.pnlTipoScuola.Controls.Add(Me.cmbTipoScuola3)
        Me.pnlTipoScuola.Controls.Add(Me.cmbTipoScuola2)
        Me.pnlTipoScuola.Controls.Add(Me.cmbTipoScuola1)
        Me.pnlTipoScuola.Location = New System.Drawing.Point(10, 328)
        Me.pnlTipoScuola.Name = "pnlTipoScuola"
        Me.pnlTipoScuola.Size = New System.Drawing.Size(558, 105)
        Me.pnlTipoScuola.TabIndex = 7
        '
        'lblClasse3
        '
        Me.lblClasse3.AutoSize = True
        Me.lblClasse3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblClasse3.Location = New System.Drawing.Point(468, 53)
        Me.lblClasse3.Name = "lblClasse3"
        Me.lblClasse3.Size = New System.Drawing.Size(38, 13)
        Me.lblClasse3.TabIndex = 32
        Me.lblClasse3.Text = "Classe"
        '
        'lblClasse2
        '
        Me.lblClasse2.AutoSize = True
        Me.lblClasse2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblClasse2.Location = New System.Drawing.Point(468, 32)
        Me.lblClasse2.Name = "lblClasse2"
        Me.lblClasse2.Size = New System.Drawing.Size(38, 13)
        Me.lblClasse2.TabIndex = 31
        Me.lblClasse2.Text = "Classe"
        '
        'lblClasse1
        '
        Me.lblClasse1.AutoSize = True
        Me.lblClasse1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblClasse1.Location = New System.Drawing.Point(468, 9)
        Me.lblClasse1.Name = "lblClasse1"
        Me.lblClasse1.Size = New System.Drawing.Size(38, 13)
        Me.lblClasse1.TabIndex = 30
        Me.lblClasse1.Text = "Classe"
        '
        'rdTipoScuola3
        '
        Me.rdTipoScuola3.Location = New System.Drawing.Point(349, 50)
        Me.rdTipoScuola3.Name = "rdTipoScuola3"
        Me.rdTipoScuola3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoScuola3.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoScuola3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoScuola3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoScuola3.Size = New System.Drawing.Size(113, 20)
        Me.rdTipoScuola3.TabIndex = 28
        '
        'rdTipoScuola2
        '
        Me.rdTipoScuola2.Location = New System.Drawing.Point(349, 28)
        Me.rdTipoScuola2.Name = "rdTipoScuola2"
        Me.rdTipoScuola2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoScuola2.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoScuola2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoScuola2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoScuola2.Size = New System.Drawing.Size(113, 20)
        Me.rdTipoScuola2.TabIndex = 27
        '
        'rdTipoScuola1
        '
        Me.rdTipoScuola1.Location = New System.Drawing.Point(349, 5)
        Me.rdTipoScuola1.Name = "rdTipoScuola1"
        Me.rdTipoScuola1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoScuola1.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoScuola1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoScuola1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdTipoScuola1.Size = New System.Drawing.Size(113, 20)
        Me.rdTipoScuola1.TabIndex = 26
        '
        'txtClasse3
        '
        Me.txtClasse3.Location = New System.Drawing.Point(517, 49)
        Me.txtClasse3.Name = "txtClasse3"
        Me.txtClasse3.Size = New System.Drawing.Size(28, 21)
        Me.txtClasse3.TabIndex = 25
        '
        'txtClasse2
        '
        Me.txtClasse2.Location = New System.Drawing.Point(517, 27)
        Me.txtClasse2.Name = "txtClasse2"
        Me.txtClasse2.Size = New System.Drawing.Size(28, 21)
        Me.txtClasse2.TabIndex = 23
        '
        'txtClasse1
        '
        Me.txtClasse1.Location = New System.Drawing.Point(517, 5)
        Me.txtClasse1.Name = "txtClasse1"
        Me.txtClasse1.Size = New System.Drawing.Size(28, 21)
        Me.txtClasse1.TabIndex = 24
        '
        'cmbTipoScuola3
        '
        Me.cmbTipoScuola3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTipoScuola3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoScuola3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoScuola3.FormattingEnabled = True
        Me.cmbTipoScuola3.Location = New System.Drawing.Point(3, 49)
        Me.cmbTipoScuola3.Name = "cmbTipoScuola3"
        Me.cmbTipoScuola3.Size = New System.Drawing.Size(338, 21)
        Me.cmbTipoScuola3.Sorted = True
        Me.cmbTipoScuola3.TabIndex = 22
        '
        'cmbTipoScuola2
        '
        Me.cmbTipoScuola2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTipoScuola2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoScuola2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoScuola2.FormattingEnabled = True
        Me.cmbTipoScuola2.Location = New System.Drawing.Point(3, 26)
        Me.cmbTipoScuola2.Name = "cmbTipoScuola2"
        Me.cmbTipoScuola2.Size = New System.Drawing.Size(338, 21)
        Me.cmbTipoScuola2.Sorted = True
        Me.cmbTipoScuola2.TabIndex = 21
        '
        'cmbTipoScuola1
        '
        Me.cmbTipoScuola1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTipoScuola1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoScuola1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoScuola1.FormattingEnabled = True
        Me.cmbTipoScuola1.Location = New System.Drawing.Point(3, 3)
        Me.cmbTipoScuola1.Name = "cmbTipoScuola1"
        Me.cmbTipoScuola1.Size = New System.Drawing.Size(338, 21)
        Me.cmbTipoScuola1.Sorted = True
        Me.cmbTipoScuola1.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Editori"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tipo Scuola"
        '
        'pnlISBN
        '
        Me.pnlISBN.AutoScroll = True
        Me.pnlISBN.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.pnlISBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlISBN.Controls.Add(Me.rdISBN3)
        Me.pnlISBN.Controls.Add(Me.rdISBN2)
        Me.pnlISBN.Controls.Add(Me.txtISBN3)
        Me.pnlISBN.Controls.Add(Me.txtISBN2)
        Me.pnlISBN.Controls.Add(Me.txtISBN1)
        Me.pnlISBN.Controls.Add(Me.rdISBN1)
        Me.pnlISBN.Location = New System.Drawing.Point(450, 197)
        Me.pnlISBN.Name = "pnlISBN"
        Me.pnlISBN.Size = New System.Drawing.Size(370, 105)
        Me.pnlISBN.TabIndex = 10
        '
        'rdISBN3
        '
        Me.rdISBN3.Location = New System.Drawing.Point(214, 52)
        Me.rdISBN3.Name = "rdISBN3"
        Me.rdISBN3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdISBN3.Properties.Appearance.Options.UseBackColor = True
        Me.rdISBN3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdISBN3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdISBN3.Size = New System.Drawing.Size(121, 18)
        Me.rdISBN3.TabIndex = 15
        '
        'rdISBN2
        '
        Me.rdISBN2.Location = New System.Drawing.Point(214, 28)
        Me.rdISBN2.Name = "rdISBN2"
        Me.rdISBN2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdISBN2.Properties.Appearance.Options.UseBackColor = True
        Me.rdISBN2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdISBN2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdISBN2.Size = New System.Drawing.Size(121, 19)
        Me.rdISBN2.TabIndex = 14
        '
        'txtISBN3
        '
        Me.txtISBN3.Location = New System.Drawing.Point(3, 51)
        Me.txtISBN3.Name = "txtISBN3"
        Me.txtISBN3.Size = New System.Drawing.Size(182, 21)
        Me.txtISBN3.TabIndex = 13
        '
        'txtISBN2
        '
        Me.txtISBN2.Location = New System.Drawing.Point(3, 27)
        Me.txtISBN2.Name = "txtISBN2"
        Me.txtISBN2.Size = New System.Drawing.Size(182, 21)
        Me.txtISBN2.TabIndex = 12
        '
        'txtISBN1
        '
        Me.txtISBN1.Location = New System.Drawing.Point(3, 3)
        Me.txtISBN1.Name = "txtISBN1"
        Me.txtISBN1.Size = New System.Drawing.Size(182, 21)
        Me.txtISBN1.TabIndex = 11
        '
        'rdISBN1
        '
        Me.rdISBN1.Location = New System.Drawing.Point(214, 4)
        Me.rdISBN1.Name = "rdISBN1"
        Me.rdISBN1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdISBN1.Properties.Appearance.Options.UseBackColor = True
        Me.rdISBN1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdISBN1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        Me.rdISBN1.Size = New System.Drawing.Size(121, 19)
        Me.rdISBN1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(449, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Codici ISBN"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnDuplica)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.cmbAgente)
        Me.Panel3.Location = New System.Drawing.Point(10, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(810, 31)
        Me.Panel3.TabIndex = 12
        '
        'btnDuplica
        '
        Me.btnDuplica.Location = New System.Drawing.Point(425, 4)
        Me.btnDuplica.Name = "btnDuplica"
        Me.btnDuplica.Size = New System.Drawing.Size(115, 22)
        Me.btnDuplica.TabIndex = 8
        Me.btnDuplica.Text = "Duplica Condizioni"
        Me.btnDuplica.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "sub-Agente"
        '
        'cmbAgente
        '
        Me.cmbAgente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbAgente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgente.FormattingEnabled = True
        Me.cmbAgente.Location = New System.Drawing.Point(68, 4)
        Me.cmbAgente.Name = "cmbAgente"
        Me.cmbAgente.Size = New System.Drawing.Size(343, 21)
        Me.cmbAgente.TabIndex = 6
        '
        'btnAddScuole
        '
        Me.btnAddScuole.Location = New System.Drawing.Point(72, 306)
        Me.btnAddScuole.Name = "btnAddScuole"
        Me.btnAddScuole.Size = New System.Drawing.Size(37, 22)
        Me.btnAddScuole.TabIndex = 13
        Me.btnAddScuole.Text = "Add"
        Me.btnAddScuole.UseVisualStyleBackColor = True
        '
        'btnEditori
        '
        Me.btnEditori.Location = New System.Drawing.Point(69, 174)
        Me.btnEditori.Name = "btnEditori"
        Me.btnEditori.Size = New System.Drawing.Size(37, 22)
        Me.btnEditori.TabIndex = 14
        Me.btnEditori.Text = "Add"
        Me.btnEditori.UseVisualStyleBackColor = True
        '
        'btnISBN
        '
        Me.btnISBN.Location = New System.Drawing.Point(516, 175)
        Me.btnISBN.Name = "btnISBN"
        Me.btnISBN.Size = New System.Drawing.Size(37, 22)
        Me.btnISBN.TabIndex = 15
        Me.btnISBN.Text = "Add"
        Me.btnISBN.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(545, 478)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(139, 39)
        Me.btnNuovo.TabIndex = 21
        Me.btnNuovo.Text = "Azzera Pannello"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.save_332
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(403, 478)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(136, 39)
        Me.btnStampa.TabIndex = 20
        Me.btnStampa.Text = "Salva Pannello "
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(691, 478)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 39)
        Me.btnEsci.TabIndex = 19
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.numProvvigioneSU)
        Me.Panel1.Controls.Add(Me.numProvvigioneMM)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.numProvvigioneEE)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.chkPossesso)
        Me.Panel1.Controls.Add(Me.numPercentuale)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(575, 328)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(246, 105)
        Me.Panel1.TabIndex = 22
        '
        'numProvvigioneSU
        '
        Me.numProvvigioneSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneSU.DecimalPlaces = 1
        Me.numProvvigioneSU.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneSU.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numProvvigioneSU.Location = New System.Drawing.Point(192, 54)
        Me.numProvvigioneSU.Name = "numProvvigioneSU"
        Me.numProvvigioneSU.Size = New System.Drawing.Size(46, 24)
        Me.numProvvigioneSU.TabIndex = 35
        Me.numProvvigioneSU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numProvvigioneMM
        '
        Me.numProvvigioneMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneMM.DecimalPlaces = 1
        Me.numProvvigioneMM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneMM.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numProvvigioneMM.Location = New System.Drawing.Point(115, 54)
        Me.numProvvigioneMM.Name = "numProvvigioneMM"
        Me.numProvvigioneMM.Size = New System.Drawing.Size(46, 24)
        Me.numProvvigioneMM.TabIndex = 34
        Me.numProvvigioneMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(165, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 17)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "SU"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(86, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 17)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "MM"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "EE"
        '
        'numProvvigioneEE
        '
        Me.numProvvigioneEE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneEE.DecimalPlaces = 1
        Me.numProvvigioneEE.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneEE.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numProvvigioneEE.Location = New System.Drawing.Point(35, 53)
        Me.numProvvigioneEE.Name = "numProvvigioneEE"
        Me.numProvvigioneEE.Size = New System.Drawing.Size(46, 24)
        Me.numProvvigioneEE.TabIndex = 30
        Me.numProvvigioneEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 17)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "% Provvigionale"
        '
        'chkPossesso
        '
        Me.chkPossesso.AutoSize = True
        Me.chkPossesso.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPossesso.Location = New System.Drawing.Point(7, 83)
        Me.chkPossesso.Name = "chkPossesso"
        Me.chkPossesso.Size = New System.Drawing.Size(199, 17)
        Me.chkPossesso.TabIndex = 28
        Me.chkPossesso.Text = "Non in possesso da verifica manuale"
        Me.chkPossesso.UseVisualStyleBackColor = True
        '
        'numPercentuale
        '
        Me.numPercentuale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numPercentuale.DecimalPlaces = 1
        Me.numPercentuale.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numPercentuale.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numPercentuale.Location = New System.Drawing.Point(158, 4)
        Me.numPercentuale.Name = "numPercentuale"
        Me.numPercentuale.Size = New System.Drawing.Size(48, 24)
        Me.numPercentuale.TabIndex = 12
        Me.numPercentuale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(3, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "% Abbattimento Prezzo"
        '
        'lblTotDiscipline
        '
        Me.lblTotDiscipline.AutoSize = True
        Me.lblTotDiscipline.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotDiscipline.Location = New System.Drawing.Point(108, 46)
        Me.lblTotDiscipline.Name = "lblTotDiscipline"
        Me.lblTotDiscipline.Size = New System.Drawing.Size(63, 13)
        Me.lblTotDiscipline.TabIndex = 23
        Me.lblTotDiscipline.Text = "N° Filtri: (3)"
        '
        'lblTotISBN
        '
        Me.lblTotISBN.AutoSize = True
        Me.lblTotISBN.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotISBN.Location = New System.Drawing.Point(566, 179)
        Me.lblTotISBN.Name = "lblTotISBN"
        Me.lblTotISBN.Size = New System.Drawing.Size(63, 13)
        Me.lblTotISBN.TabIndex = 24
        Me.lblTotISBN.Text = "N° Filtri: (3)"
        '
        'lblTotProvincie
        '
        Me.lblTotProvincie.AutoSize = True
        Me.lblTotProvincie.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotProvincie.Location = New System.Drawing.Point(564, 44)
        Me.lblTotProvincie.Name = "lblTotProvincie"
        Me.lblTotProvincie.Size = New System.Drawing.Size(63, 13)
        Me.lblTotProvincie.TabIndex = 25
        Me.lblTotProvincie.Text = "N° Filtri: (3)"
        '
        'lblTotScuole
        '
        Me.lblTotScuole.AutoSize = True
        Me.lblTotScuole.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotScuole.Location = New System.Drawing.Point(115, 312)
        Me.lblTotScuole.Name = "lblTotScuole"
        Me.lblTotScuole.Size = New System.Drawing.Size(63, 13)
        Me.lblTotScuole.TabIndex = 26
        Me.lblTotScuole.Text = "N° Filtri: (3)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(8, 502)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 17)
        Me.Label8.TabIndex = 27
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rdTipoAgente)
        Me.Panel2.Controls.Add(Me.rdTrattenuta)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.rdDefiscalizzazione)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(11, 439)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(810, 33)
        Me.Panel2.TabIndex = 28
        '
        'rdTipoAgente
        '
        Me.rdTipoAgente.EditValue = CType(1S, Short)
        Me.rdTipoAgente.Enabled = False
        Me.rdTipoAgente.Location = New System.Drawing.Point(579, 3)
        Me.rdTipoAgente.Name = "rdTipoAgente"
        Me.rdTipoAgente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoAgente.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoAgente.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoAgente.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "Monomandatario"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Plurimandatario")})
        Me.rdTipoAgente.Size = New System.Drawing.Size(217, 21)
        Me.rdTipoAgente.TabIndex = 22
        '
        'rdTrattenuta
        '
        Me.rdTrattenuta.EditValue = CType(0S, Short)
        Me.rdTrattenuta.Location = New System.Drawing.Point(499, 3)
        Me.rdTrattenuta.Name = "rdTrattenuta"
        Me.rdTrattenuta.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTrattenuta.Properties.Appearance.Options.UseBackColor = True
        Me.rdTrattenuta.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTrattenuta.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "No"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Si")})
        Me.rdTrattenuta.Size = New System.Drawing.Size(76, 21)
        Me.rdTrattenuta.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(284, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Con trattenuta previdenziale RAS/Enasarco"
        '
        'rdDefiscalizzazione
        '
        Me.rdDefiscalizzazione.EditValue = CType(0S, Short)
        Me.rdDefiscalizzazione.Location = New System.Drawing.Point(176, 2)
        Me.rdDefiscalizzazione.Name = "rdDefiscalizzazione"
        Me.rdDefiscalizzazione.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdDefiscalizzazione.Properties.Appearance.Options.UseBackColor = True
        Me.rdDefiscalizzazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdDefiscalizzazione.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "No"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Si")})
        Me.rdDefiscalizzazione.Size = New System.Drawing.Size(75, 21)
        Me.rdDefiscalizzazione.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Defiscalizzazione prezzi copertina"
        '
        'XfrmStampaProvvigioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 526)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTotScuole)
        Me.Controls.Add(Me.lblTotProvincie)
        Me.Controls.Add(Me.lblTotISBN)
        Me.Controls.Add(Me.lblTotDiscipline)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.lblTotEditori)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnISBN)
        Me.Controls.Add(Me.btnEditori)
        Me.Controls.Add(Me.btnAddScuole)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pnlISBN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pnlTipoScuola)
        Me.Controls.Add(Me.pnlEditori)
        Me.Controls.Add(Me.btnAddProvincia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlProvincia)
        Me.Controls.Add(Me.btnAddDisciplina)
        Me.Controls.Add(Me.pnlDisciplina)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "XfrmStampaProvvigioni"
        Me.Text = "Pannello Provvigioni"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlDisciplina.ResumeLayout(False)
        CType(Me.rdTipoDisciplina3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoDisciplina2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoDisciplina1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProvincia.ResumeLayout(False)
        CType(Me.rdTipoProvincia3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoProvincia2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoProvincia1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEditori.ResumeLayout(False)
        CType(Me.rdEditori3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdEditori2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdEditori1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTipoScuola.ResumeLayout(False)
        Me.pnlTipoScuola.PerformLayout()
        CType(Me.rdTipoScuola3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoScuola2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoScuola1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlISBN.ResumeLayout(False)
        Me.pnlISBN.PerformLayout()
        CType(Me.rdISBN3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdISBN2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdISBN1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numProvvigioneSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProvvigioneMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProvvigioneEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPercentuale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.rdTipoAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTrattenuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdDefiscalizzazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
