<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmStatistiche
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmStatistiche))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCodScuola = New DevExpress.XtraEditors.ButtonEdit
        Me.txtLibro = New DevExpress.XtraEditors.ButtonEdit
        Me.txtTipoScuola = New DevExpress.XtraEditors.ButtonEdit
        Me.rdTipoStampa = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.rdTipoAdozione = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.cmbDataAdozioni = New DevExpress.XtraEditors.LookUpEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkCambioAgente = New System.Windows.Forms.CheckBox
        Me.chkCambioScuola = New System.Windows.Forms.CheckBox
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.btnEditoriDel = New System.Windows.Forms.Button
        Me.btnEditoriAdd = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstEditori = New System.Windows.Forms.CheckedListBox
        Me.lstProvincie = New System.Windows.Forms.ListBox
        Me.grpExport = New System.Windows.Forms.GroupBox
        Me.btnRemoveCeck = New System.Windows.Forms.Button
        Me.btnAddCeck = New System.Windows.Forms.Button
        Me.chkCampi = New System.Windows.Forms.CheckedListBox
        Me.btnEseguiEsport = New System.Windows.Forms.Button
        Me.btnChiudiExport = New System.Windows.Forms.Button
        Me.btnNuovo = New System.Windows.Forms.Button
        Me.grpAgenti = New DevExpress.XtraEditors.GroupControl
        Me.cmbAgenti = New System.Windows.Forms.ComboBox
        Me.ckAgenti = New DevExpress.XtraEditors.CheckEdit
        Me.btnEsci = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnStampa = New System.Windows.Forms.Button
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLibro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipoScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.rdTipoAdozione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.cmbDataAdozioni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.grpExport.SuspendLayout()
        CType(Me.grpAgenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgenti.SuspendLayout()
        CType(Me.ckAgenti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Singola scuola"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Singolo libro"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Singolo tipo scuola"
        '
        'txtCodScuola
        '
        Me.txtCodScuola.EditValue = ""
        Me.txtCodScuola.Enabled = False
        Me.txtCodScuola.Location = New System.Drawing.Point(87, 58)
        Me.txtCodScuola.Name = "txtCodScuola"
        Me.txtCodScuola.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, CType(2, DevExpress.XtraEditors.ImageLocation), My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtCodScuola.Properties.NullText = "Inserire Data"
        Me.txtCodScuola.Size = New System.Drawing.Size(226, 22)
        Me.txtCodScuola.TabIndex = 3
        '
        'txtLibro
        '
        Me.txtLibro.Location = New System.Drawing.Point(86, 96)
        Me.txtLibro.Name = "txtLibro"
        Me.txtLibro.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtLibro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, CType(2, DevExpress.XtraEditors.ImageLocation), My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtLibro.Size = New System.Drawing.Size(227, 22)
        Me.txtLibro.TabIndex = 7
        '
        'txtTipoScuola
        '
        Me.txtTipoScuola.Location = New System.Drawing.Point(8, 146)
        Me.txtTipoScuola.Name = "txtTipoScuola"
        Me.txtTipoScuola.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTipoScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, CType(2, DevExpress.XtraEditors.ImageLocation), My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtTipoScuola.Size = New System.Drawing.Size(340, 22)
        Me.txtTipoScuola.TabIndex = 8
        '
        'rdTipoStampa
        '
        Me.rdTipoStampa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdTipoStampa.EditValue = CType(0, Short)
        Me.rdTipoStampa.Location = New System.Drawing.Point(2, 21)
        Me.rdTipoStampa.Name = "rdTipoStampa"
        Me.rdTipoStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoStampa.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoStampa.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoStampa.Properties.Columns = 2
        Me.rdTipoStampa.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Adozioni per Editore"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Adozioni Valorizzate Per Scuola"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Adozioni Compatte Per Scuola"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Totali per Editore"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "CONCORRENZA X EDITORE"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(4, Short), "CONCORENZA X SCUOLA"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(5, Short), "Totali x CONCORRENZA")})
        Me.rdTipoStampa.Size = New System.Drawing.Size(354, 77)
        Me.rdTipoStampa.TabIndex = 3
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.rdTipoStampa)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 7)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(358, 100)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Tipo Stampa"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.rdTipoAdozione)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 110)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(358, 74)
        Me.GroupControl2.TabIndex = 4
        Me.GroupControl2.Text = "Tipo Adozione"
        '
        'rdTipoAdozione
        '
        Me.rdTipoAdozione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdTipoAdozione.EditValue = CType(0, Short)
        Me.rdTipoAdozione.Location = New System.Drawing.Point(2, 21)
        Me.rdTipoAdozione.Name = "rdTipoAdozione"
        Me.rdTipoAdozione.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoAdozione.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoAdozione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoAdozione.Properties.Columns = 2
        Me.rdTipoAdozione.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Tutti"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Inizio Ciclo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Non in Possesso"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Nuova Adozione")})
        Me.rdTipoAdozione.Size = New System.Drawing.Size(354, 51)
        Me.rdTipoAdozione.TabIndex = 4
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.cmbDataAdozioni)
        Me.GroupControl3.Controls.Add(Me.Label6)
        Me.GroupControl3.Controls.Add(Me.txtTipoScuola)
        Me.GroupControl3.Controls.Add(Me.txtLibro)
        Me.GroupControl3.Controls.Add(Me.txtCodScuola)
        Me.GroupControl3.Controls.Add(Me.Label4)
        Me.GroupControl3.Controls.Add(Me.Label2)
        Me.GroupControl3.Controls.Add(Me.Label3)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 187)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(358, 177)
        Me.GroupControl3.TabIndex = 5
        Me.GroupControl3.Text = "Filtri Selezione Stampa"
        '
        'cmbDataAdozioni
        '
        Me.cmbDataAdozioni.Location = New System.Drawing.Point(119, 26)
        Me.cmbDataAdozioni.Name = "cmbDataAdozioni"
        Me.cmbDataAdozioni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, CType(2, DevExpress.XtraEditors.ImageLocation), CType(resources.GetObject("cmbDataAdozioni.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.cmbDataAdozioni.Properties.NullText = "Selezionare Data"
        Me.cmbDataAdozioni.Size = New System.Drawing.Size(126, 22)
        Me.cmbDataAdozioni.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Data Arrivo Adozioni"
        '
        'chkCambioAgente
        '
        Me.chkCambioAgente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCambioAgente.Location = New System.Drawing.Point(187, 19)
        Me.chkCambioAgente.Name = "chkCambioAgente"
        Me.chkCambioAgente.Size = New System.Drawing.Size(63, 17)
        Me.chkCambioAgente.TabIndex = 9
        Me.chkCambioAgente.Text = "Salto pagina cambio agente"
        Me.chkCambioAgente.UseVisualStyleBackColor = True
        Me.chkCambioAgente.Visible = False
        '
        'chkCambioScuola
        '
        Me.chkCambioScuola.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCambioScuola.Enabled = False
        Me.chkCambioScuola.Location = New System.Drawing.Point(8, 27)
        Me.chkCambioScuola.Name = "chkCambioScuola"
        Me.chkCambioScuola.Size = New System.Drawing.Size(191, 17)
        Me.chkCambioScuola.TabIndex = 10
        Me.chkCambioScuola.Text = "Salto pagina cambio scuola"
        Me.chkCambioScuola.UseVisualStyleBackColor = True
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.chkCambioScuola)
        Me.GroupControl4.Controls.Add(Me.chkCambioAgente)
        Me.GroupControl4.Location = New System.Drawing.Point(12, 436)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(358, 50)
        Me.GroupControl4.TabIndex = 6
        Me.GroupControl4.Text = "Attiva Salto Pagina"
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.Controls.Add(Me.btnEditoriDel)
        Me.GroupControl5.Controls.Add(Me.btnEditoriAdd)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.Label1)
        Me.GroupControl5.Controls.Add(Me.lstEditori)
        Me.GroupControl5.Controls.Add(Me.lstProvincie)
        Me.GroupControl5.Location = New System.Drawing.Point(376, 6)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(524, 479)
        Me.GroupControl5.TabIndex = 7
        Me.GroupControl5.Text = "Dati Ricerca"
        '
        'btnEditoriDel
        '
        Me.btnEditoriDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditoriDel.Image = My.Resources.Resources.deseleziona_User24
        Me.btnEditoriDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditoriDel.Location = New System.Drawing.Point(370, 442)
        Me.btnEditoriDel.Name = "btnEditoriDel"
        Me.btnEditoriDel.Size = New System.Drawing.Size(121, 30)
        Me.btnEditoriDel.TabIndex = 5
        Me.btnEditoriDel.Text = "Deseleziona Tutti"
        Me.btnEditoriDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditoriDel.UseVisualStyleBackColor = True
        '
        'btnEditoriAdd
        '
        Me.btnEditoriAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditoriAdd.Image = My.Resources.Resources.seleziona_user24
        Me.btnEditoriAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditoriAdd.Location = New System.Drawing.Point(249, 443)
        Me.btnEditoriAdd.Name = "btnEditoriAdd"
        Me.btnEditoriAdd.Size = New System.Drawing.Size(120, 30)
        Me.btnEditoriAdd.TabIndex = 4
        Me.btnEditoriAdd.Text = "Seleziona Tutti"
        Me.btnEditoriAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditoriAdd.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(251, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(266, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Editori"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(5, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Provincie Abilitate"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstEditori
        '
        Me.lstEditori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEditori.CheckOnClick = True
        Me.lstEditori.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEditori.FormattingEnabled = True
        Me.lstEditori.Location = New System.Drawing.Point(249, 46)
        Me.lstEditori.Name = "lstEditori"
        Me.lstEditori.Size = New System.Drawing.Size(269, 382)
        Me.lstEditori.Sorted = True
        Me.lstEditori.TabIndex = 1
        '
        'lstProvincie
        '
        Me.lstProvincie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstProvincie.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProvincie.FormattingEnabled = True
        Me.lstProvincie.ItemHeight = 18
        Me.lstProvincie.Location = New System.Drawing.Point(6, 45)
        Me.lstProvincie.Name = "lstProvincie"
        Me.lstProvincie.Size = New System.Drawing.Size(239, 418)
        Me.lstProvincie.TabIndex = 0
        '
        'grpExport
        '
        Me.grpExport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExport.Controls.Add(Me.btnRemoveCeck)
        Me.grpExport.Controls.Add(Me.btnAddCeck)
        Me.grpExport.Controls.Add(Me.chkCampi)
        Me.grpExport.Controls.Add(Me.btnEseguiEsport)
        Me.grpExport.Controls.Add(Me.btnChiudiExport)
        Me.grpExport.Location = New System.Drawing.Point(12, 7)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Size = New System.Drawing.Size(887, 541)
        Me.grpExport.TabIndex = 24
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Selezionare i campi da Esportare"
        Me.grpExport.Visible = False
        '
        'btnRemoveCeck
        '
        Me.btnRemoveCeck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnRemoveCeck.Image = My.Resources.Resources.check_out
        Me.btnRemoveCeck.Location = New System.Drawing.Point(457, 20)
        Me.btnRemoveCeck.Name = "btnRemoveCeck"
        Me.btnRemoveCeck.Size = New System.Drawing.Size(28, 26)
        Me.btnRemoveCeck.TabIndex = 27
        Me.btnRemoveCeck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveCeck.UseVisualStyleBackColor = True
        '
        'btnAddCeck
        '
        Me.btnAddCeck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnAddCeck.Image = My.Resources.Resources.check
        Me.btnAddCeck.Location = New System.Drawing.Point(426, 20)
        Me.btnAddCeck.Name = "btnAddCeck"
        Me.btnAddCeck.Size = New System.Drawing.Size(28, 26)
        Me.btnAddCeck.TabIndex = 26
        Me.btnAddCeck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCeck.UseVisualStyleBackColor = True
        '
        'chkCampi
        '
        Me.chkCampi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCampi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkCampi.CheckOnClick = True
        Me.chkCampi.ColumnWidth = 150
        Me.chkCampi.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.chkCampi.FormattingEnabled = True
        Me.chkCampi.Location = New System.Drawing.Point(7, 20)
        Me.chkCampi.Name = "chkCampi"
        Me.chkCampi.Size = New System.Drawing.Size(413, 515)
        Me.chkCampi.TabIndex = 23
        '
        'btnEseguiEsport
        '
        Me.btnEseguiEsport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEseguiEsport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEseguiEsport.Image = My.Resources.Resources.Export32
        Me.btnEseguiEsport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEseguiEsport.Location = New System.Drawing.Point(744, 489)
        Me.btnEseguiEsport.Name = "btnEseguiEsport"
        Me.btnEseguiEsport.Size = New System.Drawing.Size(130, 40)
        Me.btnEseguiEsport.TabIndex = 21
        Me.btnEseguiEsport.Text = "Esporta Elenco"
        Me.btnEseguiEsport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEseguiEsport.UseVisualStyleBackColor = True
        '
        'btnChiudiExport
        '
        Me.btnChiudiExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudiExport.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudiExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudiExport.Image = CType(resources.GetObject("btnChiudiExport.Image"), System.Drawing.Image)
        Me.btnChiudiExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudiExport.Location = New System.Drawing.Point(744, 443)
        Me.btnChiudiExport.Name = "btnChiudiExport"
        Me.btnChiudiExport.Size = New System.Drawing.Size(130, 40)
        Me.btnChiudiExport.TabIndex = 20
        Me.btnChiudiExport.Text = "Esci"
        Me.btnChiudiExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudiExport.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(243, 499)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 22
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'grpAgenti
        '
        Me.grpAgenti.Controls.Add(Me.cmbAgenti)
        Me.grpAgenti.Enabled = False
        Me.grpAgenti.Location = New System.Drawing.Point(12, 368)
        Me.grpAgenti.Name = "grpAgenti"
        Me.grpAgenti.Size = New System.Drawing.Size(358, 65)
        Me.grpAgenti.TabIndex = 25
        Me.grpAgenti.Text = "sub-Agente"
        '
        'cmbAgenti
        '
        Me.cmbAgenti.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbAgenti.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(8, 30)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(339, 21)
        Me.cmbAgenti.TabIndex = 44
        '
        'ckAgenti
        '
        Me.ckAgenti.Location = New System.Drawing.Point(85, 369)
        Me.ckAgenti.Name = "ckAgenti"
        Me.ckAgenti.Properties.Caption = ""
        Me.ckAgenti.Size = New System.Drawing.Size(22, 19)
        Me.ckAgenti.TabIndex = 45
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(701, 499)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 46
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = My.Resources.Resources.Export32
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(26, 498)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(130, 40)
        Me.btnExport.TabIndex = 48
        Me.btnExport.Text = "Esporta Elenco"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(469, 499)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 47
        Me.btnStampa.Text = "Stampa Elenco"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'XfrmStatistiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 560)
        Me.Controls.Add(Me.grpExport)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.ckAgenti)
        Me.Controls.Add(Me.grpAgenti)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.KeyPreview = True
        Me.Name = "XfrmStatistiche"
        Me.Text = "Statistiche Adozionali"
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLibro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipoScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.rdTipoAdozione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.cmbDataAdozioni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.grpExport.ResumeLayout(False)
        CType(Me.grpAgenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgenti.ResumeLayout(False)
        CType(Me.ckAgenti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtLibro As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtTipoScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents rdTipoStampa As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rdTipoAdozione As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkCambioAgente As System.Windows.Forms.CheckBox
    Friend WithEvents chkCambioScuola As System.Windows.Forms.CheckBox
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnEditoriDel As System.Windows.Forms.Button
    Friend WithEvents btnEditoriAdd As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstEditori As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstProvincie As System.Windows.Forms.ListBox
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents chkCampi As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnEseguiEsport As System.Windows.Forms.Button
    Friend WithEvents btnChiudiExport As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDataAdozioni As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnRemoveCeck As System.Windows.Forms.Button
    Friend WithEvents btnAddCeck As System.Windows.Forms.Button
    Friend WithEvents grpAgenti As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents ckAgenti As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
End Class
