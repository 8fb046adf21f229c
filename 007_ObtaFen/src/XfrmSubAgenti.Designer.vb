<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmSubAgenti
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

    'NOTA: la procedura che segue è richiesta dalla Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmSubAgenti))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.grpGriglia = New DevExpress.XtraEditors.GroupControl()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.id = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cognome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Nome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl()
        Me.txtPiva = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.grpAccesso = New System.Windows.Forms.GroupBox()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPwdAccesso = New DevExpress.XtraEditors.TextEdit()
        Me.chkPwd = New System.Windows.Forms.CheckBox()
        Me.txtNomeUser = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.dataScadenzaPwd = New DevExpress.XtraEditors.DateEdit()
        Me.rdTipologia = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIndirizzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtId = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodFisc = New DevExpress.XtraEditors.TextEdit()
        Me.txtCellulare = New DevExpress.XtraEditors.TextEdit()
        Me.txtTelefono = New DevExpress.XtraEditors.TextEdit()
        Me.txtCap = New DevExpress.XtraEditors.TextEdit()
        Me.txtNome = New DevExpress.XtraEditors.TextEdit()
        Me.txtCognome = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.txtProvincia = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGriglia.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtPiva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAccesso.SuspendLayout()
        CType(Me.txtPwdAccesso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataScadenzaPwd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataScadenzaPwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdTipologia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodFisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCellulare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefono.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCognome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGriglia
        '
        Me.grpGriglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpGriglia.Controls.Add(Me.gridVista)
        Me.grpGriglia.Location = New System.Drawing.Point(13, 13)
        Me.grpGriglia.Name = "grpGriglia"
        Me.grpGriglia.Size = New System.Drawing.Size(387, 517)
        Me.grpGriglia.TabIndex = 0
        Me.grpGriglia.Text = "Elenco Anagrafica sub-Agenti"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(383, 494)
        Me.gridVista.TabIndex = 56
        Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
        '
        'grdVista
        '
        Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.id, Me.Cognome, Me.Nome})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsBehavior.Editable = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.OptionsView.ShowAutoFilterRow = True
        Me.grdVista.OptionsView.ShowGroupPanel = False
        '
        'id
        '
        Me.id.Caption = "id"
        Me.id.FieldName = "id"
        Me.id.Name = "id"
        '
        'Cognome
        '
        Me.Cognome.FieldName = "Cognome"
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Visible = True
        Me.Cognome.VisibleIndex = 0
        '
        'Nome
        '
        Me.Nome.FieldName = "Nome"
        Me.Nome.Name = "Nome"
        Me.Nome.Visible = True
        Me.Nome.VisibleIndex = 1
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Controls.Add(Me.txtPiva)
        Me.grpDettaglio.Controls.Add(Me.LabelControl12)
        Me.grpDettaglio.Controls.Add(Me.grpAccesso)
        Me.grpDettaglio.Controls.Add(Me.rdTipologia)
        Me.grpDettaglio.Controls.Add(Me.LabelControl11)
        Me.grpDettaglio.Controls.Add(Me.txtIndirizzo)
        Me.grpDettaglio.Controls.Add(Me.txtId)
        Me.grpDettaglio.Controls.Add(Me.txtEmail)
        Me.grpDettaglio.Controls.Add(Me.txtCodFisc)
        Me.grpDettaglio.Controls.Add(Me.txtCellulare)
        Me.grpDettaglio.Controls.Add(Me.txtTelefono)
        Me.grpDettaglio.Controls.Add(Me.txtCap)
        Me.grpDettaglio.Controls.Add(Me.txtNome)
        Me.grpDettaglio.Controls.Add(Me.txtCognome)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.LabelControl9)
        Me.grpDettaglio.Controls.Add(Me.LabelControl8)
        Me.grpDettaglio.Controls.Add(Me.LabelControl7)
        Me.grpDettaglio.Controls.Add(Me.LabelControl6)
        Me.grpDettaglio.Controls.Add(Me.LabelControl5)
        Me.grpDettaglio.Controls.Add(Me.LabelControl4)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.LabelControl3)
        Me.grpDettaglio.Controls.Add(Me.txtComune)
        Me.grpDettaglio.Controls.Add(Me.txtData)
        Me.grpDettaglio.Controls.Add(Me.txtProvincia)
        Me.grpDettaglio.Location = New System.Drawing.Point(408, 13)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(508, 466)
        Me.grpDettaglio.TabIndex = 1
        Me.grpDettaglio.Text = "Dettaglio Anagrafica"
        '
        'txtPiva
        '
        Me.txtPiva.EnterMoveNextControl = True
        Me.txtPiva.Location = New System.Drawing.Point(245, 228)
        Me.txtPiva.Name = "txtPiva"
        Me.txtPiva.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtPiva.Properties.MaxLength = 11
        Me.txtPiva.Size = New System.Drawing.Size(138, 20)
        Me.txtPiva.TabIndex = 36
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(245, 213)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl12.TabIndex = 51
        Me.LabelControl12.Text = "Partita Iva"
        '
        'grpAccesso
        '
        Me.grpAccesso.Controls.Add(Me.LabelControl15)
        Me.grpAccesso.Controls.Add(Me.LabelControl13)
        Me.grpAccesso.Controls.Add(Me.txtPwdAccesso)
        Me.grpAccesso.Controls.Add(Me.chkPwd)
        Me.grpAccesso.Controls.Add(Me.txtNomeUser)
        Me.grpAccesso.Controls.Add(Me.LabelControl14)
        Me.grpAccesso.Controls.Add(Me.dataScadenzaPwd)
        Me.grpAccesso.Location = New System.Drawing.Point(160, 290)
        Me.grpAccesso.Name = "grpAccesso"
        Me.grpAccesso.Size = New System.Drawing.Size(339, 98)
        Me.grpAccesso.TabIndex = 50
        Me.grpAccesso.TabStop = False
        Me.grpAccesso.Text = "Dati Accesso Procedura"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(185, 16)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl15.TabIndex = 51
        Me.LabelControl15.Text = "Password"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(6, 20)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl13.TabIndex = 50
        Me.LabelControl13.Text = "Utente"
        '
        'txtPwdAccesso
        '
        Me.txtPwdAccesso.EnterMoveNextControl = True
        Me.txtPwdAccesso.Location = New System.Drawing.Point(185, 35)
        Me.txtPwdAccesso.Name = "txtPwdAccesso"
        Me.txtPwdAccesso.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtPwdAccesso.Properties.MaxLength = 50
        Me.txtPwdAccesso.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwdAccesso.Size = New System.Drawing.Size(148, 20)
        Me.txtPwdAccesso.TabIndex = 39
        '
        'chkPwd
        '
        Me.chkPwd.AutoSize = True
        Me.chkPwd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPwd.Location = New System.Drawing.Point(6, 70)
        Me.chkPwd.Name = "chkPwd"
        Me.chkPwd.Size = New System.Drawing.Size(153, 17)
        Me.chkPwd.TabIndex = 40
        Me.chkPwd.Text = "Attiva Scadenza Password"
        Me.chkPwd.UseVisualStyleBackColor = True
        '
        'txtNomeUser
        '
        Me.txtNomeUser.EnterMoveNextControl = True
        Me.txtNomeUser.Location = New System.Drawing.Point(6, 35)
        Me.txtNomeUser.Name = "txtNomeUser"
        Me.txtNomeUser.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtNomeUser.Properties.MaxLength = 50
        Me.txtNomeUser.Size = New System.Drawing.Size(164, 20)
        Me.txtNomeUser.TabIndex = 38
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(185, 70)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl14.TabIndex = 47
        Me.LabelControl14.Text = "Data"
        '
        'dataScadenzaPwd
        '
        Me.dataScadenzaPwd.EditValue = Nothing
        Me.dataScadenzaPwd.Enabled = False
        Me.dataScadenzaPwd.Location = New System.Drawing.Point(214, 67)
        Me.dataScadenzaPwd.Name = "dataScadenzaPwd"
        Me.dataScadenzaPwd.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dataScadenzaPwd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dataScadenzaPwd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dataScadenzaPwd.Properties.CalendarTimeProperties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4)
        Me.dataScadenzaPwd.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.[Default]
        Me.dataScadenzaPwd.Properties.Mask.EditMask = ""
        Me.dataScadenzaPwd.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dataScadenzaPwd.Properties.MaxLength = 50
        Me.dataScadenzaPwd.Size = New System.Drawing.Size(99, 20)
        Me.dataScadenzaPwd.TabIndex = 41
        '
        'rdTipologia
        '
        Me.rdTipologia.EditValue = CType(1, Short)
        Me.rdTipologia.Location = New System.Drawing.Point(357, 407)
        Me.rdTipologia.Name = "rdTipologia"
        Me.rdTipologia.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipologia.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipologia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipologia.Properties.Columns = 2
        Me.rdTipologia.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.rdTipologia.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Socio"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Non Socio")})
        Me.rdTipologia.Size = New System.Drawing.Size(141, 34)
        Me.rdTipologia.TabIndex = 41
        Me.rdTipologia.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 100)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl11.TabIndex = 39
        Me.LabelControl11.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.EnterMoveNextControl = True
        Me.txtIndirizzo.Location = New System.Drawing.Point(5, 115)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtIndirizzo.Properties.MaxLength = 60
        Me.txtIndirizzo.Size = New System.Drawing.Size(495, 20)
        Me.txtIndirizzo.TabIndex = 29
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.EnterMoveNextControl = True
        Me.txtId.Location = New System.Drawing.Point(424, 39)
        Me.txtId.Name = "txtId"
        Me.txtId.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtId.Properties.MaxLength = 50
        Me.txtId.Size = New System.Drawing.Size(76, 20)
        Me.txtId.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(5, 264)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(498, 20)
        Me.txtEmail.TabIndex = 37
        '
        'txtCodFisc
        '
        Me.txtCodFisc.EnterMoveNextControl = True
        Me.txtCodFisc.Location = New System.Drawing.Point(5, 228)
        Me.txtCodFisc.Name = "txtCodFisc"
        Me.txtCodFisc.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtCodFisc.Properties.MaxLength = 16
        Me.txtCodFisc.Size = New System.Drawing.Size(138, 20)
        Me.txtCodFisc.TabIndex = 35
        '
        'txtCellulare
        '
        Me.txtCellulare.EnterMoveNextControl = True
        Me.txtCellulare.Location = New System.Drawing.Point(245, 190)
        Me.txtCellulare.Name = "txtCellulare"
        Me.txtCellulare.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtCellulare.Properties.MaxLength = 20
        Me.txtCellulare.Size = New System.Drawing.Size(167, 20)
        Me.txtCellulare.TabIndex = 34
        '
        'txtTelefono
        '
        Me.txtTelefono.EnterMoveNextControl = True
        Me.txtTelefono.Location = New System.Drawing.Point(5, 190)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtTelefono.Properties.MaxLength = 20
        Me.txtTelefono.Size = New System.Drawing.Size(204, 20)
        Me.txtTelefono.TabIndex = 33
        '
        'txtCap
        '
        Me.txtCap.EnterMoveNextControl = True
        Me.txtCap.Location = New System.Drawing.Point(5, 153)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtCap.Properties.MaxLength = 5
        Me.txtCap.Size = New System.Drawing.Size(83, 20)
        Me.txtCap.TabIndex = 30
        '
        'txtNome
        '
        Me.txtNome.EnterMoveNextControl = True
        Me.txtNome.Location = New System.Drawing.Point(5, 77)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtNome.Properties.MaxLength = 40
        Me.txtNome.Size = New System.Drawing.Size(388, 20)
        Me.txtNome.TabIndex = 27
        '
        'txtCognome
        '
        Me.txtCognome.EnterMoveNextControl = True
        Me.txtCognome.Location = New System.Drawing.Point(5, 39)
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtCognome.Properties.MaxLength = 50
        Me.txtCognome.Size = New System.Drawing.Size(388, 20)
        Me.txtCognome.TabIndex = 26
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 249)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl10.TabIndex = 25
        Me.LabelControl10.Text = "E-mail"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 213)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl9.TabIndex = 24
        Me.LabelControl9.Text = "Codice Fiscale"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(245, 175)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl8.TabIndex = 23
        Me.LabelControl8.Text = "Cellulare"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 175)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "Telefono"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(418, 138)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 21
        Me.LabelControl6.Text = "Provincia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(97, 138)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl5.TabIndex = 20
        Me.LabelControl5.Text = "Comune"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 138)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Cap"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(400, 63)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "Data Nascita"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 61)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl1.TabIndex = 17
        Me.LabelControl1.Text = "Nome"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 24)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl3.TabIndex = 16
        Me.LabelControl3.Text = "Cognome"
        '
        'txtComune
        '
        Me.txtComune.Location = New System.Drawing.Point(94, 152)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(318, 22)
        Me.txtComune.TabIndex = 31
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(399, 77)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4)
        Me.txtData.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.[Default]
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Properties.MaxLength = 50
        Me.txtData.Size = New System.Drawing.Size(99, 20)
        Me.txtData.TabIndex = 28
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(418, 152)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtProvincia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtProvincia.Properties.MaxLength = 50
        Me.txtProvincia.Properties.ReadOnly = True
        Me.txtProvincia.Size = New System.Drawing.Size(82, 22)
        Me.txtProvincia.TabIndex = 32
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(408, 488)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(120, 40)
        Me.btnNuovo.TabIndex = 24
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(791, 488)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(120, 40)
        Me.btnEsci.TabIndex = 23
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalva.Image = My.Resources.Resources.save32
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(534, 488)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(120, 40)
        Me.btnSalva.TabIndex = 25
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.Image = My.Resources.Resources.delete32
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(660, 488)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(120, 40)
        Me.btnElimina.TabIndex = 26
        Me.btnElimina.Text = "Elimina "
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'XfrmSubAgenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 544)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpDettaglio)
        Me.Controls.Add(Me.grpGriglia)
        Me.KeyPreview = True
        Me.Name = "XfrmSubAgenti"
        Me.Text = "Anagrafica Sub-Agenti"
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGriglia.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtPiva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAccesso.ResumeLayout(False)
        Me.grpAccesso.PerformLayout()
        CType(Me.txtPwdAccesso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataScadenzaPwd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataScadenzaPwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdTipologia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodFisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCellulare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefono.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCognome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGriglia As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents id As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cognome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Nome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodFisc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCellulare As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelefono As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCognome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtProvincia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIndirizzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents rdTipologia As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtPwdAccesso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNomeUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkPwd As System.Windows.Forms.CheckBox
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dataScadenzaPwd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents grpAccesso As System.Windows.Forms.GroupBox
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPiva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Private toolVisibile As ToolStrip
End Class
