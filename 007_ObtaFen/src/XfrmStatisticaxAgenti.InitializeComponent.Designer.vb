Imports DevExpress.XtraEditors.Controls

Partial Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmStatisticaxAgenti))
        Me.grpTipo = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rdTipoStampa2 = New System.Windows.Forms.RadioButton()
        Me.rdTipoStampa1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkSaltoPagina = New System.Windows.Forms.CheckBox()
        Me.cmbAgenti = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdTipoAdozione4 = New System.Windows.Forms.RadioButton()
        Me.rdTipoAdozione2 = New System.Windows.Forms.RadioButton()
        Me.rdTipoAdozione3 = New System.Windows.Forms.RadioButton()
        Me.rdTipoAdozione1 = New System.Windows.Forms.RadioButton()
        Me.grpExport = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpAltriDati = New System.Windows.Forms.GroupBox()
        Me.numProvvigioneSU = New System.Windows.Forms.NumericUpDown()
        Me.numProvvigioneMM = New System.Windows.Forms.NumericUpDown()
        Me.rdTipoAgente = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTrattenuta = New DevExpress.XtraEditors.RadioGroup()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rdDefiscalizzazione = New DevExpress.XtraEditors.RadioGroup()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numProvvigioneEE = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlDisciplina = New System.Windows.Forms.Panel()
        Me.rdTipoDisciplina3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoDisciplina2 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoDisciplina1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbDisciplina3 = New System.Windows.Forms.ComboBox()
        Me.cmbDisciplina2 = New System.Windows.Forms.ComboBox()
        Me.cmbDisciplina1 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkPossesso = New System.Windows.Forms.CheckBox()
        Me.numPercentuale = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotScuole = New System.Windows.Forms.Label()
        Me.btnAddScuole = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.lblTotISBN = New System.Windows.Forms.Label()
        Me.btnISBN = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlISBN = New System.Windows.Forms.Panel()
        Me.rdISBN3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdISBN2 = New DevExpress.XtraEditors.RadioGroup()
        Me.txtISBN3 = New System.Windows.Forms.TextBox()
        Me.txtISBN2 = New System.Windows.Forms.TextBox()
        Me.txtISBN1 = New System.Windows.Forms.TextBox()
        Me.rdISBN1 = New DevExpress.XtraEditors.RadioGroup()
        Me.lblTotEditori = New System.Windows.Forms.Label()
        Me.btnEditori = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlEditori = New System.Windows.Forms.Panel()
        Me.rdEditori3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdEditori2 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbEditore3 = New System.Windows.Forms.ComboBox()
        Me.cmbEditore2 = New System.Windows.Forms.ComboBox()
        Me.rdEditori1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbEditore1 = New System.Windows.Forms.ComboBox()
        Me.lblTotProvincie = New System.Windows.Forms.Label()
        Me.btnAddProvincia = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlProvincia = New System.Windows.Forms.Panel()
        Me.rdTipoProvincia3 = New DevExpress.XtraEditors.RadioGroup()
        Me.rdTipoProvincia2 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbProvincia3 = New System.Windows.Forms.ComboBox()
        Me.cmbProvincia2 = New System.Windows.Forms.ComboBox()
        Me.rdTipoProvincia1 = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbProvincia1 = New System.Windows.Forms.ComboBox()
        Me.lblTotDiscipline = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddDisciplina = New System.Windows.Forms.Button()
        Me.btnRemoveCeck = New System.Windows.Forms.Button()
        Me.btnAddCeck = New System.Windows.Forms.Button()
        Me.chkCampi = New System.Windows.Forms.CheckedListBox()
        Me.btnEseguiEsport = New System.Windows.Forms.Button()
        Me.btnChiudiExport = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.grpTipo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpExport.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpAltriDati.SuspendLayout()
        CType(Me.numProvvigioneSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProvvigioneMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTrattenuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdDefiscalizzazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProvvigioneEE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDisciplina.SuspendLayout()
        CType(Me.rdTipoDisciplina3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoDisciplina2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoDisciplina1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.numPercentuale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTipoScuola.SuspendLayout()
        CType(Me.rdTipoScuola3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoScuola2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoScuola1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlISBN.SuspendLayout()
        CType(Me.rdISBN3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdISBN2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdISBN1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditori.SuspendLayout()
        CType(Me.rdEditori3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdEditori2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdEditori1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProvincia.SuspendLayout()
        CType(Me.rdTipoProvincia3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoProvincia2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoProvincia1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpTipo
        '
        Me.grpTipo.Controls.Add(Me.Label10)
        Me.grpTipo.Controls.Add(Me.rdTipoStampa2)
        Me.grpTipo.Controls.Add(Me.rdTipoStampa1)
        Me.grpTipo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTipo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTipo.Location = New System.Drawing.Point(14, 22)
        Me.grpTipo.Name = "grpTipo"
        Me.grpTipo.Size = New System.Drawing.Size(615, 104)
        Me.grpTipo.TabIndex = 0
        Me.grpTipo.TabStop = False
        Me.grpTipo.Text = "Tipo Riepilogo Provvigionale"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(578, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "N.B. I dati in output sono coerenti con i criteri stabiliti nel pannello provvigio" & _
            "ni per ciascun sub-Agente"
        '
        'rdTipoStampa2
        '
        Me.rdTipoStampa2.AutoSize = True
        Me.rdTipoStampa2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTipoStampa2.Location = New System.Drawing.Point(347, 42)
        Me.rdTipoStampa2.Name = "rdTipoStampa2"
        Me.rdTipoStampa2.Size = New System.Drawing.Size(212, 27)
        Me.rdTipoStampa2.TabIndex = 1
        Me.rdTipoStampa2.Text = "Provvigioni per Scuola"
        Me.rdTipoStampa2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa2.UseVisualStyleBackColor = True
        '
        'rdTipoStampa1
        '
        Me.rdTipoStampa1.AutoSize = True
        Me.rdTipoStampa1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa1.Checked = True
        Me.rdTipoStampa1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTipoStampa1.Location = New System.Drawing.Point(63, 42)
        Me.rdTipoStampa1.Name = "rdTipoStampa1"
        Me.rdTipoStampa1.Size = New System.Drawing.Size(216, 27)
        Me.rdTipoStampa1.TabIndex = 0
        Me.rdTipoStampa1.TabStop = True
        Me.rdTipoStampa1.Text = "Provvigioni per Editore"
        Me.rdTipoStampa1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSaltoPagina)
        Me.GroupBox1.Controls.Add(Me.cmbAgenti)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(291, 96)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seleziona sub-Agente"
        '
        'chkSaltoPagina
        '
        Me.chkSaltoPagina.AutoSize = True
        Me.chkSaltoPagina.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaltoPagina.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.chkSaltoPagina.Location = New System.Drawing.Point(6, 54)
        Me.chkSaltoPagina.Name = "chkSaltoPagina"
        Me.chkSaltoPagina.Size = New System.Drawing.Size(246, 21)
        Me.chkSaltoPagina.TabIndex = 44
        Me.chkSaltoPagina.Text = "Salto pagina per cambio sub-agente"
        Me.chkSaltoPagina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaltoPagina.UseVisualStyleBackColor = True
        '
        'cmbAgenti
        '
        Me.cmbAgenti.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbAgenti.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(6, 24)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(270, 21)
        Me.cmbAgenti.TabIndex = 43
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdTipoAdozione4)
        Me.GroupBox2.Controls.Add(Me.rdTipoAdozione2)
        Me.GroupBox2.Controls.Add(Me.rdTipoAdozione3)
        Me.GroupBox2.Controls.Add(Me.rdTipoAdozione1)
        Me.GroupBox2.Location = New System.Drawing.Point(314, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(316, 96)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo Adozione"
        '
        'rdTipoAdozione4
        '
        Me.rdTipoAdozione4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoAdozione4.Location = New System.Drawing.Point(183, 28)
        Me.rdTipoAdozione4.Name = "rdTipoAdozione4"
        Me.rdTipoAdozione4.Size = New System.Drawing.Size(104, 17)
        Me.rdTipoAdozione4.TabIndex = 3
        Me.rdTipoAdozione4.Text = "Nuova Adozione"
        Me.rdTipoAdozione4.UseVisualStyleBackColor = True
        '
        'rdTipoAdozione2
        '
        Me.rdTipoAdozione2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoAdozione2.Checked = True
        Me.rdTipoAdozione2.Location = New System.Drawing.Point(82, 25)
        Me.rdTipoAdozione2.Name = "rdTipoAdozione2"
        Me.rdTipoAdozione2.Size = New System.Drawing.Size(80, 20)
        Me.rdTipoAdozione2.TabIndex = 2
        Me.rdTipoAdozione2.TabStop = True
        Me.rdTipoAdozione2.Text = "Inizio Ciclo"
        Me.rdTipoAdozione2.UseVisualStyleBackColor = True
        '
        'rdTipoAdozione3
        '
        Me.rdTipoAdozione3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoAdozione3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTipoAdozione3.Location = New System.Drawing.Point(7, 54)
        Me.rdTipoAdozione3.Name = "rdTipoAdozione3"
        Me.rdTipoAdozione3.Size = New System.Drawing.Size(232, 19)
        Me.rdTipoAdozione3.TabIndex = 1
        Me.rdTipoAdozione3.Text = "Non in Possesso da Verifica Manuale"
        Me.rdTipoAdozione3.UseVisualStyleBackColor = True
        '
        'rdTipoAdozione1
        '
        Me.rdTipoAdozione1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoAdozione1.Location = New System.Drawing.Point(7, 21)
        Me.rdTipoAdozione1.Name = "rdTipoAdozione1"
        Me.rdTipoAdozione1.Size = New System.Drawing.Size(56, 24)
        Me.rdTipoAdozione1.TabIndex = 0
        Me.rdTipoAdozione1.Text = "Tutti"
        Me.rdTipoAdozione1.UseVisualStyleBackColor = True
        '
        'grpExport
        '
        Me.grpExport.Controls.Add(Me.Panel1)
        Me.grpExport.Controls.Add(Me.btnRemoveCeck)
        Me.grpExport.Controls.Add(Me.btnAddCeck)
        Me.grpExport.Controls.Add(Me.chkCampi)
        Me.grpExport.Controls.Add(Me.btnEseguiEsport)
        Me.grpExport.Controls.Add(Me.btnChiudiExport)
        Me.grpExport.Location = New System.Drawing.Point(6, 2)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Size = New System.Drawing.Size(630, 346)
        Me.grpExport.TabIndex = 22
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Selezionare i campi da Esportare"
        Me.grpExport.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.grpAltriDati)
        Me.Panel1.Controls.Add(Me.pnlDisciplina)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lblTotScuole)
        Me.Panel1.Controls.Add(Me.btnAddScuole)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.pnlTipoScuola)
        Me.Panel1.Controls.Add(Me.lblTotISBN)
        Me.Panel1.Controls.Add(Me.btnISBN)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.pnlISBN)
        Me.Panel1.Controls.Add(Me.lblTotEditori)
        Me.Panel1.Controls.Add(Me.btnEditori)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.pnlEditori)
        Me.Panel1.Controls.Add(Me.lblTotProvincie)
        Me.Panel1.Controls.Add(Me.btnAddProvincia)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pnlProvincia)
        Me.Panel1.Controls.Add(Me.lblTotDiscipline)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnAddDisciplina)
        Me.Panel1.Location = New System.Drawing.Point(390, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(359, 90)
        Me.Panel1.TabIndex = 23
        Me.Panel1.Visible = False
        '
        'grpAltriDati
        '
        Me.grpAltriDati.Controls.Add(Me.numProvvigioneSU)
        Me.grpAltriDati.Controls.Add(Me.numProvvigioneMM)
        Me.grpAltriDati.Controls.Add(Me.rdTipoAgente)
        Me.grpAltriDati.Controls.Add(Me.rdTrattenuta)
        Me.grpAltriDati.Controls.Add(Me.Label9)
        Me.grpAltriDati.Controls.Add(Me.rdDefiscalizzazione)
        Me.grpAltriDati.Controls.Add(Me.Label8)
        Me.grpAltriDati.Controls.Add(Me.numProvvigioneEE)
        Me.grpAltriDati.Controls.Add(Me.Label6)
        Me.grpAltriDati.Location = New System.Drawing.Point(6, 447)
        Me.grpAltriDati.Name = "grpAltriDati"
        Me.grpAltriDati.Size = New System.Drawing.Size(613, 84)
        Me.grpAltriDati.TabIndex = 45
        Me.grpAltriDati.TabStop = False
        '
        'numProvvigioneSU
        '
        Me.numProvvigioneSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneSU.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneSU.Location = New System.Drawing.Point(203, 22)
        Me.numProvvigioneSU.Name = "numProvvigioneSU"
        Me.numProvvigioneSU.Size = New System.Drawing.Size(48, 24)
        Me.numProvvigioneSU.TabIndex = 21
        Me.numProvvigioneSU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numProvvigioneMM
        '
        Me.numProvvigioneMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneMM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneMM.Location = New System.Drawing.Point(151, 20)
        Me.numProvvigioneMM.Name = "numProvvigioneMM"
        Me.numProvvigioneMM.Size = New System.Drawing.Size(48, 24)
        Me.numProvvigioneMM.TabIndex = 20
        Me.numProvvigioneMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdTipoAgente
        '
        Me.rdTipoAgente.EditValue = CType(1S, Short)
        Me.rdTipoAgente.Enabled = False
        Me.rdTipoAgente.Location = New System.Drawing.Point(314, 52)
        Me.rdTipoAgente.Name = "rdTipoAgente"
        Me.rdTipoAgente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoAgente.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoAgente.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoAgente.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "Monomandatario"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Plurimandatario")})
        Me.rdTipoAgente.Size = New System.Drawing.Size(291, 21)
        Me.rdTipoAgente.TabIndex = 19
        '
        'rdTrattenuta
        '
        Me.rdTrattenuta.EditValue = CType(1S, Short)
        Me.rdTrattenuta.Location = New System.Drawing.Point(231, 52)
        Me.rdTrattenuta.Name = "rdTrattenuta"
        Me.rdTrattenuta.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTrattenuta.Properties.Appearance.Options.UseBackColor = True
        Me.rdTrattenuta.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTrattenuta.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "No"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Si")})
        Me.rdTrattenuta.Size = New System.Drawing.Size(77, 21)
        Me.rdTrattenuta.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(216, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Con trattenuta previdenziale RAS/Enasarco"
        '
        'rdDefiscalizzazione
        '
        Me.rdDefiscalizzazione.EditValue = CType(1S, Short)
        Me.rdDefiscalizzazione.Location = New System.Drawing.Point(528, 18)
        Me.rdDefiscalizzazione.Name = "rdDefiscalizzazione"
        Me.rdDefiscalizzazione.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdDefiscalizzazione.Properties.Appearance.Options.UseBackColor = True
        Me.rdDefiscalizzazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdDefiscalizzazione.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0S, Short), "No"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "Si")})
        Me.rdDefiscalizzazione.Size = New System.Drawing.Size(77, 21)
        Me.rdDefiscalizzazione.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(356, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Defiscalizzazione prezzi copertina"
        '
        'numProvvigioneEE
        '
        Me.numProvvigioneEE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numProvvigioneEE.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numProvvigioneEE.Location = New System.Drawing.Point(97, 20)
        Me.numProvvigioneEE.Name = "numProvvigioneEE"
        Me.numProvvigioneEE.Size = New System.Drawing.Size(48, 24)
        Me.numProvvigioneEE.TabIndex = 14
        Me.numProvvigioneEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "% Provvigionale"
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
        Me.pnlDisciplina.Location = New System.Drawing.Point(6, 15)
        Me.pnlDisciplina.Name = "pnlDisciplina"
        Me.pnlDisciplina.Size = New System.Drawing.Size(421, 121)
        Me.pnlDisciplina.TabIndex = 24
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
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkPossesso)
        Me.Panel2.Controls.Add(Me.numPercentuale)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(616, 320)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(213, 121)
        Me.Panel2.TabIndex = 44
        '
        'chkPossesso
        '
        Me.chkPossesso.AutoSize = True
        Me.chkPossesso.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPossesso.Location = New System.Drawing.Point(6, 77)
        Me.chkPossesso.Name = "chkPossesso"
        Me.chkPossesso.Size = New System.Drawing.Size(199, 17)
        Me.chkPossesso.TabIndex = 28
        Me.chkPossesso.Text = "Non in possesso da verifica manuale"
        Me.chkPossesso.UseVisualStyleBackColor = True
        '
        'numPercentuale
        '
        Me.numPercentuale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numPercentuale.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numPercentuale.Location = New System.Drawing.Point(158, 38)
        Me.numPercentuale.Name = "numPercentuale"
        Me.numPercentuale.Size = New System.Drawing.Size(48, 24)
        Me.numPercentuale.TabIndex = 12
        Me.numPercentuale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(3, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "% Abbattimento Prezzo"
        '
        'lblTotScuole
        '
        Me.lblTotScuole.AutoSize = True
        Me.lblTotScuole.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotScuole.Location = New System.Drawing.Point(111, 304)
        Me.lblTotScuole.Name = "lblTotScuole"
        Me.lblTotScuole.Size = New System.Drawing.Size(63, 13)
        Me.lblTotScuole.TabIndex = 43
        Me.lblTotScuole.Text = "N° Filtri: (3)"
        '
        'btnAddScuole
        '
        Me.btnAddScuole.Location = New System.Drawing.Point(68, 298)
        Me.btnAddScuole.Name = "btnAddScuole"
        Me.btnAddScuole.Size = New System.Drawing.Size(37, 22)
        Me.btnAddScuole.TabIndex = 42
        Me.btnAddScuole.Text = "Add"
        Me.btnAddScuole.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 304)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Tipo Scuola"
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
        Me.pnlTipoScuola.Location = New System.Drawing.Point(6, 320)
        Me.pnlTipoScuola.Name = "pnlTipoScuola"
        Me.pnlTipoScuola.Size = New System.Drawing.Size(591, 121)
        Me.pnlTipoScuola.TabIndex = 40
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
        'lblTotISBN
        '
        Me.lblTotISBN.AutoSize = True
        Me.lblTotISBN.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotISBN.Location = New System.Drawing.Point(572, 153)
        Me.lblTotISBN.Name = "lblTotISBN"
        Me.lblTotISBN.Size = New System.Drawing.Size(63, 13)
        Me.lblTotISBN.TabIndex = 39
        Me.lblTotISBN.Text = "N° Filtri: (3)"
        '
        'btnISBN
        '
        Me.btnISBN.Location = New System.Drawing.Point(522, 149)
        Me.btnISBN.Name = "btnISBN"
        Me.btnISBN.Size = New System.Drawing.Size(37, 22)
        Me.btnISBN.TabIndex = 38
        Me.btnISBN.Text = "Add"
        Me.btnISBN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(455, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Codici ISBN"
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
        Me.pnlISBN.Location = New System.Drawing.Point(456, 171)
        Me.pnlISBN.Name = "pnlISBN"
        Me.pnlISBN.Size = New System.Drawing.Size(370, 121)
        Me.pnlISBN.TabIndex = 36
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
        'lblTotEditori
        '
        Me.lblTotEditori.AutoSize = True
        Me.lblTotEditori.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotEditori.Location = New System.Drawing.Point(107, 153)
        Me.lblTotEditori.Name = "lblTotEditori"
        Me.lblTotEditori.Size = New System.Drawing.Size(63, 13)
        Me.lblTotEditori.TabIndex = 35
        Me.lblTotEditori.Text = "N° Filtri: (3)"
        '
        'btnEditori
        '
        Me.btnEditori.Location = New System.Drawing.Point(64, 148)
        Me.btnEditori.Name = "btnEditori"
        Me.btnEditori.Size = New System.Drawing.Size(37, 22)
        Me.btnEditori.TabIndex = 34
        Me.btnEditori.Text = "Add"
        Me.btnEditori.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Editori"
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
        Me.pnlEditori.Location = New System.Drawing.Point(6, 171)
        Me.pnlEditori.Name = "pnlEditori"
        Me.pnlEditori.Size = New System.Drawing.Size(433, 121)
        Me.pnlEditori.TabIndex = 32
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
        Me.cmbEditore3.Sorted = True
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
        Me.cmbEditore2.Sorted = True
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
        Me.cmbEditore1.Sorted = True
        Me.cmbEditore1.TabIndex = 13
        '
        'lblTotProvincie
        '
        Me.lblTotProvincie.AutoSize = True
        Me.lblTotProvincie.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotProvincie.Location = New System.Drawing.Point(572, 1)
        Me.lblTotProvincie.Name = "lblTotProvincie"
        Me.lblTotProvincie.Size = New System.Drawing.Size(63, 13)
        Me.lblTotProvincie.TabIndex = 31
        Me.lblTotProvincie.Text = "N° Filtri: (3)"
        '
        'btnAddProvincia
        '
        Me.btnAddProvincia.Location = New System.Drawing.Point(522, -4)
        Me.btnAddProvincia.Name = "btnAddProvincia"
        Me.btnAddProvincia.Size = New System.Drawing.Size(37, 22)
        Me.btnAddProvincia.TabIndex = 29
        Me.btnAddProvincia.Text = "Add"
        Me.btnAddProvincia.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(457, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Provincia"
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
        Me.pnlProvincia.Location = New System.Drawing.Point(456, 19)
        Me.pnlProvincia.Name = "pnlProvincia"
        Me.pnlProvincia.Size = New System.Drawing.Size(373, 121)
        Me.pnlProvincia.TabIndex = 28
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
        'lblTotDiscipline
        '
        Me.lblTotDiscipline.AutoSize = True
        Me.lblTotDiscipline.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotDiscipline.Location = New System.Drawing.Point(103, 0)
        Me.lblTotDiscipline.Name = "lblTotDiscipline"
        Me.lblTotDiscipline.Size = New System.Drawing.Size(63, 13)
        Me.lblTotDiscipline.TabIndex = 27
        Me.lblTotDiscipline.Text = "N° Filtri: (3)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Discipline"
        '
        'btnAddDisciplina
        '
        Me.btnAddDisciplina.Location = New System.Drawing.Point(60, -5)
        Me.btnAddDisciplina.Name = "btnAddDisciplina"
        Me.btnAddDisciplina.Size = New System.Drawing.Size(37, 22)
        Me.btnAddDisciplina.TabIndex = 26
        Me.btnAddDisciplina.Text = "Add"
        Me.btnAddDisciplina.UseVisualStyleBackColor = True
        '
        'btnRemoveCeck
        '
        Me.btnRemoveCeck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnRemoveCeck.Image = My.Resources.Resources.check_out
        Me.btnRemoveCeck.Location = New System.Drawing.Point(402, 18)
        Me.btnRemoveCeck.Name = "btnRemoveCeck"
        Me.btnRemoveCeck.Size = New System.Drawing.Size(28, 26)
        Me.btnRemoveCeck.TabIndex = 25
        Me.btnRemoveCeck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveCeck.UseVisualStyleBackColor = True
        '
        'btnAddCeck
        '
        Me.btnAddCeck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnAddCeck.Image = My.Resources.Resources.check
        Me.btnAddCeck.Location = New System.Drawing.Point(371, 18)
        Me.btnAddCeck.Name = "btnAddCeck"
        Me.btnAddCeck.Size = New System.Drawing.Size(28, 26)
        Me.btnAddCeck.TabIndex = 24
        Me.btnAddCeck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCeck.UseVisualStyleBackColor = True
        '
        'chkCampi
        '
        Me.chkCampi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkCampi.CheckOnClick = True
        Me.chkCampi.ColumnWidth = 150
        Me.chkCampi.FormattingEnabled = True
        Me.chkCampi.Location = New System.Drawing.Point(0, 18)
        Me.chkCampi.MultiColumn = True
        Me.chkCampi.Name = "chkCampi"
        Me.chkCampi.Size = New System.Drawing.Size(361, 322)
        Me.chkCampi.TabIndex = 23
        '
        'btnEseguiEsport
        '
        Me.btnEseguiEsport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEseguiEsport.Image = My.Resources.Resources.Export32
        Me.btnEseguiEsport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEseguiEsport.Location = New System.Drawing.Point(491, 241)
        Me.btnEseguiEsport.Name = "btnEseguiEsport"
        Me.btnEseguiEsport.Size = New System.Drawing.Size(130, 40)
        Me.btnEseguiEsport.TabIndex = 21
        Me.btnEseguiEsport.Text = "Esporta Elenco"
        Me.btnEseguiEsport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEseguiEsport.UseVisualStyleBackColor = True
        '
        'btnChiudiExport
        '
        Me.btnChiudiExport.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudiExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudiExport.Image = CType(resources.GetObject("btnChiudiExport.Image"), System.Drawing.Image)
        Me.btnChiudiExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudiExport.Location = New System.Drawing.Point(491, 298)
        Me.btnChiudiExport.Name = "btnChiudiExport"
        Me.btnChiudiExport.Size = New System.Drawing.Size(130, 40)
        Me.btnChiudiExport.TabIndex = 20
        Me.btnChiudiExport.Text = "Esci"
        Me.btnChiudiExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudiExport.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = My.Resources.Resources.Export32
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(12, 300)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(130, 40)
        Me.btnExport.TabIndex = 19
        Me.btnExport.Text = "Esporta Elenco"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(334, 300)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 18
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(179, 300)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 17
        Me.btnStampa.Text = "Stampa Elenco"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(492, 300)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 16
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'XfrmStatisticaxAgenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpExport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpTipo)
        Me.KeyPreview = True
        Me.Name = "XfrmStatisticaxAgenti"
        Me.Text = "Provvigioni sub-Agente"
        Me.grpTipo.ResumeLayout(False)
        Me.grpTipo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.grpExport.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpAltriDati.ResumeLayout(False)
        Me.grpAltriDati.PerformLayout()
        CType(Me.numProvvigioneSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProvvigioneMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTrattenuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdDefiscalizzazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProvvigioneEE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDisciplina.ResumeLayout(False)
        CType(Me.rdTipoDisciplina3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoDisciplina2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoDisciplina1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.numPercentuale, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.pnlEditori.ResumeLayout(False)
        CType(Me.rdEditori3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdEditori2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdEditori1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProvincia.ResumeLayout(False)
        CType(Me.rdTipoProvincia3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoProvincia2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoProvincia1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
